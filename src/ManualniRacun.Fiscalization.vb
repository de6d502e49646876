' Builds and sends a manually entered fiscal receipt from the ManualniRacun form's controls, and
' loads an earlier receipt back into the form for refund or copy. BtnNaplati_Click validates and
' clones the current client. It then calls SetReq, which turns the cashier, buyer, invoice and
' transaction type, reference document, advance, item grid and checked payment boxes into the
' shared Req object, and passes that object to Par.FromManualRac. SetReq calls CashBackCalc to get
' the change from the total and the entered payments. BtnRacuni_Click works the other way: it
' fills the radio buttons, payment boxes and item grid from a receipt chosen in DataForm, in the
' same column order that SetReq reads. The remaining handlers keep input fields editable, colored
' and prefilled as options change.
Imports System.Globalization

Partial Public Class ManualniRacun
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Req is rebuilt from scratch on every call, so nothing from a previous receipt carries over.
    ''' The numeric text fields must hold values that convert under the current culture.
    ''' CashBackCalc runs before the items are read, so cashBack reflects the payment fields exactly
    ''' as they are at submission.
    ''' </summary>
    Sub SetReq()

        Req = New ReqToFisk

        ' The cashier is combined from name and register code: with name "K1" and code "3" it
        ' becomes "K1 / 3", and with only the code it is "3".
        Req.cashier = ""

        'Blagajnik naziv
        If TxtNazivRadnika.Text <> "" Then Req.cashier += TxtNazivRadnika.Text

        'Sifra kase
        If TxtBrKasa.Text <> "" Then
            ' The " / " separator is added only when a cashier name was entered.
            If Req.cashier.Length > 0 Then
                Req.cashier += " / " & TxtBrKasa.Text
            Else
                Req.cashier += TxtBrKasa.Text
            End If
        End If


        'Ukoliko nije registrovan oznaciti demo verziju
        If AppSettings.IsProgramRegistered = False Then
            ' For an unregistered program the space added here plus the suffix's own leading space
            ' give two spaces, e.g. "K1 / 3  (Demo verzija)". An empty cashier gets " (Demo
            ' verzija)" with one leading space.
            If Req.cashier.Length > 0 Then Req.cashier += " "
            Req.cashier += " (Demo verzija)"
        End If

        'Poreski broj kupca
        If TxtKupacId.Text = "" Then
            ' A single space, not an empty string, is sent when no buyer id is entered.
            Req.buyerId = " "
        Else
            ' Only the part of the selected combo item before the first ": " is kept as a prefix,
            ' so item "10: text" with id "123" gives "10: 123". CBIdSifra must have a selection
            ' whenever TxtKupacId has text.
            Dim arrBuId = Split(CBIdSifra.SelectedItem.ToString(), ": ")
            Req.buyerId = arrBuId(0) & ": " & TxtKupacId.Text
        End If

        'Broj dokumenta kupca
        If TxtKupacDoc.Text <> "" Then
            ' Same prefix rule as buyerId, using CBIdDoc; buyerCostCenterId stays unset when no
            ' document number is entered.
            Dim arrDocId = Split(CBIdDoc.SelectedItem.ToString(), ": ")
            Req.buyerCostCenterId = arrDocId(0) & ": " & TxtKupacDoc.Text
        End If

        ' The checks run in sequence, so if several buttons were checked the last matching one
        ' would win; with none checked, invoiceType keeps its default.
        If RBPromet.Checked = True Then Req.invoiceType = InvoiceType.Normal
        If RBPred.Checked = True Then Req.invoiceType = InvoiceType.ProForma
        If RBKopija.Checked = True Then Req.invoiceType = InvoiceType.Copy
        If RBObuka.Checked = True Then Req.invoiceType = InvoiceType.Training
        If RBAvans.Checked = True Then Req.invoiceType = InvoiceType.Advance
        ' For an unregistered program this overrides whatever was chosen above with the numeric
        ' value 3.
        If AppSettings.IsProgramRegistered = False Then Req.invoiceType = 3


        ' transactionType keeps its default when neither sale nor refund is checked.
        If RBProdaja.Checked = True Then Req.transactionType = TransactionType.Sale
        If RBRefund.Checked = True Then Req.transactionType = TransactionType.Refund

        'Ref broj i datum
        If TxtRefDocBr.Text = "" Then
        Else
            ' Reference number and date are sent together or not at all. The invariant format
            ' keeps "/" as a literal slash, giving year/month/day with slashes whatever the user's
            ' regional settings are.
            Req.referentDocumentNumber = TxtRefDocBr.Text
            Req.referentDocumentDT = DateTimePickerRefDocDt.Value.ToString("yyyy/MM/dd HH:mm:ss", System.Globalization.DateTimeFormatInfo.InvariantInfo)
        End If

        ' The advance uses AwayFromZero rounding, while the payment amounts below use Math.Round's
        ' default to-even rule. So 0.125 becomes 0.13 here but 0.12 as a payment. An unchecked box
        ' always sends 0, whatever TxtAvans holds.
        If CheckAvans.Checked = True Then
            Req.fromAvans = TxtAvans.Text
            Req.fromAvans = Math.Round(Req.fromAvans, 2, MidpointRounding.AwayFromZero)
        Else
            Req.fromAvans = 0
        End If

        ' Datum Avansa
        If RBAvans.Checked Then
            ' The advance date is passed through as typed, and only for advance invoices with
            ' non-empty text.
            If TxtDatAvans.Text <> "" Then
                Req.dateAndTimeOfIssue = TxtDatAvans.Text
            End If
        End If

        Req.print = 1
        Req.reprint = 0

        ' Change is taken from the payment fields at this moment; see CashBackCalc for how it is
        ' derived.
        Req.cashBack = CashBackCalc()


        'Stavke racuna

        For r As Integer = 0 To DataArtikla.Rows.Count - 1
            ' Grid columns are read by position: 0 GTIN, 1 name, 2 unit price, 3 quantity, 4 label
            ' string, 5 total. BtnRacuni_Click fills rows in this same order, and items are
            ' appended in grid row order.
            Dim curR As New ReqToFisk.art

            'GTIN
            If IsDBNull(DataArtikla.Rows(r).Cells(0).Value) = False Then
                ' A DBNull GTIN leaves curR.GTIN unset rather than failing.
                curR.GTIN = DataArtikla.Rows(r).Cells(0).Value
            End If

            'NAZIV
            curR.name = DataArtikla.Rows(r).Cells(1).Value

            'Jedinicna cena
            curR.unitPrice = DataArtikla.Rows(r).Cells(2).Value

            'Kolicina
            curR.quantity = DataArtikla.Rows(r).Cells(3).Value

            'Labels
            Dim arrayOfChars = DataArtikla.Rows(r).Cells(4).Value.ToString.ToCharArray
            ' Each character of the label cell becomes a separate label, so "AB" adds "A" and "B";
            ' an empty cell adds none.
            If arrayOfChars.Count > 0 Then
                For Each item In arrayOfChars
                    curR.labels.Add(item)
                Next
            End If

            'Total amount
            curR.totalAmount = DataArtikla.Rows(r).Cells(5).Value

            Req.item.Add(curR)

        Next

        ' Each checked payment box adds one entry with a fixed paymentType: CheckGotovina 1,
        ' CheckDrugi 0, CheckKartica 2, CheckCek 3, CheckVirman 4, CheckVoucer 5, CheckInstant 6.
        ' Entries are added in block order, not by code. A checked box with empty text still adds
        ' an entry of amount 0.
        If CheckGotovina.Checked = True Then
            Dim curPay As New ReqToFisk.paymentModel
            'Vrsta Placanja
            curPay.paymentType = 1
            'Iznos
            If TxtGotovina.Text <> "" Then
                curPay.amount = TxtGotovina.Text
                ' Two-decimal rounding with the default to-even midpoint rule, applied the same
                ' way in every payment block below.
                curPay.amount = Math.Round(curPay.amount, 2)
            Else : curPay.amount = 0
            End If
            Req.payment.Add(curPay)
        End If

        If CheckDrugi.Checked = True Then
            Dim curPay As New ReqToFisk.paymentModel
            'Vrsta Placanja
            curPay.paymentType = 0
            'Iznos
            If TxtDrugi.Text <> "" Then
                curPay.amount = TxtDrugi.Text
                curPay.amount = Math.Round(curPay.amount, 2)
            Else : curPay.amount = 0
            End If
            Req.payment.Add(curPay)
        End If

        If CheckKartica.Checked = True Then
            Dim curPay As New ReqToFisk.paymentModel
            'Vrsta Placanja
            curPay.paymentType = 2
            'Iznos
            If TxtKartica.Text <> "" Then
                curPay.amount = TxtKartica.Text
                curPay.amount = Math.Round(curPay.amount, 2)
            Else : curPay.amount = 0
            End If
            Req.payment.Add(curPay)
        End If

        If CheckCek.Checked = True Then
            Dim curPay As New ReqToFisk.paymentModel
            'Vrsta Placanja
            curPay.paymentType = 3
            'Iznos
            If TxtCek.Text <> "" Then
                curPay.amount = TxtCek.Text
                curPay.amount = Math.Round(curPay.amount, 2)
            Else : curPay.amount = 0
            End If
            Req.payment.Add(curPay)
        End If

        If CheckVirman.Checked = True Then
            Dim curPay As New ReqToFisk.paymentModel
            'Vrsta Placanja
            curPay.paymentType = 4
            'Iznos
            If TxtVirman.Text <> "" Then
                curPay.amount = TxtVirman.Text
                curPay.amount = Math.Round(curPay.amount, 2)
            Else : curPay.amount = 0
            End If
            Req.payment.Add(curPay)
        End If

        If CheckVoucer.Checked = True Then
            Dim curPay As New ReqToFisk.paymentModel
            'Vrsta Placanja
            curPay.paymentType = 5
            'Iznos
            If TxtVoucer.Text <> "" Then
                curPay.amount = TxtVoucer.Text
                curPay.amount = Math.Round(curPay.amount, 2)
            Else : curPay.amount = 0
            End If
            Req.payment.Add(curPay)
        End If

        ' This is the last payment block; after it Req holds everything FromManualRac receives.
        If CheckInstant.Checked = True Then
            Dim curPay As New ReqToFisk.paymentModel
            'Vrsta Placanja
            curPay.paymentType = 6
            'Iznos
            If TxtInstant.Text <> "" Then
                curPay.amount = TxtInstant.Text
                curPay.amount = Math.Round(curPay.amount, 2)
            Else : curPay.amount = 0
            End If
            Req.payment.Add(curPay)
        End If
    End Sub

    ''' <summary>
    ''' Accepts a reference number of three dash-separated parts: the first two exactly eight
    ''' characters each, the third an integer above zero, e.g. "ABCD1234-ABCD1234-5". Empty text
    ''' returns False without coloring the field.
    ''' </summary>
    Function CheckRefDocBr() As Boolean

        If TxtRefDocBr.Text <> "" Then

            Try

                Dim singleDoc = TxtRefDocBr.Text.Split("-"c)

                ' Or evaluates every operand, so text with fewer than three parts throws on the
                ' index and a non-numeric third part throws in CInt. The Catch turns both into
                ' False with a pink field, the same as a failed check.
                If singleDoc(0).Length <> 8 Or singleDoc(1).Length <> 8 Or singleDoc.Length <> 3 Or CInt(singleDoc(2)) <= 0 Then
                    TxtRefDocBr.BackColor = Color.Pink
                    Return False
                Else
                    Return True
                End If

            Catch ex As Exception
                TxtRefDocBr.BackColor = Color.Pink
                Return False
            End Try

        End If

        Return False

    End Function

    ''' <summary>
    ''' Returns the change owed, i.e. the amount by which entered payments exceed TxtUkupNapl, or 0
    ''' otherwise. Example: total 100 with cash 150 and card 20 gives 100-150-20 = -70, so 70 is
    ''' returned, while payments of 60 return 0. Texts convert under the current culture, so an
    ''' empty or non-numeric TxtUkupNapl throws here.
    ''' </summary>
    Function CashBackCalc() As Double

        Dim CB As Double = 0
        Dim CBBase As Double = TxtUkupNapl.Text


        If CheckGotovina.Checked = True Then 'Gotovina
            ' Only boxes that are both checked and non-empty are subtracted, which matches the
            ' entries SetReq sends with non-zero amounts.
            If TxtGotovina.Text <> "" Then CBBase -= TxtGotovina.Text
        End If

        If CheckKartica.Checked = True Then 'Kartice
            If TxtKartica.Text <> "" Then CBBase -= TxtKartica.Text
        End If

        If CheckVirman.Checked = True Then 'Virman
            If TxtVirman.Text <> "" Then CBBase -= TxtVirman.Text
        End If

        If CheckCek.Checked = True Then 'Cek
            If TxtCek.Text <> "" Then CBBase -= TxtCek.Text
        End If

        If CheckVoucer.Checked = True Then 'Voucer
            If TxtVoucer.Text <> "" Then CBBase -= TxtVoucer.Text
        End If

        If CheckInstant.Checked = True Then 'Instant
            If TxtInstant.Text <> "" Then CBBase -= TxtInstant.Text
        End If

        If CheckDrugi.Checked = True Then 'Ostalo
            If TxtDrugi.Text <> "" Then CBBase -= TxtDrugi.Text
        End If

        ' Underpayment leaves CB at 0; only overpayment produces change.
        If CBBase < 0 Then
            CB = Math.Abs(CBBase)
            CB = Math.Round(CB, 2)
        End If

        Return CB

    End Function


    ''' <summary>
    ''' Submits the receipt. Both early exits skip SaveNameIfPermanentlyStored, but an invalid
    ''' receipt still reaches it after the warning.
    ''' </summary>
    Private Sub BtnNaplati_Click(sender As Object, e As EventArgs) Handles BtnNaplati.Click

        ' An advance deduction combined with visible change is refused before any validation or
        ' sending.
        If CheckAvans.Checked And CashBackValueLabel.Visible Then
            TransMessageBox.Show("Uključili ste opciju od avansa. Ne možete imati povraćaj!", "Napomena", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If


        If IsValidRac() = True Then

            ' The clones are cleared again if sending fails, so a failed receipt leaves no buyer
            ' data in Main.CurrentClient or LastClient.
            Main.CurrentClient = CurrentClient.Clone()
            LastClient = CurrentClient.Clone()

            ' SetReq must run immediately before FromManualRac, because Req is shared and rebuilt
            ' from the current controls.
            SetReq()

            'Slanje zahteva na server
            If Par.FromManualRac(Req) = False Then
                TransMessageBox.Show("Greška u toku slanja računa.", "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Main.CurrentClient.ClearData()
                LastClient.ClearData()
                Exit Sub
            End If


            ' Only after a successful send is the form refreshed and the receipt counter
            ' incremented and displayed.
            RefreshRacun()
            BrRac += 1
            TxtBrRac.Text = BrRac

            SetFocus()

        Else
            TransMessageBox.Show("Račun nije validan. Pregledajte: " & Environment.NewLine & "  - način plaćanja " & Environment.NewLine &
                    "  - iznos kod načina plaćanja " & Environment.NewLine & "  - ili nedostajuće podatke (crvena polja).", "Nevalidan račun", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

        SaveNameIfPermanentlyStored()

    End Sub


    ''' <summary>
    ''' Unchecking also empties TxtAvans and makes it read-only, and both states update date picker
    ''' availability.
    ''' </summary>
    Private Sub CheckAvans_CheckedChanged(sender As Object, e As EventArgs) Handles CheckAvans.CheckedChanged
        If CheckAvans.Checked = True Then
            TxtAvans.ReadOnly = False
            TxtAvans.BackColor = Color.White
            TxtAvans.Focus()
        Else
            TxtAvans.ReadOnly = True
            TxtAvans.Text = ""
            TxtAvans.BackColor = Color.WhiteSmoke
        End If
        DatePickerAvailablity()
    End Sub

    ''' <summary>
    ''' Any edit resets the field color and rechecks the sum.
    ''' </summary>
    Private Sub TxtAvans_TextChanged(sender As Object, e As EventArgs) Handles TxtAvans.TextChanged
        TxtAvans.BackColor = Color.White
        IsValidSum()

    End Sub

    ''' <summary>
    ''' Opens the article list form non-modally, passing this form as Par, the tax label helper, and
    ''' FromMan = True.
    ''' </summary>
    Private Sub BtnArtikli_Click(sender As Object, e As EventArgs) Handles BtnArtikli.Click
        Dim f As New SifarShow
        f.Par = Me
        f.Tarifs = LabelHelper
        f.FromMan = True
        f.Show()
    End Sub

    Private Sub ManualniRacun_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The form starts fully transparent, then is maximized or sized to 75% of the screen
        ' depending on the setting.
        Me.Opacity = 0

        If AppSettings.MaximizedWindows = True Then
            Me.WindowState = FormWindowState.Maximized
        Else
            ScreenSetup.Initialize(Me, 0.75D, 0.75D)
        End If

    End Sub


    ''' <summary>
    ''' Copies name, unit, price and labels from columns 2 to 5 of the current binding row. DBNull
    ''' columns leave their field unchanged, and an empty binding source does nothing.
    ''' </summary>
    Private Sub ShowArt()

        If SifarBindingSource.Count > 0 Then

            If IsDBNull(SifarBindingSource.Current(2)) = False Then
                TxtNaziv.Text = SifarBindingSource.Current(2)
            End If

            If IsDBNull(SifarBindingSource.Current(3)) = False Then
                TxtJmere.Text = SifarBindingSource.Current(3)
            End If

            If IsDBNull(SifarBindingSource.Current(4)) = False Then
                TxtJcena.Text = SifarBindingSource.Current(4)
            End If

            If IsDBNull(SifarBindingSource.Current(5)) = False Then
                TxtLabels.Text = SifarBindingSource.Current(5)
            End If


        End If

    End Sub

    ''' <summary>
    ''' Fills only the article entry fields and adds no grid row. The price uses the current
    ''' culture's "n" format, e.g. 1234.5 becomes "1,234.50" under an English culture.
    ''' </summary>
    Public Sub AddArtFromList(gtin As String, Naziv As String, Jmere As String, Jcena As Double, Labels As String)

        TxtBarkod.Text = gtin
        TxtNaziv.Text = Naziv
        TxtJmere.Text = Jmere
        TxtJcena.Text = Jcena.ToString("n")
        TxtLabels.Text = Labels

    End Sub

    Private Sub BtnBrisiOzn_Click(sender As Object, e As EventArgs) Handles BtnBrisiOzn.Click
        TxtLabels.Clear()
    End Sub

    Private Sub BtnDodajOzn_Click(sender As Object, e As EventArgs) Handles BtnDodajOzn.Click
        AddTaxLabel()
    End Sub

    ''' <summary>
    ''' Double-click empties TxtLabels first, so it replaces the labels with one, whereas
    ''' BtnDodajOzn adds to them.
    ''' </summary>
    Private Sub ListLabels_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles ListLabels.MouseDoubleClick
        TxtLabels.Text = ""
        AddTaxLabel()
    End Sub

    ''' <summary>
    ''' Appends the part of the selected item before its first "-" (e.g. "A-..." adds "A") unless
    ''' TxtLabels already contains it as a substring. With no selection nothing happens.
    ''' </summary>
    Private Sub AddTaxLabel()
        If ListLabels.Items.Count > 0 And ListLabels.SelectedIndex <> -1 Then
            Dim s = ListLabels.SelectedItem.ToString()
            Dim arrL = s.Split("-"c)
            If Not TxtLabels.Text.Contains(arrL(0)) Then TxtLabels.Text &= arrL(0)
        End If
    End Sub

    ''' <summary>
    ''' Choosing an advance invoice prefills the item name "Primljen avans". Leaving that choice
    ''' clears the name only if it still holds exactly that text, so a user-typed name survives.
    ''' </summary>
    Private Sub RBAvans_CheckedChanged(sender As Object, e As EventArgs) Handles RBAvans.CheckedChanged
        If RBAvans.Checked = True Then
            TxtDatAvans.ReadOnly = False
            TxtDatAvans.BackColor = Color.White
            TxtNaziv.Text = "Primljen avans"
            TxtDatAvans.Focus()
        Else
            TxtDatAvans.ReadOnly = True
            TxtDatAvans.BackColor = Color.WhiteSmoke
            If TxtNaziv.Text = "Primljen avans" Then TxtNaziv.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Empties and unchecks all seven payment boxes. It runs before every single-payment shortcut
    ''' and before payments are loaded from an earlier receipt.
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

    ''' <summary>
    ''' Each BtnAdd handler puts the full TxtUkupNapl amount into one payment type after clearing
    ''' the rest. Cash keeps focus on its text so a larger tendered amount can be typed, which
    ''' CashBackCalc turns into change; the others move focus to BtnNaplati.
    ''' </summary>
    Private Sub BtnAddGot_Click(sender As Object, e As EventArgs) Handles BtnAddGot.Click
        ClearUplataBox()
        CheckGotovina.Checked = True
        TxtGotovina.Text = TxtUkupNapl.Text
        TxtGotovina.Focus()
    End Sub

    Private Sub BtnAddVir_Click(sender As Object, e As EventArgs) Handles BtnAddVir.Click
        ClearUplataBox()
        CheckVirman.Checked = True
        TxtVirman.Text = TxtUkupNapl.Text
        BtnNaplati.Focus()
    End Sub

    Private Sub BtnAddVou_Click(sender As Object, e As EventArgs) Handles BtnAddVou.Click
        ClearUplataBox()
        CheckVoucer.Checked = True
        TxtVoucer.Text = TxtUkupNapl.Text
        BtnNaplati.Focus()
    End Sub

    Private Sub BtnAddDrugi_Click(sender As Object, e As EventArgs) Handles BtnAddDrugi.Click
        ClearUplataBox()
        CheckDrugi.Checked = True
        TxtDrugi.Text = TxtUkupNapl.Text
        BtnNaplati.Focus()
    End Sub

    Private Sub BtnAddKart_Click(sender As Object, e As EventArgs) Handles BtnAddKart.Click
        ClearUplataBox()
        CheckKartica.Checked = True
        TxtKartica.Text = TxtUkupNapl.Text
        BtnNaplati.Focus()
    End Sub

    Private Sub BtnAddCek_Click(sender As Object, e As EventArgs) Handles BtnAddCek.Click
        ClearUplataBox()
        CheckCek.Checked = True
        TxtCek.Text = TxtUkupNapl.Text
        BtnNaplati.Focus()
    End Sub

    Private Sub BtnAddInst_Click(sender As Object, e As EventArgs) Handles BtnAddInst.Click
        ClearUplataBox()
        CheckInstant.Checked = True
        TxtInstant.Text = TxtUkupNapl.Text
        BtnNaplati.Focus()
    End Sub

    ''' <summary>
    ''' Editing resets the background to Snow; TxtDatAvans below behaves the same.
    ''' </summary>
    Private Sub TxtJmere_TextChanged(sender As Object, e As EventArgs) Handles TxtJmere.TextChanged
        TxtJmere.BackColor = Color.Snow
    End Sub

    Private Sub TxtDatAvans_TextChanged(sender As Object, e As EventArgs) Handles TxtDatAvans.TextChanged
        TxtDatAvans.BackColor = Color.Snow
    End Sub

    'VRACANJE NA REFUNDACIJU

    Private Sub BtnRacuni_Click(sender As Object, e As EventArgs) Handles BtnRacuni.Click

        ' Opens DataForm modally with transfer allowed; only a DialogResult.Yes result loads
        ' anything.
        Dim frmData As New DataForm
        frmData.AllowTransfer = True

        If frmData.ShowDialog = DialogResult.Yes Then

            ' InvoiceType is read as a two-letter Cyrillic code: the first letter gives the
            ' invoice kind, the last the transaction kind. For example, "АП" gives TipRac "А" and
            ' TransTypeRef "П".
            Dim TransTypeRef As String = Strings.Right(frmData.InvoiceType, 1)
            Dim TipRac As String = Strings.Left(frmData.InvoiceType, 1)
            Dim IsCopy As Boolean = False

            ' With Obuka selected, only an "О"-kind receipt may be loaded; any other kind aborts
            ' before any field changes.
            If RBObuka.Checked = True Then
                If TipRac <> "О" Then
                    TransMessageBox.Show("Kao tip računa označili ste opciju 'Obuka', ali izabrali ste račun koji nije tipa 'Obuka', znači njegova refundacija bi mogao dovesti do problema između postojećih redovnih faktura. " & Environment.NewLine &
                                         "Promenite tip računa ili izaberite fiskalni račun tipa Obuka (ОП)", "Obuka izabrana za refundaciju redovnog računa", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            End If


            If RBKopija.Checked = True Then
                ' Yes treats the load as a copy; No continues as a refund.
                If TransMessageBox.Show("Kao tip računa označili ste opciju 'Kopija'. " & Environment.NewLine & "Da li želite napraviti kopiju izabranog računa, ili je refundirati(stornirati)",
                                "Kopija izabrana", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    IsCopy = True
                End If
            End If


            ' Reference date and number are set before the branches, so every later exit,
            ' including the advance-only one, keeps them.
            DateTimePickerRefDocDt.Value = frmData.InvoiceIssueDate
            TxtRefDocBr.Text = frmData.InvoiceNumber

            '**************************************************************************************************************

            If IsCopy = False Then

                'REFUNDACIJA PROMETA

                If TransTypeRef = "Р" Then

                    ' A receipt whose transaction letter is "Р" needs an explicit Yes; No or
                    ' Cancel aborts, but the reference fields are already filled.
                    If TransMessageBox.Show("Pokušavate da uradite refundaciju postojeće refundacije. " & Environment.NewLine &
                                         "Ukoliko ovo uradite izveštaji sa sajta Poreske Uprave biće neispravni. " & Environment.NewLine &
                                         "Ovu operaciju izvršavate na svoju odgovornost. " & Environment.NewLine & Environment.NewLine &
                                         "Zaista želite nastaviti?", "Upozorenje", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Error) <> Windows.Forms.DialogResult.Yes Then

                        Exit Sub

                    End If

                End If

                ' The invoice-kind letter selects the matching radio button, and "Р" as first
                ' letter selects RBPred. An unmatched letter keeps the current selection.
                If TipRac = "П" Then
                    RBPromet.Checked = True
                ElseIf TipRac = "А" Then
                    RBAvans.Checked = True
                ElseIf TipRac = "О" Then
                    RBObuka.Checked = True
                ElseIf TipRac = "К" Then
                    RBKopija.Checked = True
                ElseIf TipRac = "Р" Then
                    RBPred.Checked = True
                End If


                ' With the advance box checked and sale chosen, an "АП" receipt only supplies its
                ' sum to TxtAvans and the method exits, leaving grid and payments untouched. The
                ' sum is written invariantly with two decimals, then "." becomes ",", so 1500
                ' gives "1500,00".
                If CheckAvans.Checked = True And RBProdaja.Checked = True And frmData.InvoiceType = "АП" Then
                    TxtAvans.Text = frmData.InvoiceSum.ToString("F", CultureInfo.InvariantCulture).Replace(".", ",")
                    TransMessageBox.Show("PFR broj, PFR vreme i iznos avansnog računa su preuzeti.", "Preuzimanje podataka", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                Else

                    ' Otherwise the form switches to a refund of the loaded receipt and the
                    ' advance deduction is turned off.
                    CheckAvans.Checked = False
                    RBProdaja.Checked = False
                    RBRefund.Checked = True

                End If

            Else
                ' For a copy, the transaction type follows the original's letter, and the invoice
                ' type stays as chosen.
                If TransTypeRef = "П" Then
                    RBRefund.Checked = False
                    RBProdaja.Checked = True
                ElseIf TransTypeRef = "Р" Then
                    RBProdaja.Checked = False
                    RBRefund.Checked = True
                End If
            End If

            ' Same two-decimal comma form as the advance amount above.
            TxtUkupNapl.Text = frmData.InvoiceSum.ToString("F", CultureInfo.InvariantCulture).Replace(".", ",")

            Dim ArrItems As List(Of Item) = frmData.SentInvoice.items

            Dim CashBack As Double = 0
            Dim Gotovina As Double = 0
            ClearUplataBox()

            'Uplate i raspodela gotovine
            For Each pay As PaymentModel In frmData.SentInvoice.payment

                ' CashBack sums every payment to detect overpayment in the original. Cash is held
                ' back for adjustment, and with several cash entries the last wins. Non-cash
                ' amounts are written with the current culture's ToString.
                CashBack += pay.amount

                If pay.paymentType = 1 Then
                    Gotovina = pay.amount
                    CheckGotovina.Checked = True
                ElseIf pay.paymentType = 2 Then
                    TxtKartica.Text = pay.amount.ToString
                    CheckKartica.Checked = True
                ElseIf pay.paymentType = 3 Then
                    TxtCek.Text = pay.amount.ToString
                    CheckCek.Checked = True
                ElseIf pay.paymentType = 4 Then
                    TxtVirman.Text = pay.amount.ToString
                    CheckVirman.Checked = True
                ElseIf pay.paymentType = 5 Then
                    TxtVoucer.Text = pay.amount.ToString
                    CheckVoucer.Checked = True
                ElseIf pay.paymentType = 6 Then
                    TxtInstant.Text = pay.amount.ToString
                    CheckInstant.Checked = True
                ElseIf pay.paymentType = 0 Then
                    TxtDrugi.Text = pay.amount.ToString
                    CheckDrugi.Checked = True
                End If

            Next

            ' Overpayment is taken off the cash amount. For an invoice of 100 with cash 120 and
            ' card 10, payments sum to 130, so cash becomes 120-30 = 90 and the loaded payments
            ' total exactly 100, yielding no change in CashBackCalc.
            If frmData.InvoiceSum < CashBack Then
                Gotovina -= (CashBack - frmData.InvoiceSum)
            End If

            ' Cash text is written only if the original receipt had a cash payment.
            If CheckGotovina.Checked = True Then TxtGotovina.Text = Gotovina.ToString

            DataArtikla.Rows.Clear()

            For i As Integer = 0 To ArrItems.Count - 1
                Dim NizLabela As String = ""
                For Each lab As String In ArrItems(i).labels
                    NizLabela &= lab
                Next

                ' A Nothing GTIN becomes "" so the grid cell holds text.
                If ArrItems(i).GTIN = Nothing Then ArrItems(i).GTIN = ""

                ' Rows follow the column order SetReq reads. The labels are joined into one
                ' string, e.g. "A" and "B" become "AB", which SetReq splits back into characters.
                DataArtikla.Rows.Add(ArrItems(i).GTIN, ArrItems(i).name, ArrItems(i).unitPrice, ArrItems(i).quantity, NizLabela, ArrItems(i).totalAmount)

            Next

            DataArtikla.ClearSelection()

            '***************************************************************************************************************************
            If IsCopy = False Then
                TransMessageBox.Show("Račun pripremljen za refundaciju (storniranje)." & Environment.NewLine & Environment.NewLine &
                    "Molimo pregledajte pažljivo sve podatke pre refundacije. Ako je sve u redu, pritisnite dugme 'Fiskalizuj'.", "Storno", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                TransMessageBox.Show("Kopija računa pripremljena." & Environment.NewLine & Environment.NewLine &
                    "Molimo pregledajte pažljivo sve podatke pre kreiranja kopije. Ako je sve u redu, za kreiranja kopije pritisnite dugme 'Fiskalizuj'.", "Kopija računa", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        End If

    End Sub


    Private Sub TxtNazivRadnika_TextChanged(sender As Object, e As EventArgs) Handles TxtNazivRadnika.TextChanged

        ' The field stays pink while TextConversion.ContainsCyrillicOrSerbian reports such
        ' letters.
        If TextConversion.ContainsCyrillicOrSerbian(TxtNazivRadnika.Text) = False Then
            TxtNazivRadnika.BackColor = Color.White
        Else
            TxtNazivRadnika.BackColor = Color.Pink
        End If

    End Sub

    Private Sub TxtNazivRadnika_Leave(sender As Object, e As EventArgs) Handles TxtNazivRadnika.Leave


        ' The warning appears on leaving only if the letters are still present; it neither blocks
        ' leaving nor changes the text.
        If TextConversion.ContainsCyrillicOrSerbian(TxtNazivRadnika.Text) = True Then

            MessageBox.Show(TextConversion.Translate("Molimo unesite ime blagajnika alfanumeričkim znakovima ili latiničnim slovima engleskog alfabeta, bez srpskih simbola kao što su 'č', 'ć', 'š', 'đ' i 'ž', jer generator", Nothing) & " QR " &
                           TextConversion.Translate("koda samo tako može da ga obradi.", Nothing), TextConversion.Translate("Latinična slova za ime blagajnika", Nothing), MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End If

    End Sub

    ''' <summary>
    ''' Switching to sale also rechecks the sum against the payments.
    ''' </summary>
    Private Sub RBProdaja_CheckedChanged(sender As Object, e As EventArgs) Handles RBProdaja.CheckedChanged
        DatePickerAvailablity()
        If RBProdaja.Checked Then IsValidSum()
    End Sub

    Private Sub RBRefund_CheckedChanged(sender As Object, e As EventArgs) Handles RBRefund.CheckedChanged
        DatePickerAvailablity()
        HideCashBack() 'ako je cashback prikazan sakrij kada se promeni iz prodaje u refund
    End Sub

    ''' <summary>
    ''' The invoice-type buttons only update date picker availability.
    ''' </summary>
    Private Sub RBPromet_CheckedChanged(sender As Object, e As EventArgs) Handles RBPromet.CheckedChanged
        DatePickerAvailablity()
    End Sub

    Private Sub RBPred_CheckedChanged(sender As Object, e As EventArgs) Handles RBPred.CheckedChanged
        DatePickerAvailablity()
    End Sub

    Private Sub RBKopija_CheckedChanged(sender As Object, e As EventArgs) Handles RBKopija.CheckedChanged
        DatePickerAvailablity()
    End Sub


End Class
