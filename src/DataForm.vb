' Lists invoices saved in a local data set, filtered by an issue-date range and by a search text
' matched against invoice number or amount, and works in one of two modes set by AllowTransfer
' before the form is shown. In browse mode the user can open an invoice's journal or delete one
' that has no number. In transfer mode the chosen row's date, number, sum, type and deserialized
' invoice are copied into the Friend fields, and the form closes with DialogResult.Yes. Every
' change to the search text, radio buttons or date pickers re-runs ShowBills, which reloads the
' Racuni table through the table adapter.
Imports Newtonsoft.Json

Public Class DataForm
    ''' <summary>
    ''' Chooses the mode: False for browse (delete button can appear), True for transfer (transfer
    ''' button shown, double-click returns data).
    ''' </summary>
    Friend AllowTransfer As Boolean = False
    ''' <summary>
    ''' These result fields are filled only by TransferData, so a caller should read them only after
    ''' the form returns DialogResult.Yes.
    ''' </summary>
    Friend InvoiceIssueDate As Date
    Friend InvoiceNumber As String
    Friend InvoiceSum As Double
    Friend SentInvoice As RacunModel
    Friend InvoiceType As String

    Private Sub DataForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If AppSettings.MaximizedWindows Then

            WindowState = FormWindowState.Maximized
        Else
            ScreenSetup.Initialize(Me, 0.75D, 0.75D)
        End If

        ' Grid columns are addressed by index throughout the form: 1 holds the invoice JSON, 3 the
        ' issue date, 4 the number, 5 the sum, 6 the type and 7 the journal text.
        DataGridView.Columns(3).DefaultCellStyle.Format = "dd/MM/yyyy HH:mm:ss"

    End Sub

    Private Sub DataForm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        'Load colors and translation
        SetColors()

        Text = Translate("Računi izdati preko aplikacije", Nothing)
        GP.Text = Translate("Uslov pretrage", Nothing)
        RBBr.Text = Translate("Po broju", Nothing)
        RBIznos.Text = Translate("Po iznosu", Nothing)
        fromLabel.Text = Translate("Od", Nothing)
        toLabel.Text = Translate("Do", Nothing)
        DataGridView.Columns(3).HeaderText = Translate("Datum izdavanja", Nothing)
        DataGridView.Columns(4).HeaderText = Translate("Broj računa", Nothing)
        DataGridView.Columns(5).HeaderText = Translate("Iznos računa", Nothing)
        DataGridView.Columns(6).HeaderText = Translate("Tip", Nothing)

        BtnJournal.Text = Translate("Prikaži račun", Nothing)

        BtnTransferData.Text = Translate("Preuzmi", Nothing)

        BtnClose.Text = Translate("Odustani", Nothing)

        SearchLabel.Text = Translate("Pretraga", Nothing)

        ToolTip.SetToolTip(RBBr, Translate("Pretraga po broju računa", Nothing))
        ToolTip.SetToolTip(RBIznos, Translate("Pretraga po vrednosti računa", Nothing))
        ToolTip.SetToolTip(TxtSearch, Translate("Za pretragu kucajte ovde", Nothing))

        ToolTip.SetToolTip(BtnJournal, "Prikaži  izabrani račun (žurnal) na ekranu bez mogućnosti štampanja")
        ToolTip.SetToolTip(BtnTransferData, "Preuzmi podatke izabranog računa")
        ToolTip.SetToolTip(BtnClose, "Zatvori")

        If AllowTransfer Then
            BtnTransferData.Visible = True
            BtnTransferData.Enabled = True

        End If

        Dim TimeNow As Date

        TimeNow = DateTime.Today


        ' Capping both pickers at today keeps the range from reaching future dates.
        FromDateTimePicker.MaxDate = TimeNow
        FromDateTimePicker.Value = TimeNow
        ToDateTimePicker.MaxDate = TimeNow
        ToDateTimePicker.Value = TimeNow

        TxtSearch.Focus()

        ' The initial load always searches by number and does not check which radio button is
        ' selected.
        Dim From As Date = New Date(FromDateTimePicker.Value.Year, FromDateTimePicker.Value.Month, FromDateTimePicker.Value.Day, 0, 0, 0)
        Dim ToDate As Date = New Date(ToDateTimePicker.Value.Year, ToDateTimePicker.Value.Month, ToDateTimePicker.Value.Day, 23, 59, 59)
        RacuniTableAdapter.Broj(MidlDatabaseDataSet.Racuni, From, ToDate, TxtSearch.Text)
        RacuniBindingSource.MoveLast()
    End Sub

    Private Sub SetColors()
        BackColor = AppSettings.WorkPanelColor

        PanelBtns.BackColor = AppSettings.MainBackgrColor

        BtnJournal.BackColor = AppSettings.ButtonBackColor
        BtnJournal.FlatAppearance.MouseOverBackColor = AppSettings.ButtonMouseOverBackColor

        BtnTransferData.BackColor = AppSettings.ButtonBackColor
        BtnTransferData.FlatAppearance.MouseOverBackColor = AppSettings.ButtonMouseOverBackColor

        BtnClose.BackColor = AppSettings.ButtonBackColor
        BtnClose.FlatAppearance.MouseOverBackColor = AppSettings.ButtonMouseOverBackColor

    End Sub

    Private Sub TxtSearch_TextChanged(sender As Object, e As EventArgs) Handles TxtSearch.TextChanged

        ShowBills()

    End Sub

    Private Sub ShowBills()

        ' Widening the picked days to whole days makes the range inclusive, so From 5 March and To
        ' 7 March query 5 March 00:00:00 through 7 March 23:59:59.
        Dim From As Date = New Date(FromDateTimePicker.Value.Year, FromDateTimePicker.Value.Month, FromDateTimePicker.Value.Day, 0, 0, 0)
        Dim ToDate As Date = New Date(ToDateTimePicker.Value.Year, ToDateTimePicker.Value.Month, ToDateTimePicker.Value.Day, 23, 59, 59)
        ' RBBr selects the query by invoice number, and any other state queries by amount; both
        ' receive the raw search text.
        If RBBr.Checked Then
            RacuniTableAdapter.Broj(MidlDatabaseDataSet.Racuni, From, ToDate, TxtSearch.Text)
            RacuniBindingSource.MoveLast()

        Else

            RacuniTableAdapter.Iznos(MidlDatabaseDataSet.Racuni, From, ToDate, TxtSearch.Text)
            RacuniBindingSource.MoveLast()

        End If

        ' Clearing the selection after MoveLast leaves no highlighted row, so SelectionChanged
        ' hides the delete button or greys the transfer button until the user picks a row.
        DataGridView.ClearSelection()
    End Sub

    ''' <summary>
    ''' Switching between the two radio buttons raises CheckedChanged on both, so the list is
    ''' reloaded once for each.
    ''' </summary>
    Private Sub RBBr_CheckedChanged(sender As Object, e As EventArgs) Handles RBBr.CheckedChanged

        ShowBills()
        TxtSearch.Focus()

    End Sub

    Private Sub RBIznos_CheckedChanged(sender As Object, e As EventArgs) Handles RBIznos.CheckedChanged

        ShowBills()
        TxtSearch.Focus()

    End Sub

    Private Sub DataGridView_SelectionChanged(sender As Object, e As EventArgs) Handles DataGridView.SelectionChanged

        If Not AllowTransfer Then
            'This form is not Transfer form
            'It is set as browse form

            'Btn DELETE can be active only if the selected bill
            ' has no bill number issued for it
            If DataGridView.SelectedRows.Count > 0 Then

                ' An empty number in column 4 marks an invoice with no number issued, which is the
                ' only kind this screen lets the user delete.
                If DataGridView.SelectedRows(0).Cells(4).Value.ToString = "" Then
                    BtnDelete.ForeColor = Color.White
                    BtnDelete.Enabled = True
                    BtnDelete.Visible = True
                Else
                    BtnDelete.Enabled = False
                    BtnDelete.Visible = False
                End If
            Else
                BtnDelete.Enabled = False
                BtnDelete.Visible = False
            End If

        Else

            If DataGridView.SelectedRows.Count > 0 Then
                BtnTransferData.ForeColor = Color.PaleGreen
            Else
                BtnTransferData.ForeColor = Color.Silver
            End If

        End If

    End Sub

    Private Sub BtnJournal_Click(sender As Object, e As EventArgs) Handles BtnJournal.Click
        ShowJournal()
    End Sub

    Private Sub ShowJournal()

        If DataGridView.SelectedRows.Count < 1 Then Exit Sub

        Dim frm As New Journal

        ' Reads from the binding source's current row instead of the grid, and each value is
        ' copied only when it is not DBNull, so the journal form keeps its own defaults otherwise.
        If Not IsDBNull(RacuniBindingSource.Current(4)) Then
            frm.RacBr = RacuniBindingSource.Current(4)

        End If

        If Not IsDBNull(RacuniBindingSource.Current(7)) Then
            frm.JournalText = RacuniBindingSource.Current(7)

        End If

        frm.Show()
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click

        ' This Button can be enabled only for bills
        ' which have unset bill number
        If TransMessageBox.Show("Izabrali ste račun koji nema broj. " & Environment.NewLine & vbCr &
                    " Da li ste sigurni u njegovo brisanje?", "Brisanje računa",
                    MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

            ' The row is first removed from the data set, then Update writes that deletion to the
            ' database, and ShowBills re-queries so the grid matches the stored data.
            RacuniBindingSource.RemoveCurrent()
            RacuniTableAdapter.Update(MidlDatabaseDataSet)
            ShowBills()
        End If

    End Sub

    Private Sub BtnTransferData_Click(sender As Object, e As EventArgs) Handles BtnTransferData.Click

        TransferData()
    End Sub

    Private Sub TransferData()

        If DataGridView.SelectedRows.Count < 1 Then Exit Sub

        InvoiceIssueDate = CDate(DataGridView.SelectedRows(0).Cells(3).Value)
        InvoiceNumber = DataGridView.SelectedRows(0).Cells(4).Value.ToString
        InvoiceSum = CDbl(DataGridView.SelectedRows(0).Cells(5).Value)
        ' Column 1 holds the invoice as JSON text that is turned back into a RacunModel.
        SentInvoice = JsonConvert.DeserializeObject(Of RacunModel)(CStr(DataGridView.SelectedRows(0).Cells(1).Value))
        InvoiceType = CStr(DataGridView.SelectedRows(0).Cells(6).Value)

        ' Setting DialogResult to Yes tells the caller that the fields above were filled.
        DialogResult = DialogResult.Yes
        Close()
    End Sub

    Private Sub DataGridView_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs)

    End Sub

    ''' <summary>
    ''' Double-click does the same as the main button for the current mode: it returns data in
    ''' transfer mode and shows the journal in browse mode.
    ''' </summary>
    Private Sub DataGridView_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView.CellDoubleClick

        If AllowTransfer Then
            TransferData()
        Else
            ShowJournal()
        End If


    End Sub

    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click

        ' DialogResult No tells the caller that nothing was taken and the result fields were not
        ' set.
        DialogResult = DialogResult.No
        Close()
    End Sub

    Private Sub FromDateTimePicker_ValueChanged(sender As Object, e As EventArgs) Handles FromDateTimePicker.ValueChanged
        ' Pushing To forward and raising its MinDate keeps From no later than To, so picking From
        ' 10 March while To is 8 March moves To to 10 March.
        If ToDateTimePicker.Value < FromDateTimePicker.Value Then
            ToDateTimePicker.Value = FromDateTimePicker.Value
        End If
        ToDateTimePicker.MinDate = FromDateTimePicker.Value
        ShowBills()

    End Sub

    Private Sub ToDateTimePicker_ValueChanged(sender As Object, e As EventArgs) Handles ToDateTimePicker.ValueChanged
        ' This mirrors the From handler: moving To before From pulls From back and limits its
        ' MaxDate, so the date range can never be inverted.
        If FromDateTimePicker.Value > ToDateTimePicker.Value Then
            FromDateTimePicker.Value = ToDateTimePicker.Value
        End If
        FromDateTimePicker.MaxDate = ToDateTimePicker.Value
        ShowBills()

    End Sub
End Class
