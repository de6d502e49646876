' The form lets the user enter or edit one article: barcode, name, unit of measure, unit price,
' tax labels and description. On Shown it applies colors, translates captions and tooltips, copies
' the public fields into the text boxes and loads the tax rates from Tarifs into ListLabels. Enter
' in each box moves focus to the next input. Tax labels can only be added from the list, as the
' text before the first hyphen of the selected item. Save validates the inputs, then passes them
' to the parent; a new entry clears the form for the next article, while an edit closes it.
Imports System.Globalization
Imports System.Text.RegularExpressions


''' <summary>
''' Entry form for one product. The caller fills the public fields before showing it, and each save
''' goes to Par.PromeniArt along with Id and IsNew.
''' </summary>
Public Class SifarAdd
    Public Barcode As String = ""
    Public Naziv As String = ""
    Public Jmere As String = ""
    Public Jcena As Double = 0.00
    Public Labels As String = ""
    Public Opis As String = ""
    ''' <summary>
    ''' Each item is shown as-is in ListLabels; only the part before its first hyphen ends up in the
    ''' labels box.
    ''' </summary>
    Public Tarifs As New List(Of String)
    ''' <summary>
    ''' BtnSave_Click calls this without a null check, so it must be set before the user saves.
    ''' </summary>
    Public Par As SifarShow
    Public IsNew As Boolean = True
    ''' <summary>
    ''' For a new article the -1 default is passed unchanged to PromeniArt, including on every later
    ''' save after ClearFields.
    ''' </summary>
    Public Id As Integer = -1

    ''' <summary>
    ''' Read once when the form is created; the price key filter and ClearFields both depend on it.
    ''' </summary>
    Private separator As String = CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator

    Private Sub SifarAdd_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Keeps the form invisible while Shown fills and translates it; Shown sets it back at the
        ' end.
        Me.Opacity = 0

        If AppSettings.MaximizedWindows Then

            WindowState = FormWindowState.Maximized
        Else

            ScreenSetup.Initialize(Me, 0.75D, 0.75D)

        End If
    End Sub

    Private Sub SifarAdd_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        SetColors()

        If IsNew Then

            Me.Text = TextConversion.Translate("Novi unos artikla", Nothing)
        Else

            Me.Text = TextConversion.Translate("Promena podataka artikla", Nothing)
        End If

        BarCodeLabel.Text = TextConversion.Translate(BarCodeLabel.Text, Nothing)
        ArtNameLabel.Text = TextConversion.Translate(ArtNameLabel.Text, Nothing)
        UnitLabel.Text = TextConversion.Translate(UnitLabel.Text, Nothing)
        UnitPriceLabel.Text = TextConversion.Translate(UnitPriceLabel.Text, Nothing)
        TaxesLabel.Text = TextConversion.Translate(TaxesLabel.Text, Nothing)
        DescrLabel.Text = TextConversion.Translate(DescrLabel.Text, Nothing)
        TaxTypesLabel.Text = TextConversion.Translate(TaxTypesLabel.Text, Nothing)
        BtnLabAdd.Text = TextConversion.Translate(BtnLabAdd.Text, Nothing)
        BtnClearLabs.Text = TextConversion.Translate(BtnClearLabs.Text, Nothing)
        BtnSave.Text = TextConversion.Translate(BtnSave.Text, Nothing)
        BtnClose.Text = TextConversion.Translate(BtnClose.Text, Nothing)

        ToolTip.SetToolTip(TxtBarkod, TextConversion.Translate("Barkod artikla", Nothing))
        ToolTip.SetToolTip(TxtNaziv, TextConversion.Translate("Naziv artikla", Nothing))
        ToolTip.SetToolTip(TxtJmere, TextConversion.Translate("Skraćenica jedinice mere artikla " + Environment.NewLine +
                                                              "(max. 3 karaktera) " + Environment.NewLine +
                                                              "kao što su: " + Environment.NewLine +
                                                              "kom, " + Environment.NewLine +
                                                              "kg, " + Environment.NewLine +
                                                              "l, " + Environment.NewLine +
                                                              "m3," + Environment.NewLine +
                                                              "itd.", Nothing))
        ToolTip.SetToolTip(TxtJcene, TextConversion.Translate("Cena artikla po jedinici mere", Nothing))
        ToolTip.SetToolTip(TxtLabels, TextConversion.Translate("Poreske oznake dodate na ovaj artikal", Nothing))
        ToolTip.SetToolTip(TxtOpis, TextConversion.Translate("Opis artikla", Nothing))
        ToolTip.SetToolTip(ListLabels, TextConversion.Translate("Aktualne poreske stope" + Environment.NewLine +
                                                                "Dodajte duplim klikom ili " + Environment.NewLine +
                                                                "klikom na dugme Dodaj", Nothing))
        ToolTip.SetToolTip(BtnLabAdd, TextConversion.Translate("Dodaj izabranu poresku oznaku", Nothing))
        ToolTip.SetToolTip(BtnClearLabs, TextConversion.Translate("Briši sve dodate poreske oznake", Nothing))
        ToolTip.SetToolTip(BtnSave, TextConversion.Translate("Zapamti podatke", Nothing))
        ToolTip.SetToolTip(BtnClose, TextConversion.Translate("Zatvori prozor bez pamćenja podataka", Nothing))

        TxtBarkod.Text = Barcode
        TxtNaziv.Text = Naziv
        TxtJmere.Text = Jmere
        ' The "n" format uses the current culture's group and decimal separators with two
        ' decimals, e.g. 1234.5 becomes "1,234.50" in en-US; CDbl in IsValid and on save parses
        ' with the same culture, so the group separator is accepted.
        TxtJcene.Text = Jcena.ToString("n")
        TxtLabels.Text = Labels
        TxtOpis.Text = Opis

        If Tarifs.Count > 0 Then
            For Each Str As String In Tarifs
                ListLabels.Items.Add(Str)
            Next

            ' Preselecting the first rate lets the Add button work at once, without a click in the
            ' list.
            ListLabels.SelectedIndex = 0
        End If

        Me.Opacity = 100
        TxtBarkod.Focus()
    End Sub

    Private Sub SetColors()
        Me.BackColor = AppSettings.MainBackgrColor
        Me.ForeColor = AppSettings.MainForeColor

        PanelBtns.BackColor = AppSettings.MainBackgrColor

        BtnLabAdd.BackColor = AppSettings.ButtonBackColor
        BtnLabAdd.FlatAppearance.MouseOverBackColor = AppSettings.ButtonMouseOverBackColor

        BtnClearLabs.BackColor = AppSettings.ButtonBackColor
        BtnClearLabs.FlatAppearance.MouseOverBackColor = AppSettings.ButtonMouseOverBackColor

        BtnSave.BackColor = AppSettings.ButtonBackColor
        BtnSave.FlatAppearance.MouseOverBackColor = AppSettings.ButtonMouseOverBackColor

        BtnClose.BackColor = AppSettings.ButtonBackColor
        BtnClose.FlatAppearance.MouseOverBackColor = AppSettings.ButtonMouseOverBackColor
    End Sub

    Private Sub TxtBarkod_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtBarkod.KeyPress
        ' The character code 13 of a carriage return equals the numeric value of Keys.Enter, so
        ' this detects the Enter key; the key press is not marked handled.
        If Asc(e.KeyChar) = Keys.Enter Then
            TxtNaziv.Focus()
        End If
    End Sub

    Private Sub TxtNaziv_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtNaziv.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            TxtJmere.Focus()
        End If
    End Sub

    Private Sub TxtJcene_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtJcene.KeyPress

        ' Enter also falls through to the filter below, which rejects the carriage return, so
        ' nothing is typed into the box.
        If Asc(e.KeyChar) = Keys.Enter Then BtnLabAdd.Focus()

        Dim rgx As New Regex("[0-9.,]")

        ' Either decimal mark is rewritten to the culture's separator before the check, so "12.5"
        ' typed on a comma culture appears as "12,5".
        If e.KeyChar = "." Or e.KeyChar = "," Then e.KeyChar = separator

        ' Backspace must pass, or the user could not delete digits.
        If Asc(e.KeyChar) <> Keys.Back Then
            ' Only digits and the separator give exactly one match, so letters, spaces and a minus
            ' sign are dropped; repeated separators still pass and are caught later by CDbl in
            ' IsValid.
            If rgx.Matches(e.KeyChar.ToString).Count <> 1 Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub TxtJmere_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtJmere.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            TxtJcene.Focus()
        End If
    End Sub

    Private Sub BtnClearLabs_Click(sender As Object, e As EventArgs) Handles BtnClearLabs.Click
        TxtLabels.Clear()
    End Sub

    Private Sub TxtOpis_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtOpis.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then BtnSave.Focus()
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub BtnLabAdd_Click(sender As Object, e As EventArgs) Handles BtnLabAdd.Click
        If ListLabels.Items.Count > 0 And ListLabels.SelectedIndex <> -1 Then

            Dim str As String = ListLabels.SelectedItem.ToString

            ' For an item such as "A-20%" the first split part is "A". Labels are joined with no
            ' delimiter, so adding "A" and then "B" gives "AB", and a label already present is
            ' skipped.
            Dim arr() = str.Split("-")

            If TxtLabels.Text.Contains(arr(0)) Then Exit Sub

            TxtLabels.Text += arr(0)

        End If

    End Sub

    Private Sub ListLabels_DoubleClick(sender As Object, e As EventArgs) Handles ListLabels.DoubleClick

        ' This repeats BtnLabAdd_Click, so a change to how labels are extracted must be made in
        ' both handlers.
        If ListLabels.Items.Count > 0 And ListLabels.SelectedIndex <> -1 Then

            Dim str As String = ListLabels.SelectedItem.ToString

            Dim arr() = str.Split("-")

            If TxtLabels.Text.Contains(arr(0)) Then Exit Sub

            TxtLabels.Text += arr(0)

        End If

    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click

        If IsValid() = True Then
            ' The price is rounded to two decimals with halves going away from zero, e.g. 1.125
            ' becomes 1.13.
            Par.PromeniArt(Id, TxtBarkod.Text, TxtNaziv.Text, TxtJmere.Text, Math.Round(CDbl(TxtJcene.Text), 2, MidpointRounding.AwayFromZero), TxtLabels.Text, TxtOpis.Text, IsNew)

            ' An edit closes after one save. A new entry stays open with Id and IsNew unchanged,
            ' so each further save is again sent as new.
            If IsNew = False Then
                Me.Close()
            Else
                ClearFields()
                TxtBarkod.Focus()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Fields are checked in order and the first failure stops the check: its box turns pink and
    ''' receives focus. Name and unit reject only an empty text or a single space. The price must
    ''' parse with the current culture and must not be zero. At least one tax label is required.
    ''' </summary>
    Private Function IsValid()

        If TxtNaziv.Text = "" Or TxtNaziv.Text = " " Then
            TxtNaziv.BackColor = Color.Pink
            TxtNaziv.Focus()
            Return False
        End If

        If TxtJmere.Text = "" Or TxtJmere.Text = " " Then
            TxtJmere.BackColor = Color.Pink
            TxtJmere.Focus()
            Return False
        End If

        If TxtJcene.Text = "" Then
            TxtJcene.BackColor = Color.Pink
            TxtJcene.Focus()
            Return False
        Else
            Try
                Dim test As Double = CDbl(TxtJcene.Text)
                If test = 0.00 Then
                    TxtJcene.BackColor = Color.Pink
                    TxtJcene.Focus()
                    Return False
                End If
            Catch ex As Exception
                TxtJcene.BackColor = Color.Pink
                TxtJcene.Focus()
                Return False
            End Try
        End If

        If TxtLabels.Text = "" Then
            TxtLabels.BackColor = Color.Pink
            ' Focus goes to the list rather than the labels box because labels are only added from
            ' the list.
            ListLabels.Focus()
            Return False
        End If

        Return True

    End Function

    Private Sub ClearFields()
        TxtBarkod.Clear()
        TxtNaziv.Clear()
        TxtJmere.Clear()
        ' This gives e.g. "0,00" on a comma culture; IsValid rejects that zero until the user
        ' types a real price.
        TxtJcene.Text = "0" & separator & "00"
        TxtLabels.Clear()
        TxtOpis.Clear()
    End Sub

    Private Sub TxtBarkod_TextChanged(sender As Object, e As EventArgs) Handles TxtBarkod.TextChanged

        ' Any edit clears the pink mark left by IsValid; the clears in ClearFields also trigger
        ' these handlers.
        TxtBarkod.BackColor = Color.White

    End Sub

    Private Sub TxtNaziv_TextChanged(sender As Object, e As EventArgs) Handles TxtNaziv.TextChanged

        TxtNaziv.BackColor = Color.White

    End Sub

    Private Sub TxtJmere_TextChanged(sender As Object, e As EventArgs) Handles TxtJmere.TextChanged

        TxtJmere.BackColor = Color.White

    End Sub

    Private Sub TxtJcene_TextChanged(sender As Object, e As EventArgs) Handles TxtJcene.TextChanged

        TxtJcene.BackColor = Color.White

    End Sub

    Private Sub TxtLabels_TextChanged(sender As Object, e As EventArgs) Handles TxtLabels.TextChanged

        ' Unlike the other boxes, the labels box goes back to light gray rather than white.
        TxtLabels.BackColor = Color.LightGray

    End Sub

End Class
