' Prints one receipt page from a request model (Racun), a response model (ORacun), a QR bitmap and
' optional advance and change amounts. The constructor only stores these inputs, and OnPrintPage
' does all the drawing when the print system asks for the page. Layout runs top to bottom on one
' running Y coordinate, InitTop, which grows by RowHeight for each row. The column X positions
' come from the paper width. The first two characters of invoiceCounterExtension pick the
' headings, whether amounts get a leading minus and whether the receipt is marked non-fiscal.
' Sections follow a fixed order: header, seller data, optional buyer and reference rows, items,
' payments, taxes, fiscal data, QR code and footer.
Imports System.Drawing.Printing

''' <summary>
''' Derives from PrintDocument, so printing goes through the standard PrintPage flow, with the page
''' drawing done in OnPrintPage.
''' </summary>
Public Class RacunPrintDoc
    Inherits PrintDocument

    Dim Racun As RacunModel
    Dim ORacun As OdgovorModel
    Dim QRCode As Bitmap
    ''' <summary>
    ''' Advance amount already paid; its row is printed only when the value is greater than zero.
    ''' </summary>
    Dim FromAvans As Double
    ''' <summary>
    ''' Change handed back; it is printed under its own separator only when greater than zero.
    ''' </summary>
    Dim CashBack As Double

    ''' <summary>
    ''' Stores the references unchanged. The optional amounts default to 0, which suppresses their
    ''' rows in OnPrintPage.
    ''' </summary>
    Public Sub New(Req As RacunModel, ORac As OdgovorModel, QR As Bitmap, Optional FromAv As Double = 0, Optional CashB As Double = 0)
        Racun = Req
        ORacun = ORac
        QRCode = QR
        FromAvans = FromAv
        CashBack = CashB
    End Sub

    ''' <summary>
    ''' Draws the whole receipt in a single pass. HasMorePages is never set, so the job always ends
    ''' after this one page.
    ''' </summary>
    Protected Overrides Sub OnPrintPage(e As PrintPageEventArgs)


        ' The base call raises the PrintPage event, so any attached handlers draw on the same
        ' Graphics before the receipt content.
        MyBase.OnPrintPage(e)
        Dim FB As New Font("Arial", 8, FontStyle.Regular)
        Dim FBold As New Font("Arial", 10, FontStyle.Regular)
        Dim STana As Integer = 0
        ' Start is the centre of the centred columns, Finish is the right edge for right-aligned
        ' text, Sredina lies midway between them and STana is the left margin. On 280-wide paper:
        ' Start = 125, Finish = 245, Sredina = 185, STana = 0.
        Dim Start As Integer = DefaultPageSettings.PaperSize.Width / 2 - 15
        Dim Finish As Integer = DefaultPageSettings.PaperSize.Width - 35
        Dim Sredina As Integer = Start + (Finish - Start) / 2
        ' Every row advances by the height of the larger font, so mixed-font rows do not overlap.
        Dim RowHeight As Integer = FBold.Height
        Dim InitTop As Integer = 10

        ' Narrow paper uses smaller fonts and wider columns. Width 200 gives Start = 95 and Finish
        ' = 200, while Sredina = 142.5, which VB rounds to even and stores as 142.
        If (DefaultPageSettings.PaperSize.Width < 240) Then
            FB = New Font("Arial", 7, FontStyle.Regular)
            FBold = New Font("Arial", 8, FontStyle.Regular)
            Start = DefaultPageSettings.PaperSize.Width / 2 - 5
            Finish = DefaultPageSettings.PaperSize.Width
            Sredina = Start + (Finish - Start) / 2 - 5
            RowHeight = FBold.Height
        End If

        ' Wide paper moves the left margin in by 250. Width 500 gives Start = 250, Finish = 250
        ' and Sredina = 240.
        If (DefaultPageSettings.PaperSize.Width > 400) Then
            STana = 250
            Start = DefaultPageSettings.PaperSize.Width / 2
            Finish = DefaultPageSettings.PaperSize.Width - 250
            Sredina = Start + (Finish - Start) / 2 - 10
            RowHeight = FBold.Height
        End If

        Dim DefIntroText As String = "======= ФИСКАЛНИ РАЧУН ======="
        Dim DefTypeOfBill As String = "ПРОМЕТ"
        Dim DefKindOfBill As String = "ПРОДАЈА"
        Dim DefBottomText As String = "==== КРАЈ ФИСКАЛНОГ РАЧУНА ===="
        Dim IsFiskalRacun As Boolean = True

        Dim BillTypeArray As Char()
        Dim BillSign As Boolean = False

        ' The code indexes the first two characters, so invoiceCounterExtension must have at least
        ' two; a shorter value makes the indexing throw before anything is drawn.
        BillTypeArray = ORacun.invoiceCounterExtension.ToCharArray()

        ' The first character chooses the receipt type and whether it counts as fiscal. Any other
        ' character keeps the defaults set above.
        If BillTypeArray(0) = "П" Then
            DefIntroText = "======= ФИСКАЛНИ РАЧУН ======="
            DefTypeOfBill = "ПРОМЕТ"
            IsFiskalRacun = True
        End If
        If BillTypeArray(0) = "А" Then
            DefIntroText = "======= ФИСКАЛНИ РАЧУН ======="
            DefTypeOfBill = "АВАНС"
            IsFiskalRacun = True
        End If
        If BillTypeArray(0) = "О" Then
            DefIntroText = "=== ОВО НИЈЕ ФИСКАЛНИ РАЧУН ==="
            DefTypeOfBill = "ОБУКА"
            IsFiskalRacun = False
        End If
        If BillTypeArray(0) = "К" Then
            DefIntroText = "=== ОВО НИЈЕ ФИСКАЛНИ РАЧУН ==="
            DefTypeOfBill = "КОПИЈА"
            IsFiskalRacun = False
        End If
        If BillTypeArray(0) = "Р" Then
            DefIntroText = "=== ОВО НИЈЕ ФИСКАЛНИ РАЧУН ==="
            DefTypeOfBill = "ПРЕДРАЧУН"
            IsFiskalRacun = False
        End If
        ' The second character chooses sale or refund. A refund sets BillSign, which prefixes a
        ' minus to every printed item, payment and tax amount.
        If BillTypeArray(1) = "П" Then
            DefKindOfBill = "ПРОДАЈА"
        End If
        If BillTypeArray(1) = "Р" Then
            DefKindOfBill = "РЕФУНДАЦИЈА"
            BillSign = True
        End If


        ' Drawn with SF (Far), the X coordinate is the text's right edge; drawn with CenterForm, X
        ' is its centre.
        Dim SF As New StringFormat()
        Dim CenterForm As New StringFormat()


        SF.Alignment = StringAlignment.Far
        CenterForm.Alignment = StringAlignment.Center

        'INTRO
        e.Graphics.DrawString(DefIntroText, FBold, Brushes.Black, Start, InitTop, CenterForm)
        ' Two advances leave a blank row under the opening heading.
        InitTop += RowHeight
        InitTop += RowHeight
        e.Graphics.DrawString(ORacun.tin, FB, Brushes.Black, Start, InitTop, CenterForm)
        InitTop += RowHeight

        ' A business name is split into 39-character lines. A 50-character name prints as 39 then
        ' 11 characters. Lengths of exactly 40, or of 160 and above, fall to the Else branch and
        ' print on one line.
        If ORacun.businessName.Length > 40 And ORacun.businessName.Length < 80 Then

            Dim SubBName1 As String = ORacun.businessName.Substring(0, 39)
            Dim SubBName2 As String = ORacun.businessName.Substring(39)
            e.Graphics.DrawString((SubBName1), FB, Brushes.Black, Start, InitTop, CenterForm)
            InitTop += RowHeight
            e.Graphics.DrawString((SubBName2), FB, Brushes.Black, Start, InitTop, CenterForm)
            InitTop += RowHeight

        ElseIf ORacun.businessName.Length > 79 And ORacun.businessName.Length < 120 Then

            Dim SubBName1 As String = ORacun.businessName.Substring(0, 39)
            Dim SubBName2 As String = ORacun.businessName.Substring(39, 39)
            Dim SubBName3 As String = ORacun.businessName.Substring(78)
            e.Graphics.DrawString((SubBName1), FB, Brushes.Black, Start, InitTop, CenterForm)
            InitTop += RowHeight
            e.Graphics.DrawString((SubBName2), FB, Brushes.Black, Start, InitTop, CenterForm)
            InitTop += RowHeight
            e.Graphics.DrawString((SubBName3), FB, Brushes.Black, Start, InitTop, CenterForm)
            InitTop += RowHeight

        ElseIf ORacun.businessName.Length > 119 And ORacun.businessName.Length < 160 Then

            Dim SubBName1 As String = ORacun.businessName.Substring(0, 39)
            Dim SubBName2 As String = ORacun.businessName.Substring(39, 39)
            Dim SubBName3 As String = ORacun.businessName.Substring(78, 39)
            Dim SubBName4 As String = ORacun.businessName.Substring(117)
            e.Graphics.DrawString((SubBName1), FB, Brushes.Black, Start, InitTop, CenterForm)
            InitTop += RowHeight
            e.Graphics.DrawString((SubBName2), FB, Brushes.Black, Start, InitTop, CenterForm)
            InitTop += RowHeight
            e.Graphics.DrawString((SubBName3), FB, Brushes.Black, Start, InitTop, CenterForm)
            InitTop += RowHeight
            e.Graphics.DrawString((SubBName4), FB, Brushes.Black, Start, InitTop, CenterForm)
            InitTop += RowHeight

        Else
            e.Graphics.DrawString((ORacun.businessName), FB, Brushes.Black, Start, InitTop, CenterForm)
            InitTop += RowHeight
        End If


        ' Applies the same 39-character splitting rule as the business name, including the
        ' single-line cases at length 40 and at 160 or more.
        If ORacun.locationName.Length > 40 And ORacun.locationName.Length < 80 Then

            Dim SubBName1 As String = ORacun.locationName.Substring(0, 39)
            Dim SubBName2 As String = ORacun.locationName.Substring(39)
            e.Graphics.DrawString((SubBName1), FB, Brushes.Black, Start, InitTop, CenterForm)
            InitTop += RowHeight
            e.Graphics.DrawString((SubBName2), FB, Brushes.Black, Start, InitTop, CenterForm)
            InitTop += RowHeight

        ElseIf ORacun.locationName.Length > 79 And ORacun.locationName.Length < 120 Then

            Dim SubBName1 As String = ORacun.locationName.Substring(0, 39)
            Dim SubBName2 As String = ORacun.locationName.Substring(39, 39)
            Dim SubBName3 As String = ORacun.locationName.Substring(78)
            e.Graphics.DrawString((SubBName1), FB, Brushes.Black, Start, InitTop, CenterForm)
            InitTop += RowHeight
            e.Graphics.DrawString((SubBName2), FB, Brushes.Black, Start, InitTop, CenterForm)
            InitTop += RowHeight
            e.Graphics.DrawString((SubBName3), FB, Brushes.Black, Start, InitTop, CenterForm)
            InitTop += RowHeight

        ElseIf ORacun.locationName.Length > 119 And ORacun.locationName.Length < 160 Then

            Dim SubBName1 As String = ORacun.locationName.Substring(0, 39)
            Dim SubBName2 As String = ORacun.locationName.Substring(39, 39)
            Dim SubBName3 As String = ORacun.locationName.Substring(78, 39)
            Dim SubBName4 As String = ORacun.locationName.Substring(117)
            e.Graphics.DrawString((SubBName1), FB, Brushes.Black, Start, InitTop, CenterForm)
            InitTop += RowHeight
            e.Graphics.DrawString((SubBName2), FB, Brushes.Black, Start, InitTop, CenterForm)
            InitTop += RowHeight
            e.Graphics.DrawString((SubBName3), FB, Brushes.Black, Start, InitTop, CenterForm)
            InitTop += RowHeight
            e.Graphics.DrawString((SubBName4), FB, Brushes.Black, Start, InitTop, CenterForm)
            InitTop += RowHeight

        Else
            e.Graphics.DrawString((ORacun.locationName), FB, Brushes.Black, Start, InitTop, CenterForm)
            InitTop += RowHeight
        End If

        e.Graphics.DrawString(ORacun.address, FB, Brushes.Black, Start, InitTop, CenterForm)
        InitTop += RowHeight
        ' The district row does not advance InitTop afterwards. Each optional row below advances
        ' first and then draws, so skipped rows leave no gap.
        e.Graphics.DrawString(ORacun.district, FB, Brushes.Black, Start, InitTop, CenterForm)
        If Not String.IsNullOrEmpty(Racun.cashier) Then
            InitTop += RowHeight
            e.Graphics.DrawString("Касир:", FB, Brushes.Black, STana, InitTop)
            ' The label sits at the left margin and the value is right-aligned at Finish on the
            ' same row.
            e.Graphics.DrawString(Racun.cashier, FB, Brushes.Black, Finish, InitTop, SF)
        End If

        If Not String.IsNullOrEmpty(Racun.buyerId) Then
            ' A buyer ID made of a single space is treated as absent.
            If Racun.buyerId <> " " Then
                InitTop += RowHeight
                e.Graphics.DrawString("ИД купца:", FB, Brushes.Black, STana, InitTop)
                e.Graphics.DrawString(Racun.buyerId, FB, Brushes.Black, Finish, InitTop, SF)
            End If
        End If

        ' The buyer's optional field is shown only for Normal or Copy invoices.
        If Racun.invoiceType = InvoiceType.Normal Or Racun.invoiceType = InvoiceType.Copy Then
            If Not String.IsNullOrEmpty(Racun.buyerCostCenterId) Then
                InitTop += RowHeight
                e.Graphics.DrawString("Опционо поље купца:", FB, Brushes.Black, STana, InitTop)
                e.Graphics.DrawString(Racun.buyerCostCenterId, FB, Brushes.Black, Finish, InitTop, SF)
            End If
        End If


        If Not String.IsNullOrEmpty(Racun.invoiceNumber) Then

            InitTop += RowHeight
            e.Graphics.DrawString("ЕСИР број:", FB, Brushes.Black, STana, InitTop)
            e.Graphics.DrawString(Racun.invoiceNumber, FB, Brushes.Black, Finish, InitTop, SF)

        End If

        ' The ESIR time row appears only for an advance sale that carries an issue date.
        If Racun.invoiceType = InvoiceType.Advance And Racun.transactionType = TransactionType.Sale Then
            If Not String.IsNullOrEmpty(Racun.dateAndTimeOfIssue) Then
                InitTop += RowHeight
                ' The string converts implicitly to Date using the current culture. In the output
                ' format, "/" is replaced by the culture's date separator.
                Dim EsirDate As Date = Racun.dateAndTimeOfIssue
                Dim EsirDateString As String = EsirDate.ToString("dd/MM/yyyy HH:mm:ss")

                e.Graphics.DrawString("ЕСИР време:", FB, Brushes.Black, STana, InitTop)
                e.Graphics.DrawString(EsirDateString, FB, Brushes.Black, Finish, InitTop, SF)
            End If
        End If

        ' The reference number and the reference date-time print on two consecutive rows; the date
        ' is read only when a number exists.
        If Not String.IsNullOrEmpty(Racun.referentDocumentNumber) Then
            If Not Racun.referentDocumentNumber = "" Then
                InitTop += RowHeight
                e.Graphics.DrawString("Реф. број :", FB, Brushes.Black, STana, InitTop)
                e.Graphics.DrawString(Racun.referentDocumentNumber, FB, Brushes.Black, Finish, InitTop, SF)
                InitTop += RowHeight

                Dim ReferentDocumentDT As Date = Racun.referentDocumentDT
                Dim ReferentDocumentDTString As String = ReferentDocumentDT.ToString("dd/MM/yyyy HH:mm:ss")

                e.Graphics.DrawString("Реф. ДТ:", FB, Brushes.Black, STana, InitTop)
                e.Graphics.DrawString(ReferentDocumentDTString, FB, Brushes.Black, Finish, InitTop, SF)

            End If
        End If

        ' Leaves a blank row before the type and kind heading, which combines the two chosen
        ' words.
        InitTop += RowHeight
        InitTop += RowHeight

        e.Graphics.DrawString(("------------ " & DefTypeOfBill & " " & DefKindOfBill & " ------------"), FBold, Brushes.Black, Start, InitTop, CenterForm)
        InitTop += RowHeight
        e.Graphics.DrawString("АРТИКЛИ", FB, Brushes.Black, STana, InitTop)
        InitTop += RowHeight
        e.Graphics.DrawString("======================================", FB, Brushes.Black, Start, InitTop, CenterForm)
        InitTop += RowHeight
        e.Graphics.DrawString("НАЗИВ", FB, Brushes.Black, STana, InitTop)
        e.Graphics.DrawString("ЦЕНА", FB, Brushes.Black, Start, InitTop, CenterForm)
        e.Graphics.DrawString("КОЛ", FB, Brushes.Black, Sredina, InitTop, CenterForm)
        e.Graphics.DrawString("УКУПНО", FB, Brushes.Black, Finish, InitTop, SF)

        ' Total sums the unsigned item totals. For refunds the minus is added only to the printed
        ' text.
        Dim Total As Double = 0
        For i As Integer = 0 To Racun.items.Count - 1
            InitTop += RowHeight

            ' Builds the label as name followed by the item's labels in parentheses. Name "Milk"
            ' with labels A and B gives "Milk ( A B )".
            Dim ItemLabel As String = Racun.items(i).name & " ("
            For Each Lab In Racun.items(i).labels
                ItemLabel += " " & Lab
            Next
            ItemLabel += " )"

            ' Labels longer than 42 characters print as 20, 20 and the remainder; a 50-character
            ' label gives 20, 20 and 10. Labels of 22 to 42 characters print as 20 and the rest.
            ' Shorter ones stay on one line.
            If ItemLabel.Length > 42 Then

                Dim SubString As String = ItemLabel.Substring(0, 20)
                ItemLabel = ItemLabel.Remove(0, 20)
                Dim SubString2 As String = ItemLabel.Substring(0, 20)
                ItemLabel = ItemLabel.Remove(0, 20)

                e.Graphics.DrawString(SubString, FB, Brushes.Black, STana, InitTop)
                InitTop += RowHeight
                e.Graphics.DrawString(SubString2, FB, Brushes.Black, STana, InitTop)
                InitTop += RowHeight
                e.Graphics.DrawString(ItemLabel, FB, Brushes.Black, STana, InitTop)

            ElseIf ItemLabel.Length > 21 Then
                Dim SubString1 As String = ItemLabel.Substring(0, 20)
                ItemLabel = ItemLabel.Remove(0, 20)
                e.Graphics.DrawString((SubString1), FB, Brushes.Black, STana, InitTop)
                InitTop += RowHeight
                e.Graphics.DrawString(ItemLabel, FB, Brushes.Black, STana, InitTop)
            Else
                e.Graphics.DrawString(ItemLabel, FB, Brushes.Black, STana, InitTop)
            End If
            ' Price, quantity and total go on the row of the label's last line, because InitTop
            ' has already advanced past the wrapped lines. The "n" format uses group separators
            ' and two decimals by default.
            e.Graphics.DrawString(Racun.items(i).unitPrice.ToString("n"), FB, Brushes.Black, Start, InitTop, CenterForm)
            e.Graphics.DrawString(Racun.items(i).quantity.ToString("n"), FB, Brushes.Black, Sredina, InitTop, CenterForm)
            If BillSign Then
                e.Graphics.DrawString(("-" & Racun.items(i).totalAmount.ToString("n")), FB, Brushes.Black, Finish, InitTop, SF)
            Else
                e.Graphics.DrawString(Racun.items(i).totalAmount.ToString("n"), FB, Brushes.Black, Finish, InitTop, SF)
            End If
            Total += Racun.items(i).totalAmount
        Next

        InitTop += RowHeight
        e.Graphics.DrawString("----------------------------------------", FB, Brushes.Black, STana, InitTop)
        InitTop += RowHeight
        ' The total is centred on Start rather than right-aligned at Finish.
        If BillSign Then
            e.Graphics.DrawString("Укупна рефундација:", FB, Brushes.Black, STana, InitTop)
            e.Graphics.DrawString(("-" & Total.ToString("n")), FB, Brushes.Black, Start, InitTop, CenterForm)
        Else
            e.Graphics.DrawString("Укупан износ:", FB, Brushes.Black, STana, InitTop)
            e.Graphics.DrawString((Total.ToString("n")), FB, Brushes.Black, Start, InitTop, CenterForm)
        End If

        If FromAvans > 0 Then

            InitTop += RowHeight
            e.Graphics.DrawString("Уплаћен аванс:", FB, Brushes.Black, STana, InitTop)
            e.Graphics.DrawString(FromAvans.ToString("n"), FB, Brushes.Black, Start, InitTop, CenterForm)

        End If

        ' Maps each paymentType code to a label. Any code outside 0 to 6 keeps the starting label,
        ' the same one used for code 1.
        For i As Integer = 0 To Racun.payment.Count - 1
            InitTop += RowHeight
            Dim ItemLabel As String = "Готовина"
            If Racun.payment(i).paymentType = 1 Then ItemLabel = "Готовина"
            If Racun.payment(i).paymentType = 2 Then ItemLabel = "Картица"
            If Racun.payment(i).paymentType = 3 Then ItemLabel = "Чек"
            If Racun.payment(i).paymentType = 4 Then ItemLabel = "Пренос на рачун"
            If Racun.payment(i).paymentType = 5 Then ItemLabel = "Ваучер"
            If Racun.payment(i).paymentType = 6 Then ItemLabel = "Инстант плаћ."
            If Racun.payment(i).paymentType = 0 Then ItemLabel = "Други безгот."
            e.Graphics.DrawString(ItemLabel, FB, Brushes.Black, STana, InitTop)
            If BillSign Then
                e.Graphics.DrawString(("-" & Racun.payment(i).amount.ToString("n")), FB, Brushes.Black, Start, InitTop, CenterForm)
            Else
                e.Graphics.DrawString(Racun.payment(i).amount.ToString("n"), FB, Brushes.Black, Start, InitTop, CenterForm)
            End If

        Next
        ' Advances past the last payment row so the optional change block starts on a fresh row.
        InitTop += RowHeight

        If CashBack > 0 Then
            e.Graphics.DrawString("----------------------------------------", FB, Brushes.Black, STana, InitTop)
            InitTop += RowHeight
            e.Graphics.DrawString("Повраћај:", FB, Brushes.Black, STana, InitTop)
            e.Graphics.DrawString((CashBack.ToString("n")), FB, Brushes.Black, Start, InitTop, CenterForm)
            InitTop += RowHeight
        End If

        '-------------------------Promet-----------------------------------------

        e.Graphics.DrawString("======================================", FB, Brushes.Black, Start, InitTop, CenterForm)
        ' Non-fiscal types (training, copy, pro forma) add a spaced banner between two separator
        ' lines.
        If IsFiskalRacun = False Then
            InitTop += RowHeight
            InitTop += RowHeight
            e.Graphics.DrawString("ОВО НИЈЕ ФИСКАЛНИ РАЧУН", FBold, Brushes.Black, Start, InitTop, CenterForm)
            InitTop += RowHeight
            InitTop += RowHeight
            e.Graphics.DrawString("======================================", FB, Brushes.Black, Start, InitTop, CenterForm)
        End If
        InitTop += RowHeight

        '-------------------------PORESKE-----------------------------------------
        e.Graphics.DrawString("Ознака", FB, Brushes.Black, STana, InitTop)
        e.Graphics.DrawString("Име", FB, Brushes.Black, Start, InitTop, CenterForm)
        e.Graphics.DrawString("Стопа", FB, Brushes.Black, Sredina, InitTop, CenterForm)
        e.Graphics.DrawString("Порез", FB, Brushes.Black, Finish, InitTop, SF)

        ' Total2 sums the tax amounts from the response, not from the items. It is signed the same
        ' way as the item total.
        Dim Total2 As Double = 0
        For i As Integer = 0 To ORacun.taxItems.Count - 1
            InitTop += RowHeight
            e.Graphics.DrawString((ORacun.taxItems(i).label), FB, Brushes.Black, STana, InitTop)
            e.Graphics.DrawString((ORacun.taxItems(i).categoryName), FB, Brushes.Black, Start, InitTop, CenterForm)
            e.Graphics.DrawString(ORacun.taxItems(i).rate.ToString("n") & "%", FB, Brushes.Black, Sredina, InitTop, CenterForm)
            If BillSign Then
                e.Graphics.DrawString(("-" & ORacun.taxItems(i).amount.ToString("n")), FB, Brushes.Black, Finish, InitTop, SF)
            Else
                e.Graphics.DrawString(ORacun.taxItems(i).amount.ToString("n"), FB, Brushes.Black, Finish, InitTop, SF)
            End If

            Total2 += ORacun.taxItems(i).amount
        Next

        InitTop += RowHeight
        e.Graphics.DrawString(("----------------------------------------"), FB, Brushes.Black, STana, InitTop)
        InitTop += RowHeight
        e.Graphics.DrawString("Укупан порез:", FB, Brushes.Black, STana, InitTop)
        If BillSign Then
            e.Graphics.DrawString(("-" & Total2.ToString("n")), FB, Brushes.Black, Start, InitTop, CenterForm)
        Else
            e.Graphics.DrawString((Total2.ToString("n")), FB, Brushes.Black, Start, InitTop, CenterForm)
        End If


        InitTop += RowHeight
        e.Graphics.DrawString("======================================", FB, Brushes.Black, Start, InitTop, CenterForm)

        InitTop += RowHeight
        e.Graphics.DrawString("ПФР време:", FB, Brushes.Black, STana, InitTop)

        ' The response's date-time converts implicitly to Date and is printed in the same
        ' day-first format as the other dates.
        Dim FullFiskDT As Date = ORacun.sdcDateTime
        Dim FullFiskDTString As String = FullFiskDT.ToString("dd/MM/yyyy HH:mm:ss")

        e.Graphics.DrawString(FullFiskDTString, FB, Brushes.Black, Finish, InitTop, SF)

        InitTop += RowHeight
        e.Graphics.DrawString(("ПФР бр. рачуна:"), FB, Brushes.Black, STana, InitTop)
        e.Graphics.DrawString((ORacun.invoiceNumber), FB, Brushes.Black, Finish, InitTop, SF)

        InitTop += RowHeight
        e.Graphics.DrawString(("Бројач рачуна:"), FB, Brushes.Black, STana, InitTop)
        e.Graphics.DrawString((ORacun.invoiceCounter), FB, Brushes.Black, Finish, InitTop, SF)

        InitTop += RowHeight
        e.Graphics.DrawString(("======================================"), FB, Brushes.Black, Start, InitTop, CenterForm)

        '------------------------QRCode-----
        InitTop += RowHeight

        ' The QR image's left X depends on the paper width. On 280-wide paper with a 100-pixel QR:
        ' (245 - 100) / 2 = 72.5, which rounds to even and gives 72. Narrow paper pins it at -8,
        ' and wide paper shifts it 110 further right.
        Dim QrPlacement As Integer
        If DefaultPageSettings.PaperSize.Width < 240 Then
            QrPlacement = -8
        ElseIf DefaultPageSettings.PaperSize.Width > 400 Then
            QrPlacement = (Finish - QRCode.Width) / 2 + 110
        Else
            QrPlacement = (Finish - QRCode.Width) / 2
        End If

        e.Graphics.DrawImage(QRCode, QrPlacement, InitTop)
        ' Moves below the image plus one row, so later text starts under the QR code.
        InitTop += (QRCode.Height + RowHeight)

        ' Only a refund printed as a copy gets a buyer signature line, placed after four blank
        ' rows.
        If Racun.invoiceType = InvoiceType.Copy And BillSign = True Then
            InitTop += RowHeight
            InitTop += RowHeight
            InitTop += RowHeight
            InitTop += RowHeight
            e.Graphics.DrawString(("Потпис купца:_____________________"), FBold, Brushes.Black, STana, InitTop)
            InitTop += RowHeight
            InitTop += RowHeight
        End If

        ' Fiscal receipts close with the end-of-receipt text, while non-fiscal ones repeat the
        ' opening heading as their closing line.
        If IsFiskalRacun = True Then
            e.Graphics.DrawString(DefBottomText, FBold, Brushes.Black, Start, InitTop, CenterForm)
        Else
            e.Graphics.DrawString(DefIntroText, FBold, Brushes.Black, Start, InitTop, CenterForm)
        End If

        InitTop += RowHeight
        InitTop += RowHeight
        ' Draws a final cut line two rows below the closing text.
        e.Graphics.DrawString(("-------------------------------------------------------"), FBold, Brushes.Black, Start, InitTop, CenterForm)

    End Sub
End Class
