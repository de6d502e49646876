' Partial form for entering a manual receipt by hand, choosing how it is paid and sending it to
' fiscalization, or for loading an earlier fiscal receipt so it can be refunded or copied. Payment
' boxes, the advance option and the transaction-type radio buttons re-run the sum check and
' DatePickerAvailablity, which decides whether the reference-document number and date can be
' edited. BtnRacuni_Click fills the whole form from a receipt picked in DataForm: its type,
' reference number and date, payments and item rows. The user then reviews the form and confirms
' with BtnNaplati_Click, which validates, builds the request and passes it to the parent form.
Partial Public Class ManualniRacun
    Inherits System.Windows.Forms.Form

    Private Sub BtnNaplati_Click(sender As Object, e As EventArgs)

        ' An advance cannot be combined with change for the customer, so the form refuses to
        ' charge while the cash-back label is showing.
        If CheckAvans.Checked And CashBackValueLabel.Visible Then
            TransMessageBox.Show("Uključili ste opciju od avansa. Ne možete imati povraćaj!", "Napomena", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If IsValidRac() Then
            ' The request is built only after validation passes, and it is sent through the parent
            ' form. On failure the form keeps its contents so the user can retry.
            SetReq()
            If Par.FromManualRac(Req) = False Then
                TransMessageBox.Show("Greška u toku slanja računa.", "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            Else
                RefreshRacun()
                ' The receipt counter goes up only after a successful send, so a failed attempt
                ' keeps the same number.
                BrRac += 1
                TxtBrRac.Text = BrRac
                TxtBarkod.Focus()
            End If
        Else
            TransMessageBox.Show("Račun nije validan. Pregledajte: " & Environment.NewLine &
                  "  - način plaćanja " & Environment.NewLine &
                  "  - iznos kod načina plaćanja " & Environment.NewLine &
                  "  - ili nedostajuće podatke (crvena polja).", "Nevalidan račun", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

    End Sub

    Private Sub CheckAvans_CheckedChanged(sender As Object, e As EventArgs)

        If CheckAvans.Checked Then
            TxtAvans.ReadOnly = False
            TxtAvans.BackColor = Color.White
            TxtAvans.Focus()
        Else
            TxtAvans.ReadOnly = True
            TxtAvans.Text = ""
            TxtAvans.BackColor = Color.WhiteSmoke
        End If

        ' Toggling the advance option can change whether the reference-document fields are needed,
        ' so their state is recomputed here.
        DatePickerAvailablity()

    End Sub

    Private Sub TxtAvans_TextChanged(sender As Object, e As EventArgs)
        TxtAvans.BackColor = Color.White
        IsValidSum()
    End Sub

    Private Sub BtnArtikli_Click(sender As Object, e As EventArgs)

        ' Opens the item list as a non-modal window and gives it this form as its parent and the
        ' tax labels, which lets the list fill the entry fields through AddArtFromList.
        Dim K As New SifarShow
        K.Par = Me
        K.Tarifs = LabelHelper
        K.FromMan = True
        K.Show()

    End Sub

    Private Sub ManualniRacun_Load(sender As Object, e As EventArgs) Handles MyBase.Load


    End Sub

    Private Sub ShowArt()

        ' Reads columns 2 to 5 of the current item row by position. A DBNull value leaves that
        ' text box as it was instead of clearing it.
        If SifarBindingSource.Count > 0 Then

            If IsDBNull(SifarBindingSource.Current(2)) = False Then TxtNaziv.Text = SifarBindingSource.Current(2)
            If IsDBNull(SifarBindingSource.Current(3)) = False Then TxtJmere.Text = SifarBindingSource.Current(3)
            If IsDBNull(SifarBindingSource.Current(4)) = False Then TxtJcena.Text = SifarBindingSource.Current(4)
            If IsDBNull(SifarBindingSource.Current(5)) = False Then TxtLabels.Text = SifarBindingSource.Current(5)

        End If

    End Sub

    Public Sub AddArtFromList(gtin As String, Naziv As String, Jmere As String, Jcena As Double, Labels As String)
        TxtBarkod.Text = gtin
        TxtNaziv.Text = Naziv
        TxtJmere.Text = Jmere
        ' The "n" format uses the current culture's grouping and two decimals, so 1234.5 is shown
        ' as 1,234.50 or 1.234,50 depending on the system.
        TxtJcena.Text = Jcena.ToString("n")
        TxtLabels.Text = Labels
    End Sub


    Private Sub BtnBrisiOzn_Click(sender As Object, e As EventArgs)

        TxtLabels.Clear()

    End Sub

    Private Sub BtnDodajOzn_Click(sender As Object, e As EventArgs)

        AddTaxLabel()


    End Sub

    Private Sub ListLabels_MouseDoubleClick(sender As Object, e As MouseEventArgs)

        ' A double-click replaces the item's labels with the selected one, while the add button
        ' appends to them.
        TxtLabels.Text = ""
        AddTaxLabel()

    End Sub

    Private Sub AddTaxLabel()
        Dim StSplit() As String
        Dim CheckSt As String

        If ListLabels.Items.Count > 0 And ListLabels.SelectedIndex <> -1 Then

            CheckSt = ListLabels.SelectedItem.ToString
            ' List entries look like "A-description"; only the part before the first dash is used.
            ' It is appended only when the label text does not already contain it, which avoids
            ' duplicates such as "AA".
            StSplit = CheckSt.Split("-")

            If Not TxtLabels.Text.Contains(StSplit(0)) Then TxtLabels.Text &= StSplit(0)


        End If

    End Sub

    Private Sub RBAvans_CheckedChanged(sender As Object, e As EventArgs) Handles RBAvans.CheckedChanged

        If RBAvans.Checked Then
            TxtDatAvans.ReadOnly = False
            TxtDatAvans.BackColor = Color.White
            TxtNaziv.Text = "Primljen avans"
            TxtDatAvans.Focus()
        Else
            TxtDatAvans.ReadOnly = True
            TxtDatAvans.BackColor = Color.WhiteSmoke
            ' Clears the name only if it still holds the text the checked branch put there, so a
            ' name the user typed is kept.
            If TxtNaziv.Text = "Primljen avans" Then TxtNaziv.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Clears every payment method. The quick-payment buttons below rely on this so that exactly
    ''' one method carries the full total.
    ''' </summary>
    Private Sub ClearUplataBox()


        TxtGotovina.Clear()
        CheckGotovina.Checked = False
        TxtKartica.Clear()
        CheckKartica.Checked = False
        TxtVirman.Clear()
        CheckVirman.Checked = False
        TxtVoucer.Clear()
        CheckVoucer.Checked = False
        TxtCek.Clear()
        CheckCek.Checked = False
        TxtInstant.Clear()
        CheckInstant.Checked = False
        TxtDrugi.Clear()
        CheckDrugi.Checked = False


    End Sub

    Private Sub BtnAddGot_Click(sender As Object, e As EventArgs)

        ' Puts the whole amount due into cash. Unlike the other quick buttons, focus goes to the
        ' cash box rather than the charge button.
        ClearUplataBox()
        CheckGotovina.Checked = True
        TxtGotovina.Text = TxtUkupNapl.Text
        TxtGotovina.Focus()

    End Sub

    Private Sub BtnAddVir_Click(sender As Object, e As EventArgs)

        ClearUplataBox()
        CheckVirman.Checked = True
        TxtVirman.Text = TxtUkupNapl.Text
        BtnNaplati.Focus()

    End Sub

    Private Sub BtnAddVou_Click(sender As Object, e As EventArgs)

        ClearUplataBox()
        CheckVoucer.Checked = True
        TxtVoucer.Text = TxtUkupNapl.Text
        BtnNaplati.Focus()

    End Sub

    Private Sub BtnAddDrugi_Click(sender As Object, e As EventArgs)

        ClearUplataBox()
        CheckDrugi.Checked = True
        TxtDrugi.Text = TxtUkupNapl.Text
        BtnNaplati.Focus()

    End Sub

    Private Sub BtnAddKart_Click(sender As Object, e As EventArgs)

        ClearUplataBox()
        CheckKartica.Checked = True
        TxtKartica.Text = TxtUkupNapl.Text
        BtnNaplati.Focus()

    End Sub

    Private Sub BtnAddCek_Click(sender As Object, e As EventArgs)

        ClearUplataBox()
        CheckCek.Checked = True
        TxtCek.Text = TxtUkupNapl.Text
        BtnNaplati.Focus()
    End Sub

    Private Sub BtnAddInst_Click(sender As Object, e As EventArgs)

        ClearUplataBox()
        CheckInstant.Checked = True
        TxtInstant.Text = TxtUkupNapl.Text
        BtnNaplati.Focus()

    End Sub

    Private Sub TxtJmere_TextChanged(sender As Object, e As EventArgs)

        TxtJmere.BackColor = Color.Snow

    End Sub

    Private Sub TxtDatAvans_TextChanged(sender As Object, e As EventArgs)

        TxtDatAvans.BackColor = Color.Snow

    End Sub

    Private Sub BtnRacuni_Click(sender As Object, e As EventArgs)

        Dim FIZR As New DataForm
        FIZR.AllowTransfer = True

        If FIZR.ShowDialog = DialogResult.Yes Then


            ' The invoice type is a two-letter code. The first letter gives the receipt kind and
            ' the last gives the transaction kind, so "АП" yields InType "А" and InTypeLess "П".
            Dim InTypeLess As String = Right(FIZR.InvoiceType, 1)
            Dim InType As String = Left(FIZR.InvoiceType, 1)
            Dim jecopy As Boolean = False

            If RBObuka.Checked = True Then

                ' In training mode only training receipts may be loaded, which keeps them apart
                ' from regular invoices.
                If InType <> "О" Then

                    TransMessageBox.Show("Kao tip računa označili ste opciju 'Obuka', ali izabrali ste račun koji nije tipa 'Obuka', znači njegova refundacija bi mogao dovesti do problema između postojećih redovnih faktura. " & Environment.NewLine & "Promenite tip računa ili izaberite fiskalni račun tipa Obuka (ОП)", "Obuka izabrana za refundaciju redovnog računa", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub

                End If

            End If

            If RBKopija.Checked = True Then

                ' With the copy type chosen, Yes means make a copy and No means refund; jecopy
                ' decides every branch below.
                If TransMessageBox.Show("Kao tip računa označili ste opciju 'Kopija'. " & Environment.NewLine & "Da li želite napraviti kopiju izabranog računa, ili je refundirati(stornirati)", "Kopija izabrana", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    jecopy = True
                End If

            End If

            ' The reference number and date are filled before any early exit, so even the advance
            ' path below keeps them.
            DateTimePickerRefDocDt.Value = FIZR.InvoiceIssueDate
            TxtRefDocBr.Text = FIZR.InvoiceNumber

            If jecopy = False Then
                If InTypeLess = "Р" Then
                    ' Anything other than an explicit Yes, including Cancel, stops loading a
                    ' refund of a refund.
                    If TransMessageBox.Show("Pokušavate da uradite refundaciju postojeće refundacije. " & Environment.NewLine & "Ukoliko ovo uradite izveštaji sa sajta Poreske Uprave biće neispravni. " & Environment.NewLine & "Ovu operaciju izvršavate na svoju odgovornost. " & Environment.NewLine & Environment.NewLine & "Zaista želite nastaviti?", "Upozorenje", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Error) <> Windows.Forms.DialogResult.Yes Then
                        Exit Sub
                    End If
                End If
                ' Sets the receipt-kind radio button from the first letter of the loaded invoice's
                ' type.
                If InType = "П" Then RBPromet.Checked = True Else If InType = "А" Then RBAvans.Checked = True Else If InType = "О" Then RBObuka.Checked = True Else If InType = "К" Then RBKopija.Checked = True Else If InType = "Р" Then RBPred.Checked = True
                ' When a sale with an advance is being entered and the picked receipt is an
                ' advance sale, only the advance amount is taken over; "F" with invariant culture
                ' gives "1500.00", which becomes "1500,00". Payments and items are not loaded.
                If CheckAvans.Checked And RBProdaja.Checked And FIZR.InvoiceType = "АП" Then
                    TxtAvans.Text = FIZR.InvoiceSum.ToString("F", System.Globalization.CultureInfo.InvariantCulture).Replace(".", ",")
                    TransMessageBox.Show("PFR broj, PFR vreme i iznos avansnog računa su preuzeti.", "Preuzimanje podataka", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                Else
                    ' Any other non-copy selection turns the form into a refund of that receipt
                    ' and clears the advance option.
                    CheckAvans.Checked = False
                    RBProdaja.Checked = False
                    RBRefund.Checked = True
                End If
            Else
                ' A copy keeps the original's transaction kind, sale or refund, taken from the
                ' last letter.
                If InTypeLess = "П" Then
                    RBRefund.Checked = False
                    RBProdaja.Checked = True
                ElseIf InTypeLess = "Р" Then
                    RBProdaja.Checked = False
                    RBRefund.Checked = True
                End If
            End If


            TxtUkupNapl.Text = FIZR.InvoiceSum.ToString("F", System.Globalization.CultureInfo.InvariantCulture).Replace(".", ",")

            Dim ListItem As New List(Of Item)

            ListItem = FIZR.SentInvoice.items


            Dim AmountAllSum As Double = 0
            Dim AmountSingle As Double = 0

            ClearUplataBox()

            ' Cash is only recorded here and written after the loop, because it may need
            ' correcting. For other types a repeated payment overwrites the box, so the last
            ' amount wins.
            For Each Paym In FIZR.SentInvoice.payment

                AmountAllSum += Paym.amount

                If Paym.paymentType = 1 Then
                    AmountSingle = Paym.amount
                    CheckGotovina.Checked = True
                ElseIf Paym.paymentType = 2 Then
                    TxtKartica.Text = Paym.amount.ToString
                    CheckKartica.Checked = True
                ElseIf Paym.paymentType = 3 Then
                    TxtCek.Text = Paym.amount.ToString
                    CheckCek.Checked = True
                ElseIf Paym.paymentType = 4 Then
                    TxtVirman.Text = Paym.amount.ToString
                    CheckVirman.Checked = True
                ElseIf Paym.paymentType = 5 Then
                    TxtVoucer.Text = Paym.amount.ToString
                    CheckVoucer.Checked = True
                ElseIf Paym.paymentType = 6 Then
                    TxtInstant.Text = Paym.amount.ToString
                    CheckInstant.Checked = True
                ElseIf Paym.paymentType = 0 Then
                    TxtDrugi.Text = Paym.amount.ToString
                    CheckDrugi.Checked = True
                End If

            Next

            ' Payments above the invoice total count as change given, and the excess is taken off
            ' the cash amount. For example, cash 1000 on a 950 invoice gives AmountAllSum 1000,
            ' and cash becomes 1000 − 50 = 950.
            If FIZR.InvoiceSum < AmountAllSum Then AmountSingle -= (AmountAllSum - FIZR.InvoiceSum)

            If CheckGotovina.Checked Then TxtGotovina.Text = AmountSingle.ToString

            ' Rebuilds the item grid from the loaded invoice. Each row holds GTIN, name, unit
            ' price, quantity, all labels joined with no separator, and total amount.
            DataArtikla.Rows.Clear()

            For O As Integer = 0 To ListItem.Count - 1
                Dim Oznake As String = ""
                For Each Label As String In ListItem(O).labels
                    Oznake &= Label
                Next

                If ListItem(O).GTIN = Nothing Then ListItem(O).GTIN = ""
                DataArtikla.Rows.Add(ListItem(O).GTIN, ListItem(O).name, ListItem(O).unitPrice, ListItem(O).quantity, Oznake, ListItem(O).totalAmount)
            Next

            DataArtikla.ClearSelection()
            If jecopy = False Then
                TransMessageBox.Show("Račun pripremljen za refundaciju (storniranje)." & Environment.NewLine & Environment.NewLine & "Molimo pregledajte pažljivo sve podatke pre refundacije. Ako je sve u redu, pritisnite dugme 'Fiskalizuj'.", "Storno", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                TransMessageBox.Show("Kopija računa pripremljena." & Environment.NewLine & Environment.NewLine & "Molimo pregledajte pažljivo sve podatke pre kreiranja kopije. Ako je sve u redu, za kreiranja kopije pritisnite dugme 'Fiskalizuj'.", "Kopija računa", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Else
            Exit Sub

        End If

    End Sub

    Private Sub TxtNazivRadnika_TextChanged(sender As Object, e As EventArgs) Handles TxtNazivRadnika.TextChanged

        ' Shows Cyrillic or Serbian characters in the cashier's name in pink as they are typed;
        ' the warning itself appears only when the box loses focus.
        If TextConversion.ContainsCyrillicOrSerbian(TxtNazivRadnika.Text) = False Then
            TxtNazivRadnika.BackColor = Color.White
        Else
            TxtNazivRadnika.BackColor = Color.Pink
        End If

    End Sub

    Private Sub TxtNazivRadnika_Leave(sender As Object, e As EventArgs) Handles TxtNazivRadnika.Leave
        If TextConversion.ContainsCyrillicOrSerbian(TxtNazivRadnika.Text) = True Then
            ' The name is also used by the QR code generator, which only accepts these characters.
            ' Leaving the box warns but does not block.
            MessageBox.Show(TextConversion.Translate("Molimo unesite ime blagajnika alfanumeričkim znakovima ili latiničnim slovima engleskog alfabeta, bez srpskih simbola kao što su 'č', 'ć', 'š', 'đ' i 'ž', jer generator", Nothing) & " QR " & TextConversion.Translate("koda samo tako može da ga obradi.", Nothing), TextConversion.Translate("Latinična slova za ime blagajnika", Nothing), MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    Private Sub RBProdaja_CheckedChanged(sender As Object, e As EventArgs) Handles RBProdaja.CheckedChanged
        DatePickerAvailablity()
        ' The sum is checked again only when sale becomes selected, not when it is cleared.
        If RBProdaja.Checked Then IsValidSum()
    End Sub

    Private Sub RBRefund_CheckedChanged(sender As Object, e As EventArgs) Handles RBRefund.CheckedChanged
        DatePickerAvailablity()
        ' Runs both when refund is selected and when it is cleared.
        HideCashBack()
    End Sub

    Private Sub RBPromet_CheckedChanged(sender As Object, e As EventArgs) Handles RBPromet.CheckedChanged
        DatePickerAvailablity()
    End Sub

    Private Sub RBPred_CheckedChanged(sender As Object, e As EventArgs) Handles RBPred.CheckedChanged
        DatePickerAvailablity()
    End Sub

    Private Sub RBKopija_CheckedChanged(sender As Object, e As EventArgs) Handles RBKopija.CheckedChanged
        DatePickerAvailablity()
    End Sub

    Private Sub RBObuka_CheckedChanged(sender As Object, e As EventArgs) Handles RBObuka.CheckedChanged
        DatePickerAvailablity()
    End Sub

    Private Sub TxtGotovina_TextChanged(sender As Object, e As EventArgs) Handles TxtGotovina.TextChanged
        IsValidSum()
    End Sub

    Private Sub TxtVirman_TextChanged(sender As Object, e As EventArgs)
        IsValidSum()
    End Sub

    Private Sub TxtVoucer_TextChanged(sender As Object, e As EventArgs)
        IsValidSum()
    End Sub

    Private Sub TxtDrugi_TextChanged(sender As Object, e As EventArgs) Handles TxtDrugi.TextChanged
        IsValidSum()
    End Sub

    Private Sub TxtKartica_TextChanged(sender As Object, e As EventArgs)
        IsValidSum()
    End Sub

    Private Sub TxtCek_TextChanged(sender As Object, e As EventArgs)
        IsValidSum()
    End Sub

    Private Sub TxtInstant_TextChanged(sender As Object, e As EventArgs)
        IsValidSum()
    End Sub

    Private Sub DatePickerAvailablity()

        ' The reference document is editable for refunds, and for sales that are copies or carry
        ' an advance. In all other cases it is disabled.
        If RBRefund.Checked Or (RBProdaja.Checked And (RBKopija.Checked Or CheckAvans.Checked)) Then
            DateTimePickerRefDocDt.CustomFormat = "dd/MM/yyyy HH:mm:ss"
            DateTimePickerRefDocDt.Enabled = True
            TxtRefDocBr.Enabled = True
        Else

            ' A single-space custom format makes the disabled picker show no date at all.
            DateTimePickerRefDocDt.CustomFormat = " "
            DateTimePickerRefDocDt.Enabled = False
            TxtRefDocBr.Enabled = False
        End If
    End Sub

End Class
