' Runs the item and payment part of a manual receipt form: the user types an item into the entry
' fields, CheckArt validates them, and DodajArtikla adds a row to the DataArtikla grid. Grid
' columns are used by position throughout: 0 barcode, 1 name/unit, 2 unit price, 3 quantity, 4
' labels, 5 line total. CalcTotal sums column 5 into TxtUkupNapl, and IsValidSum checks the
' payment fields against that total and shows the change owed. IsValidRac gathers every check
' before a receipt is issued. Invalid fields turn pink, and each field's TextChanged handler
' restores its colour once the user edits it.
Imports System.Globalization
Imports System.Text.RegularExpressions

Partial Public Class ManualniRacun
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Filters typing in TxtDrugi. Enter moves focus to BtnNaplati. Enter matches none of the
    ''' allowed characters, so it is also swallowed afterwards. Both '.' and ',' are rewritten to
    ''' separator, so either key gives the same decimal mark. Backspace is let through, and any
    ''' other character that is not a digit or a decimal mark is dropped.
    ''' </summary>
    Private Sub TxtDrugi_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtDrugi.KeyPress

        If Asc(e.KeyChar) = Keys.Enter Then
            BtnNaplati.Focus()
        End If

        Dim _regex As New Regex("[0-9.,]")
        If e.KeyChar = "." Or e.KeyChar = "," Then
            e.KeyChar = separator
        End If

        ' Backspace must leave before the regex test, because it is not in the allowed set and
        ' would be discarded.
        If Asc(e.KeyChar) = Keys.Back Then
            Exit Sub
        End If

        ' A single character gives either zero or one match, so anything other than one match
        ' means a disallowed key.
        If _regex.Matches(e.KeyChar.ToString()).Count <> 1 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Uses the same key filter as TxtDrugi_KeyPress, for the card amount.
    ''' </summary>
    Private Sub TxtKartica_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtKartica.KeyPress

        If Asc(e.KeyChar) = Keys.Enter Then
            BtnNaplati.Focus()
        End If

        Dim _regex As New Regex("[0-9.,]")
        If e.KeyChar = "." Or e.KeyChar = "," Then
            e.KeyChar = separator
        End If

        If Asc(e.KeyChar) = Keys.Back Then
            Exit Sub
        End If

        If _regex.Matches(e.KeyChar.ToString()).Count <> 1 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Uses the same key filter, for the cheque amount.
    ''' </summary>
    Private Sub TxtCek_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtCek.KeyPress

        If Asc(e.KeyChar) = Keys.Enter Then
            BtnNaplati.Focus()
        End If

        Dim _regex As New Regex("[0-9.,]")
        If e.KeyChar = "." Or e.KeyChar = "," Then
            e.KeyChar = separator
        End If

        If Asc(e.KeyChar) = Keys.Back Then
            Exit Sub
        End If

        If _regex.Matches(e.KeyChar.ToString()).Count <> 1 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Uses the same key filter, for the instant payment amount.
    ''' </summary>
    Private Sub TxtInstant_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtInstant.KeyPress

        If Asc(e.KeyChar) = Keys.Enter Then
            BtnNaplati.Focus()
        End If

        Dim _regex As New Regex("[0-9.,]")
        If e.KeyChar = "." Or e.KeyChar = "," Then
            e.KeyChar = separator
        End If

        If Asc(e.KeyChar) = Keys.Back Then
            Exit Sub
        End If

        If _regex.Matches(e.KeyChar.ToString()).Count <> 1 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Checking the box unlocks the cash field. Unchecking it locks the field and clears it, so
    ''' IsValidSum then reads the cash as zero. Only the cash box reruns IsValidSum and hides the
    ''' cash-back labels, because change is shown only when cash is part of the payment.
    ''' </summary>
    Private Sub CheckGotovina_CheckedChanged(sender As Object, e As EventArgs) Handles CheckGotovina.CheckedChanged

        If CheckGotovina.Checked = True Then
            TxtGotovina.ReadOnly = False
            TxtGotovina.BackColor = Color.White
            IsValidSum()
            TxtGotovina.Focus()
        Else
            TxtGotovina.ReadOnly = True
            TxtGotovina.Text = ""
            TxtGotovina.BackColor = Color.WhiteSmoke
            HideCashBack()
        End If
    End Sub

    ''' <summary>
    ''' Follows the same pattern as the other payment boxes: the amount can be edited only while
    ''' checked, and an unchecked box leaves an empty field that counts as zero in IsValidSum.
    ''' </summary>
    Private Sub CheckKartica_CheckedChanged(sender As Object, e As EventArgs) Handles CheckKartica.CheckedChanged

        If CheckKartica.Checked = True Then
            TxtKartica.ReadOnly = False
            TxtKartica.BackColor = Color.White
            TxtKartica.Focus()
        Else
            TxtKartica.ReadOnly = True
            TxtKartica.Text = ""
            TxtKartica.BackColor = Color.WhiteSmoke
        End If
    End Sub

    Private Sub CheckVirman_CheckedChanged(sender As Object, e As EventArgs) Handles CheckVirman.CheckedChanged

        If CheckVirman.Checked = True Then
            TxtVirman.ReadOnly = False
            TxtVirman.BackColor = Color.White
            TxtVirman.Focus()
        Else
            TxtVirman.ReadOnly = True
            TxtVirman.Text = ""
            TxtVirman.BackColor = Color.WhiteSmoke
        End If
    End Sub

    Private Sub CheckCek_CheckedChanged(sender As Object, e As EventArgs) Handles CheckCek.CheckedChanged

        If CheckCek.Checked = True Then
            TxtCek.ReadOnly = False
            TxtCek.BackColor = Color.White
            TxtCek.Focus()
        Else
            TxtCek.ReadOnly = True
            TxtCek.Text = ""
            TxtCek.BackColor = Color.WhiteSmoke
        End If
    End Sub

    Private Sub CheckVoucer_CheckedChanged(sender As Object, e As EventArgs) Handles CheckVoucer.CheckedChanged

        If CheckVoucer.Checked = True Then
            TxtVoucer.ReadOnly = False
            TxtVoucer.BackColor = Color.White
            TxtVoucer.Focus()
        Else
            TxtVoucer.ReadOnly = True
            TxtVoucer.Text = ""
            TxtVoucer.BackColor = Color.WhiteSmoke
        End If
    End Sub

    Private Sub CheckInstant_CheckedChanged(sender As Object, e As EventArgs) Handles CheckInstant.CheckedChanged

        If CheckInstant.Checked = True Then
            TxtInstant.ReadOnly = False
            TxtInstant.BackColor = Color.White
            TxtInstant.Focus()
        Else
            TxtInstant.ReadOnly = True
            TxtInstant.Text = ""
            TxtInstant.BackColor = Color.WhiteSmoke
        End If
    End Sub

    Private Sub CheckDrugi_CheckedChanged(sender As Object, e As EventArgs) Handles CheckDrugi.CheckedChanged

        If CheckDrugi.Checked = True Then
            TxtDrugi.ReadOnly = False
            TxtDrugi.BackColor = Color.White
            TxtDrugi.Focus()
        Else
            TxtDrugi.ReadOnly = True
            TxtDrugi.Text = ""
            TxtDrugi.BackColor = Color.WhiteSmoke
        End If
    End Sub

    ''' <summary>
    ''' These TextChanged handlers undo the pink error colour set by CheckArt and IsValidRac as soon
    ''' as the field is edited.
    ''' </summary>
    Private Sub TxtBrRac_TextChanged(sender As Object, e As EventArgs) Handles TxtBrRac.TextChanged
        TxtBrRac.BackColor = Color.Snow
    End Sub

    Private Sub TxtKupacId_TextChanged(sender As Object, e As EventArgs) Handles TxtKupacId.TextChanged
        TxtKupacId.BackColor = Color.White
    End Sub

    Private Sub TxtRefDocBr_TextChanged(sender As Object, e As EventArgs) Handles TxtRefDocBr.TextChanged

        TxtRefDocBr.BackColor = Color.White

    End Sub

    Private Sub TxtKupacDoc_TextChanged(sender As Object, e As EventArgs) Handles TxtKupacDoc.TextChanged

        TxtKupacDoc.BackColor = Color.White
    End Sub

    Private Sub TxtBarkod_TextChanged(sender As Object, e As EventArgs) Handles TxtBarkod.TextChanged

        TxtBarkod.BackColor = Color.White
    End Sub

    Private Sub TxtNaziv_TextChanged(sender As Object, e As EventArgs) Handles TxtNaziv.TextChanged

        TxtNaziv.BackColor = Color.Snow
    End Sub

    Private Sub TxtJcena_TextChanged(sender As Object, e As EventArgs) Handles TxtJcena.TextChanged

        TxtJcena.BackColor = Color.White
    End Sub

    Private Sub Txtkol_TextChanged(sender As Object, e As EventArgs) Handles Txtkol.TextChanged

        Txtkol.BackColor = Color.Snow
    End Sub

    Private Sub TxtLabels_TextChanged(sender As Object, e As EventArgs) Handles TxtLabels.TextChanged

        TxtLabels.BackColor = Color.Snow
    End Sub

    ''' <summary>
    ''' Clearing the selection afterwards leaves no row selected, so modify and delete need a fresh
    ''' click on a row.
    ''' </summary>
    Private Sub BtnAddArt_Click(sender As Object, e As EventArgs) Handles BtnAddArt.Click

        DodajArtikla()
        DataArtikla.ClearSelection()
    End Sub

    ''' <summary>
    ''' Adds a row only when CheckArt passes, then resets the entry fields and recalculates the
    ''' grand total. Price and quantity go into the grid as the typed text, and the line total goes
    ''' in as a Double.
    ''' </summary>
    Private Sub DodajArtikla()

        If CheckArt() = True Then
            ' The line total is rounded half away from zero. For example, price 0.125 with
            ' quantity 1 gives 0.13, where banker's rounding would give 0.12.
            Dim Total As Double = Math.Round(CDbl(TxtJcena.Text) * CDbl(Txtkol.Text), 2, MidpointRounding.AwayFromZero)
            Dim Barkod As String = TxtBarkod.Text
            Dim NazivSaJm As String = TxtNaziv.Text + "/" + TxtJmere.Text
            If String.IsNullOrEmpty(Barkod) Then
                ' Column order here must match the positions read by CalcTotal and
                ' BtnModifyArt_Click.
                DataArtikla.Rows.Add(DBNull.Value, NazivSaJm, TxtJcena.Text, Txtkol.Text, TxtLabels.Text.ToUpper, Total)
            Else
                ' A barcode of seven characters or fewer is stored as DBNull, the same as an empty
                ' one.
                If Barkod.Length > 7 Then
                    DataArtikla.Rows.Add(TxtBarkod.Text, NazivSaJm, TxtJcena.Text, Txtkol.Text, TxtLabels.Text.ToUpper, Total)
                Else
                    DataArtikla.Rows.Add(DBNull.Value, NazivSaJm, TxtJcena.Text, Txtkol.Text, TxtLabels.Text.ToUpper, Total)
                End If
            End If
            TxtBarkod.Clear()
            TxtNaziv.Clear()
            TxtJcena.Clear()
            Txtkol.Clear()
            ' Quantity defaults back to 1 for the next item.
            Txtkol.Text = "1"
            TxtJmere.Clear()
            TxtLabels.Clear()
            SetFocus()
            CalcTotal()
        End If
        ' Runs whether or not the item was added, so the cash-back display always reflects the
        ' current total and payments.
        IsValidSum()
    End Sub

    ''' <summary>
    ''' All checks run without an early return, so every bad field is marked together. Price and
    ''' quantity must be numeric text that CDbl can read, and they must be nonzero.
    ''' </summary>
    Public Function CheckArt() As Boolean

        Dim IsValid As Boolean = True

        If TxtNaziv.Text = "" Then
            TxtNaziv.BackColor = Color.Pink
            IsValid = False
        End If

        If TxtJmere.Text = "" Then
            TxtJmere.BackColor = Color.Pink
            IsValid = False
        End If

        If TxtJcena.Text = "" Then
            TxtJcena.BackColor = Color.Pink
            IsValid = False
        End If
        If TxtJcena.Text <> "" Then
            ' OrElse keeps CDbl from running on non-numeric text, where it would throw.
            If Not IsNumeric(TxtJcena.Text) OrElse CDbl(TxtJcena.Text) = 0 Then
                TxtJcena.BackColor = Color.Pink
                IsValid = False
            End If
        End If

        If Txtkol.Text = "" Then
            Txtkol.BackColor = Color.Pink
            IsValid = False
        End If
        If Txtkol.Text <> "" Then
            If Not IsNumeric(Txtkol.Text) OrElse CDbl(Txtkol.Text) = 0 Then
                Txtkol.BackColor = Color.Pink
                IsValid = False
            End If
        End If

        If TxtLabels.Text = "" Then
            TxtLabels.BackColor = Color.Pink
            IsValid = False
        Else
            ' The labels are uppercased so lowercase input is accepted. Each character must appear
            ' in AktLabel, and a single unknown character marks the field invalid.
            Dim LabelArray As Char() = TxtLabels.Text.ToUpper.ToCharArray
            If LabelArray.Length > 0 Then
                For Each ch As Char In LabelArray
                    If AktLabel.Contains(ch) = False Then
                        TxtLabels.BackColor = Color.Pink
                        IsValid = False
                    End If
                Next
            End If
        End If

        Return IsValid
    End Function

    ''' <summary>
    ''' Returns False and shows a message when the grid has no rows. The modify and delete buttons
    ''' use it as a guard.
    ''' </summary>
    Private Function CheckDataArticleTable() As Boolean
        If DataArtikla.Rows.Count < 1 Then
            MessageBox.Show(TextConversion.Translate("Još ne postoji proizvod u tabeli", Nothing), TextConversion.Translate("Prazna tabela", Nothing), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        Else

            Return True
        End If
    End Function

    ''' <summary>
    ''' Loads the selected row into the ArtMod dialog. On OK it writes every cell back, recomputes
    ''' the line total and refreshes the grand total. On cancel the row stays unchanged.
    ''' </summary>
    Private Sub BtnModifyArt_Click(sender As Object, e As EventArgs) Handles BtnModifyArt.Click

        If Not CheckDataArticleTable() Then Return

        If DataArtikla.SelectedRows.Count = 0 Then
            MessageBox.Show(TextConversion.Translate("Za modifikaciju proizvoda kliknite na proizvod u tabeli", Nothing), TextConversion.Translate("Modifikacija unetog proizvoda", Nothing), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Using ArtMode As New ArtMod
            ' A DBNull barcode is not passed on, so the dialog keeps its own Barcode value.
            If DataArtikla.SelectedRows.Item(0).Cells(0).Value IsNot DBNull.Value Then
                ArtMode.Barcode = CStr(DataArtikla.SelectedRows.Item(0).Cells(0).Value)
            End If
            ArtMode.Naziv = CStr(DataArtikla.SelectedRows.Item(0).Cells(1).Value)
            ' Price and quantity cells may hold text from DodajArtikla or a Double from an earlier
            ' edit, and CDbl reads both.
            ArtMode.Jcena = CDbl(DataArtikla.SelectedRows.Item(0).Cells(2).Value)
            ArtMode.Quantity = CDbl(DataArtikla.SelectedRows.Item(0).Cells(3).Value)
            ArtMode.Labels = CStr(DataArtikla.SelectedRows.Item(0).Cells(4).Value)
            ArtMode.Tarifs = LabelHelper

            If ArtMode.ShowDialog() = DialogResult.OK Then
                DataArtikla.SelectedRows.Item(0).Cells(0).Value = ArtMode.Barcode
                DataArtikla.SelectedRows.Item(0).Cells(1).Value = ArtMode.Naziv
                DataArtikla.SelectedRows.Item(0).Cells(2).Value = ArtMode.Jcena
                DataArtikla.SelectedRows.Item(0).Cells(3).Value = ArtMode.Quantity
                DataArtikla.SelectedRows.Item(0).Cells(4).Value = ArtMode.Labels
                ' The line total uses the same away-from-zero rounding as DodajArtikla, so edited
                ' and newly added rows total alike.
                DataArtikla.SelectedRows.Item(0).Cells(5).Value = Math.Round(ArtMode.Jcena * ArtMode.Quantity, 2, MidpointRounding.AwayFromZero)
                CalcTotal()
            Else
                Return
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Deletes one grid row after a Yes/No confirmation, then recalculates the grand total.
    ''' </summary>
    Private Sub BtnDelArt_Click(sender As Object, e As EventArgs) Handles BtnDelArt.Click

        If Not CheckDataArticleTable() Then Return

        If DataArtikla.SelectedRows.Count = 0 Then
            MessageBox.Show(TextConversion.Translate("Za brisanje artikla kliknite na proizvod u tabeli", Nothing), TextConversion.Translate("Modifikacija unetog proizvoda", Nothing), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim Rez = MessageBox.Show(TextConversion.Translate("Da li ste sigurni da želite izbrisati izabranu stavku sa liste?", Nothing), TextConversion.Translate("Brisanje stavke", Nothing), MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If Rez <> DialogResult.Yes Then
            Exit Sub
        End If

        ' The row removed is the one holding the current cell, which is marked selected just
        ' before removal.
        Dim index As Integer = DataArtikla.CurrentCell.RowIndex
        DataArtikla.Rows(index).Selected = True

        DataArtikla.Rows.Remove(DataArtikla.CurrentRow)
        CalcTotal()
    End Sub

    ''' <summary>
    ''' Opens the client list. A client is taken only when the dialog returns Yes and a client was
    ''' chosen.
    ''' </summary>
    Private Sub BtnClient_Click(sender As Object, e As EventArgs) Handles BtnClient.Click

        Dim frm As ClientsShow = New ClientsShow
        frm.FromMan = True

        If frm.ShowDialog() = DialogResult.Yes AndAlso frm.SelectedClient IsNot Nothing Then
            CurrentClient = frm.SelectedClient.Clone
            ' Blank address and MBR entries become Nothing and are dropped by the Where filter.
            ' For example, a client with name "Name", no address, PIB 123 and no MBR displays as
            ' "Name, PIB/JMBG: 123".
            Dim NazivParts As New List(Of String) From {
                CurrentClient.Naziv,
                If(String.IsNullOrWhiteSpace(CurrentClient.Adresa), Nothing, CurrentClient.Adresa),
                TextConversion.Translate("PIB/JMBG: ", Nothing) + CurrentClient.Pib,
                If(String.IsNullOrWhiteSpace(CurrentClient.Mbr), Nothing, TextConversion.Translate("MBR: ", Nothing) + CurrentClient.Mbr)
            }
            ClientTextBox.Text = String.Join(", ", NazivParts.Where(Function(p) Not String.IsNullOrWhiteSpace(p)))
            TxtKupacId.Text = CurrentClient.Pib
            ' After a client is picked, the user is asked to choose the identification type, and
            ' the CBIdSifra list is opened and given focus.
            MessageBox.Show(TextConversion.Translate("Molim vas odredite tip identifikacije (PIB ili JMBG) kupca, odnosno klijenta.", Nothing), TextConversion.Translate("Izbor tipa identifikacije klijenta", Nothing), MessageBoxButtons.OK, MessageBoxIcon.Information)
            CBIdSifra.DroppedDown = True
            CBIdSifra.Select()
        End If
    End Sub

    ''' <summary>
    ''' Clears the client held on Main and calls SaveNameIfPermanentlyStored before closing the
    ''' form.
    ''' </summary>
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click

        Main.CurrentClient.ClearData()

        SaveNameIfPermanentlyStored()

        Me.Close()

    End Sub

    ''' <summary>
    ''' Returns the form to an empty receipt: entry fields cleared, quantity back to 1, grid emptied
    ''' and payment amounts blanked.
    ''' </summary>
    Public Sub RefreshRacun()

        TxtKupacDoc.Clear()
        TxtKupacId.Clear()
        TxtRefDocBr.Clear()
        DateTimePickerRefDocDt.Value = Date.Now
        TxtBarkod.Clear()
        TxtNaziv.Clear()
        TxtJcena.Clear()
        Txtkol.Clear()
        Txtkol.Text = "1"
        TxtJmere.Clear()
        TxtLabels.Clear()
        DataArtikla.Rows.Clear()
        TxtGotovina.Clear()
        TxtKartica.Clear()
        TxtVirman.Clear()
        TxtCek.Clear()
        TxtDatAvans.Clear()
        TxtVoucer.Clear()
        TxtInstant.Clear()
        TxtDrugi.Clear()
        TxtUkupNapl.Text = "0,00"
        TxtAvans.Clear()

        ' Unchecking the payment boxes fires their CheckedChanged handlers, which lock and clear
        ' each amount field. The cash box also hides the cash-back labels.
        CheckAvans.Checked = False
        CheckGotovina.Checked = False
        CheckKartica.Checked = False
        CheckVirman.Checked = False
        CheckVoucer.Checked = False
        CheckCek.Checked = False
        CheckInstant.Checked = False
        CheckDrugi.Checked = False

        SetFocus()

        ' The client text is cleared only when Main reports that its client table was updated.
        If Main.ClientTableUpdated Then
            ClientTextBox.Clear()
        End If

        CurrentClient.ClearData()
        Main.CurrentClient.ClearData()
    End Sub

    ''' <summary>
    ''' Resets the whole form only after the user confirms.
    ''' </summary>
    Private Sub BtnReset_Click(sender As Object, e As EventArgs) Handles BtnReset.Click

        Dim Result As Integer = TransMessageBox.Show("Da li želite da ispraznite sva polja obrasca?", "Reset", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If Result = DialogResult.Yes Then
            RefreshRacun()
        End If
    End Sub

    Private Sub BtnReprint_Click(sender As Object, e As EventArgs) Handles BtnReprint.Click

        Reprint()
    End Sub

    ''' <summary>
    ''' Sums column 5 of every row. The "n" format gives two decimals with the current culture's
    ''' group and decimal marks. An empty grid shows 0 with separator and two zeros.
    ''' </summary>
    Public Sub CalcTotal()

        If DataArtikla.Rows.Count > 0 Then
            Dim Total As Double = 0
            For i As Integer = 0 To DataArtikla.Rows.Count - 1
                Total += CDbl(DataArtikla.Rows.Item(i).Cells(5).Value)
            Next
            TxtUkupNapl.Text = Total.ToString("n")
        Else
            TxtUkupNapl.Text = "0" + separator + "00"
        End If
    End Sub

    ''' <summary>
    ''' Sends the last request again with its reprint flag set, so this only works after a request
    ''' has been built.
    ''' </summary>
    Public Sub Reprint()

        ' In Visual Basic a Nothing string compares equal to "", so an empty cashier also leaves
        ' here.
        If Req.cashier = Nothing Then Exit Sub

        Dim IsReqCreated As Boolean

        ' The cashier name must be longer than one character. Any exception while reading it
        ' counts as no request.
        Try
            If Req.cashier.Length > 1 Then
                IsReqCreated = True
            Else
                IsReqCreated = False
            End If
        Catch ex As Exception
            IsReqCreated = False
        End Try

        If IsReqCreated = True Then

            Req.reprint = 1

            ' An Id above -1 means a client was stored for the last receipt, and that client is
            ' put back on Main for the reprint.
            If LastClient.Id > -1 Then
                Main.CurrentClient = LastClient.Clone
            End If

            Par.FromManualRac(Req)

            ' The client on Main is cleared after the reprint, so later receipts do not reuse it.
            Main.CurrentClient.ClearData()

        End If
    End Sub

    ''' <summary>
    ''' Runs every check without returning early, so all invalid fields are marked at once. It ends
    ''' with IsValidSum, which also updates the cash-back display.
    ''' </summary>
    Public Function IsValidRac() As Boolean

        Dim IsValid As Boolean = True

        ' The worker name must be filled in and must not be flagged by
        ' TextConversion.ContainsCyrillicOrSerbian.
        If TxtNazivRadnika.Text = "" Or TextConversion.ContainsCyrillicOrSerbian(TxtNazivRadnika.Text) Then
            TxtNazivRadnika.BackColor = Color.Pink
            IsValid = False
        End If

        ' A buyer document with no buyer ID is rejected. Both fields left empty is allowed.
        If TxtKupacId.Text = "" And TxtKupacDoc.Text <> "" Then
            TxtKupacId.BackColor = Color.Pink
            IsValid = False
        End If

        ' An empty grid marks the item entry fields instead of the grid, pointing the user at
        ' where to add an item.
        If DataArtikla.Rows.Count <= 0 Then
            TxtNaziv.BackColor = Color.Pink
            TxtJcena.BackColor = Color.Pink
            Txtkol.BackColor = Color.Pink
            TxtJmere.BackColor = Color.Pink
            TxtLabels.BackColor = Color.Pink
            IsValid = False
        End If

        ' At least one of these seven payment boxes must be checked. The advance box alone does
        ' not count.
        If CheckGotovina.Checked = False And CheckKartica.Checked = False And CheckVirman.Checked = False And CheckCek.Checked = False And CheckVoucer.Checked = False And CheckInstant.Checked = False And CheckDrugi.Checked = False Then
            IsValid = False
        End If

        ' A checked advance with no amount is unchecked here as a side effect, so the advance
        ' rules below are skipped.
        If CheckAvans.Checked = True Then
            If TxtAvans.Text = "" Then
                CheckAvans.Checked = False
            End If
        End If

        ' An advance needs a reference document number, a nonzero numeric amount and a passing
        ' CheckRefDocBr.
        If CheckAvans.Checked = True And TxtAvans.Text <> "" Then
            If TxtRefDocBr.Text = "" Then
                TxtRefDocBr.BackColor = Color.Pink
                IsValid = False
            End If
            If Not IsNumeric(TxtAvans.Text) OrElse CDbl(TxtAvans.Text) = 0 Then
                TxtAvans.BackColor = Color.Pink
                IsValid = False
            End If
            If CheckRefDocBr() = False Then
                IsValid = False
            End If
        End If

        ' A refund needs a buyer ID and a reference document that passes CheckRefDocBr.
        If RBRefund.Checked = True Then
            If TxtKupacId.Text = "" Then
                TxtKupacId.BackColor = Color.Pink
                IsValid = False
            End If
            If TxtRefDocBr.Text = "" Then
                TxtRefDocBr.BackColor = Color.Pink
                IsValid = False
            End If
            If CheckRefDocBr() = False Then
                IsValid = False
            End If
        End If

        ' A copy needs a reference document that passes CheckRefDocBr.
        If RBKopija.Checked = True Then
            If TxtRefDocBr.Text = "" Then
                TxtRefDocBr.BackColor = Color.Pink
                IsValid = False
            End If
            If CheckRefDocBr() = False Then
                IsValid = False
            End If
        End If

        If IsValidSum() = False Then
            IsValid = False
        End If

        Return (IsValid)
    End Function

    ''' <summary>
    ''' Compares the sum of all payment fields with the receipt total and shows or hides the change
    ''' owed. Paying less than the total always fails. Refunds and non-cash sales must match the
    ''' total exactly, and cash sales may overpay. Under any other mode only the underpayment check
    ''' applies.
    ''' </summary>
    Public Function IsValidSum() As Boolean

        Dim IsValid As Boolean = True
        Dim SumInput As Double
        Dim SumPay As Double

        Dim CashTotal As Double = 0
        Dim CardTotal As Double = 0
        Dim WirelessTotal As Double = 0
        Dim CouponTotal As Double = 0
        Dim InstantTotal As Double = 0
        Dim DrugiTotal As Double = 0
        Dim ChequeTotal As Double = 0
        Dim AdvPayTotal As Double = 0

        ' Each field is parsed in its own Try, so an empty or unreadable field counts as zero
        ' without affecting the others. An unreadable total leaves SumInput at zero.
        Try
            If TxtUkupNapl.Text <> "" Then
                SumInput = CDbl(TxtUkupNapl.Text)
            End If
        Catch ex As Exception
        End Try

        Try
            If TxtGotovina.Text <> "" Then
                CashTotal = CDbl(TxtGotovina.Text)
            End If
        Catch ex As Exception
        End Try

        Try
            If TxtKartica.Text <> "" Then
                CardTotal = CDbl(TxtKartica.Text)
            End If
        Catch ex As Exception
        End Try

        Try
            If TxtVirman.Text <> "" Then
                WirelessTotal = CDbl(TxtVirman.Text)
            End If
        Catch ex As Exception
        End Try

        Try
            If TxtVoucer.Text <> "" Then
                CouponTotal = CDbl(TxtVoucer.Text)
            End If
        Catch ex As Exception
        End Try

        Try
            If TxtInstant.Text <> "" Then
                InstantTotal = CDbl(TxtInstant.Text)
            End If
        Catch ex As Exception
        End Try

        Try
            If TxtDrugi.Text <> "" Then
                DrugiTotal = CDbl(TxtDrugi.Text)
            End If
        Catch ex As Exception
        End Try

        Try
            If TxtCek.Text <> "" Then
                ChequeTotal = CDbl(TxtCek.Text)
            End If
        Catch ex As Exception
        End Try

        Try
            If TxtAvans.Text <> "" Then
                AdvPayTotal = CDbl(TxtAvans.Text)
            End If
        Catch ex As Exception
        End Try

        ' Rounded to two decimals like the amounts, so amounts that add up to the total compare
        ' equal to it.
        SumPay = Math.Round(CashTotal + CardTotal + WirelessTotal + CouponTotal + InstantTotal +
                 DrugiTotal + ChequeTotal + AdvPayTotal, 2)

        If SumPay < SumInput Then
            IsValid = False
        End If

        ' A refund must be paid back exactly, and no change is ever shown for it.
        If RBRefund.Checked Then
            CashBackTextLabel.Visible = False
            CashBackValueLabel.Visible = False
            If SumPay <> SumInput Then
                IsValid = False
            End If
        ElseIf RBProdaja.Checked Then
            ' Only a sale with some cash may overpay. The excess is shown as change, and sums that
            ' are merely equal hide the change labels.
            If CashTotal > 0 Then
                If SumPay > SumInput Then
                    ' The change is formatted invariantly and the dot is swapped for a comma. For
                    ' example, total 1000 and payments of 1250.5 show "250,50 RSD".
                    CashBackValueLabel.Text = Math.Round(SumPay - SumInput, 2).ToString("F", CultureInfo.InvariantCulture).Replace(".", ",") + " RSD"
                    CashBackTextLabel.Visible = True
                    CashBackValueLabel.Visible = True
                Else
                    HideCashBack()
                End If
            Else
                ' Without cash, the payment must equal the total exactly.
                HideCashBack()
                If SumPay <> SumInput Then
                    IsValid = False
                End If
            End If
        End If

        Return (IsValid)

    End Function

    ''' <summary>
    ''' Shared by the cash box handler and IsValidSum to hide both change labels together.
    ''' </summary>
    Public Sub HideCashBack()
        CashBackTextLabel.Visible = False
        CashBackValueLabel.Visible = False
    End Sub

End Class
