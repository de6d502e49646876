' Handles article entry and payment input for a manually issued fiscal invoice and turns them into
' a ReqToFisk request. DodajArtikla checks the entry fields with CheckArt and appends a six-cell
' row to DataArtikla (barcode, name/unit, price, quantity, labels, line total). CalcTotal, SetReq
' and the validators read those cells back by index. IsValidRac and IsValidSum colour bad fields
' pink and decide whether the invoice may be issued, and the TextChanged handlers clear that
' colour once the user edits a field. SetReq replaces the shared Req object, and Reprint later
' resends that same object with the reprint flag set.
Imports System.Globalization

Partial Public Class ManualniRacun
    Inherits Form

    ''' <summary>
    ''' Unchecking clears the amount as well as locking the box, because IsValidSum reads the amount
    ''' text whether or not its check box is ticked; stale text would otherwise still count toward
    ''' the paid sum.
    ''' </summary>
    Private Sub CheckVoucer_CheckedChanged(sender As Object, e As EventArgs) Handles CheckVoucer.CheckedChanged
        If CheckVoucer.Checked Then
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
        If CheckInstant.Checked Then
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
        If CheckDrugi.Checked Then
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
    ''' These TextChanged handlers undo the Pink that CheckArt, IsValidRac or CheckRefDocBr set on a
    ''' failed field, so the highlight disappears as soon as the user edits the field.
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
        TxtJcena.BackColor = Color.Snow
    End Sub

    Private Sub Txtkol_TextChanged(sender As Object, e As EventArgs) Handles Txtkol.TextChanged
        Txtkol.BackColor = Color.Snow
    End Sub

    Private Sub TxtLabels_TextChanged(sender As Object, e As EventArgs) Handles TxtLabels.TextChanged
        TxtLabels.BackColor = Color.Snow
    End Sub

    Private Sub BtnAddArt_Click(sender As Object, e As EventArgs) Handles BtnAddArt.Click

        DodajArtikla()

    End Sub
    ''' <summary>
    ''' Returns without adding a row when CheckArt fails, but IsValidSum still runs afterwards, so
    ''' the cash-back labels are refreshed either way.
    ''' </summary>
    Private Sub DodajArtikla()
        If CheckArt() Then
            ' The text is converted to numbers implicitly and rounded away from zero. For example,
            ' a price of 0.125 and a quantity of 1 give 0.13, where the default rounding would
            ' give 0.12.
            Dim UkuVal As Double = Math.Round(TxtJcena.Text * Txtkol.Text, 2, MidpointRounding.AwayFromZero)
            Dim Barkod As String = TxtBarkod.Text
            Dim Naziv As String = TxtNaziv.Text + "/" + TxtJmere.Text
            If String.IsNullOrEmpty(Barkod) Then
                DataArtikla.Rows.Add(DBNull.Value, Naziv, TxtJcena.Text, Txtkol.Text, TxtLabels.Text.ToUpper, UkuVal)
            Else
                ' A barcode of seven characters or fewer is dropped and stored as DBNull, just
                ' like an empty one. SetReq later sets GTIN only for rows whose cell 0 is not
                ' DBNull.
                If Barkod.Length > 7 Then
                    DataArtikla.Rows.Add(TxtBarkod.Text, Naziv, TxtJcena.Text, Txtkol.Text, TxtLabels.Text.ToUpper, UkuVal)
                Else
                    DataArtikla.Rows.Add(DBNull.Value, Naziv, TxtJcena.Text, Txtkol.Text, TxtLabels.Text.ToUpper, UkuVal)
                End If
            End If
            TxtBarkod.Clear()
            TxtNaziv.Clear()
            TxtJcena.Clear()
            Txtkol.Clear()
            ' The quantity is reset to 1 rather than left empty, so the next article can be added
            ' with just a name, unit, price and labels.
            Txtkol.Text = "1"
            TxtJmere.Clear()
            TxtLabels.Clear()
            TxtBarkod.Focus()
            CalcTotal()
        End If
        'Kontrola sume
        IsValidSum()
    End Sub

    ''' <summary>
    ''' Checks every field instead of stopping at the first failure, so all bad fields turn pink
    ''' together.
    ''' </summary>
    Function CheckArt() As Boolean
        Dim Valid As Boolean = True
        If TxtNaziv.Text = "" Then
            TxtNaziv.BackColor = Color.Pink : Valid = False
        End If
        If TxtJmere.Text = "" Then
            TxtJmere.BackColor = Color.Pink : Valid = False
        End If
        If TxtJcena.Text = "" Then
            TxtJcena.BackColor = Color.Pink : Valid = False
        End If
        If TxtJcena.Text <> "" Then
            ' Compares after converting the text to a number, so any text that converts to zero is
            ' rejected, and so is text that does not convert.
            If Not IsNumeric(TxtJcena.Text) OrElse TxtJcena.Text = 0 Then
                TxtJcena.BackColor = Color.Pink : Valid = False
            End If
        End If
        If Txtkol.Text = "" Then
            Txtkol.BackColor = Color.Pink : Valid = False
        End If
        If Txtkol.Text <> "" Then
            ' The quantity follows the same rule as the price: it must be numeric and nonzero.
            ' Negative values pass this check.
            If Not IsNumeric(Txtkol.Text) OrElse Txtkol.Text = 0 Then
                Txtkol.BackColor = Color.Pink : Valid = False
            End If
        End If
        If TxtLabels.Text = "" Then
            TxtLabels.BackColor = Color.Pink : Valid = False
        Else
            ' Each character of the upper-cased label text must be found in AktLabel. For example,
            ' "ab" is tested as 'A' and 'B', and one unknown character fails the whole field.
            Dim vs As Char() = TxtLabels.Text.ToUpper.ToCharArray
            If vs.Length > 0 Then
                For Each v In vs
                    If Not AktLabel.Contains(v) Then
                        TxtLabels.BackColor = Color.Pink : Valid = False
                    End If
                Next
            End If
        End If

        Return Valid
    End Function

    ''' <summary>
    ''' Removes the grid's current row, not necessarily a highlighted one, and recomputes the total
    ''' so TxtUkupNapl stays in step with the grid.
    ''' </summary>
    Private Sub BtnDelArt_Click(sender As Object, e As EventArgs) Handles BtnDelArt.Click
        If DataArtikla.Rows.Count > 0 Then
            Dim rowindex As Integer = DataArtikla.CurrentCell.RowIndex
            DataArtikla.Rows(rowindex).Selected = True
            DataArtikla.Rows.Remove(DataArtikla.CurrentRow)
            CalcTotal()
        End If
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub



    ''' <summary>
    ''' Unchecking the payment check boxes fires their CheckedChanged handlers, which also lock and
    ''' clear the matching amount boxes.
    ''' </summary>
    Public Sub RefreshRacun()
        'nova varijanta refresh-a polja za unos artikala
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
        TxtUkupNapl.Clear()
        TxtAvans.Clear()
        CheckAvans.Checked = False : CheckGotovina.Checked = False : CheckKartica.Checked = False : CheckVirman.Checked = False
        CheckVoucer.Checked = False : CheckCek.Checked = False : CheckInstant.Checked = False : CheckDrugi.Checked = False
        TxtBarkod.Focus()


    End Sub


    Private Sub BtnReset_Click(sender As Object, e As EventArgs)
        Dim answer As DialogResult = TransMessageBox.Show("Da li želite da ispraznite sva polja obrasca?", "Reset", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If answer = DialogResult.Yes Then
            RefreshRacun()
        End If
    End Sub

    Private Sub BtnReprint_Click(sender As Object, e As EventArgs)
        Reprint()
    End Sub

    ''' <summary>
    ''' Adds up cell 5, the rounded line total stored by DodajArtikla, and formats it with the "n"
    ''' format. IsValidSum and CashBackCalc later convert this text back to a number.
    ''' </summary>
    Sub CalcTotal()
        If DataArtikla.Rows.Count > 0 Then
            Dim total As Double = 0
            For x As Integer = 0 To DataArtikla.Rows.Count - 1
                total += CDbl(DataArtikla.Rows(x).Cells(5).Value)
            Next
            TxtUkupNapl.Text = total.ToString("n")
        Else
            ' An empty grid shows zero written with the separator value between the whole and
            ' decimal parts.
            TxtUkupNapl.Text = "0" & separator & "00"
        End If

    End Sub

    Sub Reprint()
        ' For a String, comparing to Nothing in VB is also true for "", so an empty cashier exits
        ' here as well.
        If Req.cashier = Nothing Then Exit Sub

        Dim validused As Boolean
        Try
            ' Only a cashier text longer than one character allows a resend. The request otherwise
            ' keeps everything from when it was built, including items and payments; only reprint
            ' changes to 1.
            If Req.cashier.Length > 1 Then
                validused = True
            Else
                validused = False
            End If
        Catch ex As Exception
            validused = False
        End Try


        If validused Then
            Req.reprint = 1
            Par.FromManualRac(Req)
        End If
    End Sub


    ''' <summary>
    ''' Each check marks its own field and carries on, so the user sees every problem after one
    ''' call. The result is True only when no check failed, and IsValidSum is always evaluated at
    ''' the end.
    ''' </summary>
    Public Function IsValidRac() As Boolean
        Dim valid As Boolean = True
        'radnik bez imena
        If TxtNazivRadnika.Text = "" Or TextConversion.ContainsCyrillicOrSerbian(TxtNazivRadnika.Text) Then
            TxtNazivRadnika.BackColor = Color.Pink : valid = False
        End If

        'id Kupca bez vrste ID
        If TxtKupacId.Text = "" And TxtKupacDoc.Text <> "" Then
            TxtKupacId.BackColor = Color.Pink : valid = False
        End If

        'Ako je unos Artikala = 0
        If DataArtikla.Rows.Count <= 0 Then
            TxtNaziv.BackColor = Color.Pink : TxtJcena.BackColor = Color.Pink
            Txtkol.BackColor = Color.Pink : TxtJmere.BackColor = Color.Pink
            TxtLabels.BackColor = Color.Pink : valid = False
        End If

        'No selected payment type
        If CheckGotovina.Checked = False And CheckKartica.Checked = False And CheckVirman.Checked = False And
            CheckCek.Checked = False And CheckVoucer.Checked = False And CheckInstant.Checked = False And
             CheckDrugi.Checked = False Then
            valid = False
        End If

        'From avans
        If CheckAvans.Checked Then
            ' An advance that is ticked but has no amount is quietly unticked instead of being
            ' reported, so SetReq then sends fromAvans as 0.
            If TxtAvans.Text = "" Then
                CheckAvans.Checked = False
            End If
        End If

        If CheckAvans.Checked And TxtAvans.Text <> "" Then
            If TxtRefDocBr.Text = "" Then TxtRefDocBr.BackColor = Color.Pink : valid = False
            If Not IsNumeric(TxtAvans.Text) OrElse TxtAvans.Text = 0 Then TxtAvans.BackColor = Color.Pink : valid = False
            ' CheckRefDocBr turns the field pink only for a non-empty malformed number. The empty
            ' case is coloured by the line above.
            If CheckRefDocBr() = False Then
                'broj nije vrativ
                valid = False
            End If
        End If


        'refaun
        If RBRefund.Checked Then
            ' A refund needs a buyer id and a well-formed reference document number, even though
            ' the buyer id is optional for a sale.
            If TxtKupacId.Text = "" Then TxtKupacId.BackColor = Color.Pink : valid = False
            If TxtRefDocBr.Text = "" Then TxtRefDocBr.BackColor = Color.Pink : valid = False
            If CheckRefDocBr() = False Then
                'broj nije vrativ
                valid = False
            End If
        End If

        'kopija
        If RBKopija.Checked Then
            If TxtRefDocBr.Text = "" Then TxtRefDocBr.BackColor = Color.Pink : valid = False
            If CheckRefDocBr() = False Then
                'broj nije vrativ
                valid = False
            End If
        End If

        If IsValidSum() = False Then
            valid = False
        End If

        Return valid
    End Function

    ''' <summary>
    ''' Every amount is parsed in its own Try, so text that fails to convert counts as 0 without
    ''' stopping the others.
    ''' </summary>
    Public Function IsValidSum() As Boolean
        Dim valid As Boolean = True
        Dim sumPlacanje As Double
        Dim sumNaplata, gotovina, kartica, virman, voucer, instant, drugi, cek, avans As Double
        gotovina = 0 : kartica = 0 : sumPlacanje = 0 : virman = 0 : voucer = 0 : instant = 0 : drugi = 0 : cek = 0 : avans = 0
        Try
            If TxtUkupNapl.Text <> "" Then
                sumNaplata = TxtUkupNapl.Text
            End If
        Catch ex As Exception
        End Try

        Try
            If TxtGotovina.Text <> "" Then
                gotovina = TxtGotovina.Text
            End If
        Catch ex As Exception
        End Try

        Try
            If TxtKartica.Text <> "" Then
                kartica = TxtKartica.Text
            End If
        Catch ex As Exception
        End Try

        Try
            If TxtVirman.Text <> "" Then
                virman = TxtVirman.Text
            End If
        Catch ex As Exception
        End Try

        Try
            If TxtVoucer.Text <> "" Then
                voucer = TxtVoucer.Text
            End If
        Catch ex As Exception
        End Try

        Try
            If TxtInstant.Text <> "" Then
                instant = TxtInstant.Text
            End If
        Catch ex As Exception
        End Try

        Try
            If TxtDrugi.Text <> "" Then
                drugi = TxtDrugi.Text
            End If
        Catch ex As Exception
        End Try

        Try
            If TxtCek.Text <> "" Then
                cek = TxtCek.Text
            End If
        Catch ex As Exception
        End Try

        Try
            If TxtAvans.Text <> "" Then
                avans = TxtAvans.Text
            End If
        Catch ex As Exception
        End Try

        ' The advance counts toward payment like the other methods. The sum is rounded to two
        ' decimals like the amounts, so amounts that add up to the total compare equal to it.
        sumPlacanje = Math.Round(gotovina + kartica + virman + voucer + instant + drugi + cek + avans, 2)

        'check sum
        If sumPlacanje < sumNaplata Then valid = False

        ' A refund must match the total exactly, so it never shows change.
        If RBRefund.Checked Then
            CashBackTextLabel.Visible = False : CashBackValueLabel.Visible = False
            If sumPlacanje <> sumNaplata Then valid = False
        ElseIf RBProdaja.Checked Then
            ' For a sale, overpayment is accepted only when a cash amount is above zero, and the
            ' difference is shown as change. For example, a total of 1000 and cash of 1265.5 show
            ' "265,50 RSD". A card-only payment of 1200 is rejected.
            If gotovina > 0 Then
                If sumPlacanje > sumNaplata Then
                    CashBackValueLabel.Text = Math.Round(sumPlacanje - sumNaplata, 2).ToString("F", CultureInfo.InvariantCulture).Replace(".", ",") & " RSD"
                    CashBackTextLabel.Visible = True : CashBackValueLabel.Visible = True
                Else
                    HideCashBack()
                End If
            Else
                HideCashBack()
                If sumPlacanje <> sumNaplata Then valid = False
            End If
        End If


        Return valid
    End Function

    ''' <summary>
    ''' Hides the change label together with its caption.
    ''' </summary>
    Public Sub HideCashBack()
        CashBackTextLabel.Visible = False
        CashBackValueLabel.Visible = False
    End Sub

    ''' <summary>
    ''' Builds a new Req from the form every time, so nothing from an earlier request carries over.
    ''' For example, cashier "name" at till "3" gives "name / 3".
    ''' </summary>
    Public Sub SetReq()
        Req = New ReqToFisk
        Req.cashier = ""
        If TxtNazivRadnika.Text <> "" Then
            Req.cashier += TxtNazivRadnika.Text
        End If

        If TxtBrKasa.Text <> "" Then
            ' The " / " separator is used only when a cashier name was entered.
            If Req.cashier.Length > 0 Then
                Req.cashier += " / " & TxtBrKasa.Text
            Else
                Req.cashier += TxtBrKasa.Text
            End If
        End If

        ' For an unregistered program a space is added before " (Demo verzija)", so a named
        ' cashier ends up with two spaces before the parenthesis.
        If AppSettings.IsProgramRegistered = False Then
            If Req.cashier.Length > 0 Then
                Req.cashier += " "
            End If
            Req.cashier += " (Demo verzija)"
        End If

        If TxtKupacId.Text = "" Then
            Req.buyerId = " "
        Else
            ' Only the text before ": " in the selected combo item is kept. For example, an item
            ' "10: something" with id 123 gives "10: 123". With an empty id, buyerId becomes a
            ' single space.
            Dim parts As String() = Split(CBIdSifra.SelectedItem.ToString, ": ")
            Req.buyerId = parts(0) & ": " & TxtKupacId.Text
        End If

        If TxtKupacDoc.Text <> "" Then
            Dim parts As String() = Split(CBIdDoc.SelectedItem.ToString, ": ")
            Req.buyerCostCenterId = parts(0) & ": " & TxtKupacDoc.Text
        End If

        If RBPromet.Checked Then Req.invoiceType = InvoiceType.Normal
        If RBPred.Checked Then Req.invoiceType = InvoiceType.ProForma
        If RBKopija.Checked Then Req.invoiceType = InvoiceType.Copy
        If RBObuka.Checked Then Req.invoiceType = InvoiceType.Training
        If RBAvans.Checked Then Req.invoiceType = InvoiceType.Advance

        ' This runs after the radio buttons are read, so in an unregistered program it overrides
        ' whichever invoice type they chose with the value 3.
        If AppSettings.IsProgramRegistered = False Then
            Req.invoiceType = 3
        End If

        If RBProdaja.Checked Then Req.transactionType = TransactionType.Sale
        If RBRefund.Checked Then Req.transactionType = TransactionType.Refund

        If TxtRefDocBr.Text = "" Then
        Else
            Req.referentDocumentNumber = TxtRefDocBr.Text
            ' The reference date is formatted with invariant culture, so it uses slashes and
            ' 24-hour time whatever the machine's locale.
            Req.referentDocumentDT = DateTimePickerRefDocDt.Value.ToString("yyyy/MM/dd HH:mm:ss", DateTimeFormatInfo.InvariantInfo)
        End If

        If CheckAvans.Checked Then
            Req.fromAvans = TxtAvans.Text
            ' The advance is rounded away from zero, like the line totals. The payment amounts
            ' below use Math.Round's default midpoint rule instead.
            Req.fromAvans = Math.Round(Req.fromAvans, 2, MidpointRounding.AwayFromZero)
        Else
            Req.fromAvans = 0
        End If

        'prodaja po avansu
        If RBAvans.Checked Then
            If TxtDatAvans.Text <> "" Then
                Req.dateAndTimeOfIssue = TxtDatAvans.Text
            End If
        End If

        Req.print = 1 : Req.reprint = 0

        Req.cashBack = CashBackCalc()

        ' Items are sent in grid order, using the cell layout DodajArtikla writes: 0 barcode, 1
        ' name/unit, 2 price, 3 quantity, 4 labels, 5 total.
        For x As Integer = 0 To DataArtikla.Rows.Count - 1
            Dim aqp As New ReqToFisk.art
            If Not IsDBNull(DataArtikla.Rows(x).Cells(0).Value) Then
                aqp.GTIN = DataArtikla.Rows(x).Cells(0).Value
            End If
            aqp.name = DataArtikla.Rows(x).Cells(1).Value
            aqp.unitPrice = DataArtikla.Rows(x).Cells(2).Value
            aqp.quantity = DataArtikla.Rows(x).Cells(3).Value
            ' Each label character becomes a separate entry. For example, "AB" adds 'A' and then
            ' 'B'.
            Dim chCheck As Char() = DataArtikla.Rows(x).Cells(4).Value.ToString.ToCharArray
            If chCheck.Count > 0 Then
                For Each i In chCheck
                    aqp.labels.Add(i)
                Next
            End If
            aqp.totalAmount = DataArtikla.Rows(x).Cells(5).Value
            Req.item.Add(aqp)
        Next

        ' Payments are added in a fixed order, whatever order the user ticked them in: cash (1),
        ' other (0), card (2), cheque (3), transfer (4), voucher (5), instant (6). A ticked method
        ' with an empty box is still sent with amount 0.
        If CheckGotovina.Checked Then
            Dim pm As New ReqToFisk.paymentModel() : pm.paymentType = 1
            If TxtGotovina.Text <> "" Then
                pm.amount = TxtGotovina.Text
                pm.amount = Math.Round(pm.amount, 2)
            Else
                pm.amount = 0
            End If

            Req.payment.Add(pm)
        End If

        If CheckDrugi.Checked Then
            Dim pm As New ReqToFisk.paymentModel() : pm.paymentType = 0
            If TxtDrugi.Text <> "" Then
                pm.amount = TxtDrugi.Text
                pm.amount = Math.Round(pm.amount, 2)
            Else
                pm.amount = 0
            End If

            Req.payment.Add(pm)
        End If

        If CheckKartica.Checked Then
            Dim pm As New ReqToFisk.paymentModel() : pm.paymentType = 2
            If TxtKartica.Text <> "" Then
                pm.amount = TxtKartica.Text
                pm.amount = Math.Round(pm.amount, 2)
            Else
                pm.amount = 0
            End If


            Req.payment.Add(pm)
        End If

        If CheckCek.Checked Then
            Dim pm As New ReqToFisk.paymentModel() : pm.paymentType = 3
            If TxtCek.Text <> "" Then
                pm.amount = TxtCek.Text
                pm.amount = Math.Round(pm.amount, 2)
            Else
                pm.amount = 0
            End If

            Req.payment.Add(pm)
        End If

        If CheckVirman.Checked Then
            Dim pm As New ReqToFisk.paymentModel() : pm.paymentType = 4
            If TxtVirman.Text <> "" Then
                pm.amount = TxtVirman.Text
                pm.amount = Math.Round(pm.amount, 2)
            Else
                pm.amount = 0
            End If

            Req.payment.Add(pm)
        End If

        If CheckVoucer.Checked Then
            Dim pm As New ReqToFisk.paymentModel() : pm.paymentType = 5
            If TxtVoucer.Text <> "" Then
                pm.amount = TxtVoucer.Text
                pm.amount = Math.Round(pm.amount, 2)
            Else
                pm.amount = 0
            End If

            Req.payment.Add(pm)
        End If

        If CheckInstant.Checked Then
            Dim pm As New ReqToFisk.paymentModel() : pm.paymentType = 6
            If TxtInstant.Text <> "" Then
                pm.amount = TxtInstant.Text
                pm.amount = Math.Round(pm.amount, 2)
            Else
                pm.amount = 0
            End If

            Req.payment.Add(pm)
        End If

    End Sub

    ''' <summary>
    ''' Accepts text of three '-'-separated parts whose first two parts are exactly 8 characters
    ''' long and whose third part converts to an integer above 0. For example, "ABCD1234-ABCD1234-5"
    ''' passes and "ABCD1234-ABCD1234-0" fails.
    ''' </summary>
    Public Function CheckRefDocBr() As Boolean
        If TxtRefDocBr.Text <> "" Then
            Try
                ' Text with fewer than two parts makes the indexing throw, and text whose third
                ' part does not convert makes CInt throw. The Catch turns both into pink and
                ' False.
                Dim items As String() = TxtRefDocBr.Text.Split(New Char() {"-"c})
                If items(0).Length = 8 And items(1).Length = 8 And items.Length = 3 Then
                    'ok dokle
                    If CInt(items(2)) > 0 Then
                        Return True
                    Else
                        TxtRefDocBr.BackColor = Color.Pink
                        Return False
                    End If

                Else
                    'refdocno not valid
                    TxtRefDocBr.BackColor = Color.Pink
                    Return False
                End If
            Catch ex As Exception
                TxtRefDocBr.BackColor = Color.Pink
                Return False
            End Try
        Else
            ' Empty text returns False without colouring the field; callers colour it themselves.
            Return False
        End If
    End Function

    ''' <summary>
    ''' Starts from the total and subtracts each ticked, non-empty payment. Only a negative
    ''' remainder becomes change, so for a total of 1000 paid with 1500, -500 gives 500. The advance
    ''' amount is not subtracted here.
    ''' </summary>
    Public Function CashBackCalc() As Double
        Dim cash As Double = 0 : Dim sumaNapl As Double = TxtUkupNapl.Text
        If CheckGotovina.Checked Then
            If TxtGotovina.Text <> "" Then
                sumaNapl -= TxtGotovina.Text
            End If
        End If

        If CheckKartica.Checked Then
            If TxtKartica.Text <> "" Then
                sumaNapl -= TxtKartica.Text
            End If
        End If

        If CheckVirman.Checked Then
            If TxtVirman.Text <> "" Then
                sumaNapl -= TxtVirman.Text
            End If
        End If

        If CheckCek.Checked Then
            If TxtCek.Text <> "" Then
                sumaNapl -= TxtCek.Text
            End If
        End If

        If CheckVoucer.Checked Then
            If TxtVoucer.Text <> "" Then
                sumaNapl -= TxtVoucer.Text
            End If
        End If

        If CheckInstant.Checked Then
            If TxtInstant.Text <> "" Then
                sumaNapl -= TxtInstant.Text
            End If
        End If

        If CheckDrugi.Checked Then
            If TxtDrugi.Text <> "" Then
                sumaNapl -= TxtDrugi.Text
            End If
        End If

        ' An exact or short payment leaves the remainder at zero or above, so the returned change
        ' stays 0.
        If sumaNapl < 0 Then
            cash = Math.Abs(sumaNapl)
            cash = Math.Round(cash, 2)
        End If

        Return cash
    End Function

End Class
