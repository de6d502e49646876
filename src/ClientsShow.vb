' Shows the Klijenti table in a grid with three search boxes, and lets the user add, change or
' delete clients or pick one for the caller. Loading fills the table. Showing sets colors and
' translated texts. Each keystroke in a search box reloads the table through a query on the
' adapter. Adding and changing open a ClientData window whose Par is this form, and the public
' PromeniKlijenta writes values into the table and saves them. When FromMan is True the form works
' as a picker: the chosen row becomes SelectedClient, DialogResult is set to Yes and the form
' closes. Row columns 1 to 4 are read by position as Naziv, Adresa, Pib and Mbr.
Imports System.Text.RegularExpressions

Public Class ClientsShow
    ''' <summary>
    ''' Read in Shown and on double-click, so it must be set before the form is shown for BtnDodaj
    ''' and the double-click to follow picker mode.
    ''' </summary>
    Public FromMan As Boolean = False
    ''' <summary>
    ''' Set only by PreuzmiKlijenta, together with DialogResult Yes; if the form closes any other
    ''' way it keeps its earlier value.
    ''' </summary>
    Public Property SelectedClient As Klijent
    Private Sub ClientsShow_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Loads every client, so the grid opens unfiltered.
        Me.KlijentiTableAdapter.Fill(Me.MidlDatabaseDataSet.Klijenti)

        If AppSettings.MaximizedWindows Then
            Me.WindowState = FormWindowState.Maximized
        Else
            ScreenSetup.Initialize(Me, 0.75D, 0.75D)
        End If

    End Sub

    Private Sub ClientsShow_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        SetColors()
        If AppSettings.LanguageIndex = 0 Then
            ' Only for language index 0 is BtnNew's font shrunk to 92.5 percent, so a 10 point
            ' font becomes 9.25 points.
            Me.BtnNew.Font = New Font(Me.BtnNew.Font.FontFamily, Me.BtnNew.Font.Size * 0.925)
        End If

        Me.Text = TextConversion.Translate("Lista klijenata", Nothing)

        Me.TitleLabel.Text = TextConversion.Translate("Lista klijenata", Nothing)
        Me.SearchLabel.Text = TextConversion.Translate("Pretraga", Nothing)
        Me.TinSearchLabel.Text = TextConversion.Translate("po PIB/JMBG-u", Nothing)
        Me.MbrSearchLabel.Text = TextConversion.Translate("po MBR-u", Nothing)
        Me.NameSearchLabel.Text = TextConversion.Translate("po nazivu", Nothing)

        ' Headers are set by grid column index, so the grid must keep ID, Naziv, Adresa, PIB/JMBG
        ' and MBR in positions 0 to 4.
        Me.DataKlijenti.Columns(0).HeaderText = TextConversion.Translate("ID", Nothing)
        Me.DataKlijenti.Columns(1).HeaderText = TextConversion.Translate("Naziv", Nothing)
        Me.DataKlijenti.Columns(2).HeaderText = TextConversion.Translate("Adresa", Nothing)
        Me.DataKlijenti.Columns(3).HeaderText = TextConversion.Translate("PIB/JMBG", Nothing)
        Me.DataKlijenti.Columns(4).HeaderText = TextConversion.Translate("MBR", Nothing)

        ' Each button text is translated from its current text, not from a fixed string like the
        ' labels above.
        Me.BtnDodaj.Text = TextConversion.Translate(Me.BtnDodaj.Text, Nothing)
        Me.BtnNew.Text = TextConversion.Translate(Me.BtnNew.Text, Nothing)
        Me.BtnPromeni.Text = TextConversion.Translate(Me.BtnPromeni.Text, Nothing)
        Me.BtnDelete.Text = TextConversion.Translate(Me.BtnDelete.Text, Nothing)
        Me.BtnExit.Text = TextConversion.Translate(Me.BtnExit.Text, Nothing)

        ToolTip.SetToolTip(Me.TxtPoPib, TextConversion.Translate("Pretraga po poreskom identifikacionom broju (PIB) klijenta", Nothing))
        ToolTip.SetToolTip(Me.TxtPoMbr, TextConversion.Translate("Pretraga po  matičnom broju klijenta (MBR)", Nothing))
        ToolTip.SetToolTip(Me.TxtPoNaziv, TextConversion.Translate("Pretraga po nazivu klijenta", Nothing))
        ToolTip.SetToolTip(Me.BtnDodaj, TextConversion.Translate("Dodaj podatke izabranog klijenta posle kraja fiskalnog računa", Nothing))
        ToolTip.SetToolTip(Me.BtnNew, TextConversion.Translate("Upiši novi klijent", Nothing))
        ToolTip.SetToolTip(Me.BtnPromeni, TextConversion.Translate("Promeni podatke izabranog klijenta", Nothing))
        ToolTip.SetToolTip(Me.BtnDelete, TextConversion.Translate("Briši izabrani klijent", Nothing))
        ToolTip.SetToolTip(Me.BtnExit, TextConversion.Translate("Zatvaraj", Nothing))

        ' Outside picker mode, BtnDodaj is hidden, disabled and dropped from the tab order, so no
        ' key or click can reach PreuzmiKlijenta through it.
        If FromMan = True Then
            Me.BtnDodaj.TabStop = True
            Me.BtnDodaj.Visible = True
            Me.BtnDodaj.Enabled = True
        Else
            Me.BtnDodaj.TabStop = False
            Me.BtnDodaj.Visible = False
            Me.BtnDodaj.Enabled = False
        End If

        Me.BtnNew.Focus()

    End Sub


    Private Sub SetColors()

        Me.BackColor = AppSettings.WorkPanelColor
        Me.PanelNaslov.BackColor = AppSettings.MainBackgrColor
        Me.PanelBtns.BackColor = AppSettings.MainBackgrColor

        Me.BtnDodaj.BackColor = AppSettings.ButtonBackColor
        Me.BtnDodaj.FlatAppearance.MouseOverBackColor = AppSettings.ButtonMouseOverBackColor

        Me.BtnNew.BackColor = AppSettings.ButtonBackColor
        Me.BtnNew.FlatAppearance.MouseOverBackColor = AppSettings.ButtonMouseOverBackColor

        Me.BtnPromeni.BackColor = AppSettings.ButtonBackColor
        Me.BtnPromeni.FlatAppearance.MouseOverBackColor = AppSettings.ButtonMouseOverBackColor

        Me.BtnDelete.BackColor = AppSettings.ButtonBackColor
        Me.BtnDelete.FlatAppearance.MouseOverBackColor = AppSettings.ButtonMouseOverBackColor

        Me.BtnExit.BackColor = AppSettings.ButtonBackColor
        Me.BtnExit.FlatAppearance.MouseOverBackColor = AppSettings.ButtonMouseOverBackColor

    End Sub


    Private Sub BtnNew_Click(sender As Object, e As EventArgs) Handles BtnNew.Click

        ' The window is opened with Show, not ShowDialog, so this list stays usable. The new
        ' client reaches the table only when PromeniKlijenta is called with IsNew True.
        Dim ClientDataWindow As New ClientData
        ClientDataWindow.Par = Me
        ClientDataWindow.IsNew = True
        ClientDataWindow.Show()

    End Sub

    Private Sub BtnPromeni_Click(sender As Object, e As EventArgs) Handles BtnPromeni.Click

        PromenaKlijenta()

    End Sub

    Private Sub BtnDodaj_Click(sender As Object, e As EventArgs) Handles BtnDodaj.Click

        PreuzmiKlijenta()

    End Sub

    ''' <summary>
    ''' Copies the current row into a new Klijent. A DBNull column is skipped, so that property
    ''' keeps Klijent's own default. With an empty list it returns at once, and the form stays open
    ''' with no result.
    ''' </summary>
    Private Sub PreuzmiKlijenta()

        If KlijentiBindingSource.Count <= 0 Then
            Exit Sub
        End If
        Dim Klijent As New Klijent

        If IsDBNull(KlijentiBindingSource.Current(1)) = False Then Klijent.Naziv = KlijentiBindingSource.Current(1).ToString
        If IsDBNull(KlijentiBindingSource.Current(2)) = False Then Klijent.Adresa = KlijentiBindingSource.Current(2).ToString
        If IsDBNull(KlijentiBindingSource.Current(3)) = False Then Klijent.Pib = KlijentiBindingSource.Current(3).ToString
        If IsDBNull(KlijentiBindingSource.Current(4)) = False Then Klijent.Mbr = KlijentiBindingSource.Current(4).ToString

        Me.SelectedClient = Klijent
        ' A caller that opened the form with ShowDialog gets Yes back and can then read
        ' SelectedClient.
        Me.DialogResult = DialogResult.Yes
        Me.Close()

    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click

        If KlijentiBindingSource.Count <= 0 Then
            Exit Sub
        End If
        ' Nothing changes unless the user answers Yes. RemoveCurrent marks the current row deleted
        ' in the Klijenti table, and Update then sends that delete to the database.
        If TransMessageBox.Show("Da li ste sigurni da želite izbrisati izabrani klijent?", "Napomena", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            KlijentiBindingSource.RemoveCurrent()
            Me.KlijentiTableAdapter.Update(Me.MidlDatabaseDataSet.Klijenti)
        End If
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click

        Me.Close()

    End Sub

    Private Sub TxtPoNaziv_TextChanged(sender As Object, e As EventArgs) Handles TxtPoNaziv.TextChanged

        Try

            ' Each change of text reloads the Klijenti table with the PoNaziv result. The three
            ' filters replace one another's results rather than combining. Any exception is caught
            ' and ignored, so typing never shows an error.
            KlijentiTableAdapter.PoNaziv(Me.MidlDatabaseDataSet.Klijenti, Me.TxtPoNaziv.Text)
        Catch ex As Exception
        End Try

    End Sub

    Private Sub TxtPoPib_TextChanged(sender As Object, e As EventArgs) Handles TxtPoPib.TextChanged

        Try

            ' Same reloading as the name box, using the PoPib query.
            Me.KlijentiTableAdapter.PoPib(Me.MidlDatabaseDataSet.Klijenti, Me.TxtPoPib.Text)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TxtPoMbr_TextChanged(sender As Object, e As EventArgs) Handles TxtPoMbr.TextChanged

        Try
            ' Same reloading, using the PoMbr query.
            Me.KlijentiTableAdapter.PoMbr(Me.MidlDatabaseDataSet.Klijenti, Me.TxtPoMbr.Text)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TxtPoPib_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtPoPib.KeyPress

        ' The pattern matches one decimal digit. A key with exactly one match passes, so '7' is
        ' kept, while 'a' gives zero matches and is swallowed by setting Handled.
        Dim re1 As New Regex("[0-9]")

        ' Backspace is let through so the digit-only boxes can still be edited.
        If Not (Asc(e.KeyChar) = Keys.Back) Then
            If re1.Matches(e.KeyChar.ToString).Count <> 1 Then
                e.Handled = True
            End If
        End If

    End Sub

    Private Sub TxtPoMbr_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtPoMbr.KeyPress

        ' Same digits-plus-Backspace rule as TxtPoPib.
        Dim re1 As New Regex("[0-9]")

        If Not (Asc(e.KeyChar) = Keys.Back) Then
            If re1.Matches(e.KeyChar.ToString).Count <> 1 Then
                e.Handled = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Passes the current row to ClientData for editing. DBNull columns leave the matching window
    ''' properties unset. With an empty list no window opens.
    ''' </summary>
    Private Sub PromenaKlijenta()

        If KlijentiBindingSource.Count <= 0 Then
            Exit Sub
        End If
        Dim ClientDataWindow As New ClientData
        ClientDataWindow.Par = Me
        ClientDataWindow.IsNew = False
        ' The client's ID, not its position in the list, still names the same client after a
        ' filter box or a delete has changed the list before PromeniKlijenta is called.
        ClientDataWindow.Id = KlijentiBindingSource.Current("ID")

        If IsDBNull(KlijentiBindingSource.Current(1)) = False Then ClientDataWindow.Naziv = KlijentiBindingSource.Current(1)
        If IsDBNull(KlijentiBindingSource.Current(2)) = False Then ClientDataWindow.Adresa = KlijentiBindingSource.Current(2)
        If IsDBNull(KlijentiBindingSource.Current(3)) = False Then ClientDataWindow.Pib = KlijentiBindingSource.Current(3)
        If IsDBNull(KlijentiBindingSource.Current(4)) = False Then ClientDataWindow.Mbr = KlijentiBindingSource.Current(4)

        ClientDataWindow.Show()

    End Sub

    ''' <summary>
    ''' When IsNew is False, id is the client's ID taken in PromenaKlijenta. A client that a filter
    ''' has left out of the list is found after all clients are read again; a deleted one is left
    ''' as it is. When IsNew is True, id is not read.
    ''' </summary>
    Public Sub PromeniKlijenta(id As Integer, Naziv As String, Adresa As String, Pib As String, Mbr As String, IsNew As Boolean)

        If IsNew Then

            ' AddNew appends a row view to the bound list. Only columns 1 to 4 are filled here;
            ' column 0 is not written.
            Dim New_Klijent As DataRowView = KlijentiBindingSource.AddNew
            New_Klijent.Item(1) = Naziv
            New_Klijent.Item(2) = Adresa
            New_Klijent.Item(3) = Pib
            New_Klijent.Item(4) = Mbr

            ' EndEdit on the new row commits it into the Klijenti table, so the following Update
            ' can send it to the database. The BindingSource's EndEdit commits only its current
            ' row, which need not be the new one.
            New_Klijent.EndEdit()
            Me.KlijentiTableAdapter.Update(Me.MidlDatabaseDataSet.Klijenti)
            ' Redraws the grid from the table, so it shows the stored row once.
            Me.KlijentiBindingSource.ResetBindings(False)

        Else

            ' Find searches the list as it stands now, possibly narrowed by a filter, and returns
            ' -1 when the ID is absent.
            Dim Ind As Integer = KlijentiBindingSource.Find("ID", id)
            If Ind < 0 Then
                ' This reload drops any filter, so afterwards the grid shows all clients again.
                Me.KlijentiTableAdapter.Fill(Me.MidlDatabaseDataSet.Klijenti)
                Ind = KlijentiBindingSource.Find("ID", id)
                If Ind < 0 Then Exit Sub
            End If
            ' Ind is a position in the bound list, which Find returned for this ID.
            Dim Stari_Klijent As DataRowView = KlijentiBindingSource.Item(Ind)
            Stari_Klijent.Item(1) = Naziv
            Stari_Klijent.Item(2) = Adresa
            Stari_Klijent.Item(3) = Pib
            Stari_Klijent.Item(4) = Mbr

            ' As for a new row, EndEdit on the edited row itself commits it, as it need not be the
            ' current one.
            Stari_Klijent.EndEdit()
            Me.KlijentiTableAdapter.Update(Me.MidlDatabaseDataSet.Klijenti)

        End If


    End Sub

    ''' <summary>
    ''' Acts on the binding source's current row rather than on e.RowIndex. It opens the edit window
    ''' normally, or returns the client in picker mode.
    ''' </summary>
    Private Sub DataKlijenti_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataKlijenti.CellDoubleClick
        If FromMan = False Then
            PromenaKlijenta()
        Else
            PreuzmiKlijenta()
        End If
    End Sub
End Class
