' Renders one receipt as a multi-page print job. The print framework calls OnPrintPage once per
' page, and the class keeps a phase number plus item, payment and tax indices in fields, so each
' call resumes where the previous page stopped. The first call fills the banner strings from the
' first two characters of ORacun.invoiceCounterExtension and draws the header. Later phases draw
' the item rows, then DrawPhase2's payment, tax and footer steps, then the QR bitmap, then an
' optional client block. Blocks after the header check their height against _pageBottom before
' drawing; when a block doesn't fit, the call sets e.HasMorePages and returns, and that unfinished
' block is drawn at the top of the next page.
Imports System.Drawing.Printing

Public Class RacunPrintDoc
    Inherits PrintDocument
    ''' <summary>
    ''' Request data: items, payments, cashier, buyer and reference fields used by the header, item
    ''' rows and totals.
    ''' </summary>
    Private Racun As RacunModel
    ''' <summary>
    ''' Response data: business identity, tax items, counter extension, and the ПФР time, number and
    ''' counter printed in the footer.
    ''' </summary>
    Private ORacun As OdgovorModel
    ''' <summary>
    ''' Drawn at its own pixel size in phase 3; its Height also sets how much space that phase
    ''' reserves.
    ''' </summary>
    Private QRCode As Bitmap
    ''' <summary>
    ''' Each is printed only when greater than zero: FromAvans under "Уплаћен аванс:" in DrawPhase2
    ''' step 0 or 1, and CashBack under "Повраћај:" in step 3.
    ''' </summary>
    Private FromAvans, CashBack As Double
    ''' <summary>
    ''' Optional; phase 4 draws the client block only when this is set and has a non-blank Naziv and
    ''' Pib.
    ''' </summary>
    Private _client As Klijent


    ''' <summary>
    ''' Page-resume state kept between OnPrintPage calls: 0 header, 1 item rows, 2 DrawPhase2, 3 QR
    ''' code, 4 client block with space check, 5 client block moved to a fresh page.
    ''' </summary>
    Private _phase As Integer = 0
    ''' <summary>
    ''' _itemIndex, _payIndex and _taxIndex point at the next unprinted item, payment or tax row, so
    ''' a row that did not fit is retried on the next page instead of being skipped.
    ''' </summary>
    Private _itemIndex As Integer = 0
    Private _payIndex As Integer = 0
    Private _taxIndex As Integer = 0
    ''' <summary>
    ''' Sub-step inside phase 2, from 0 to 7; phase 1 resets it to 0 when it finishes the items.
    ''' </summary>
    Private _phase2Step As Integer = 0

    Private _smallFont As Font
    Private _largeFont As Font
    Private _lineHeight As Integer

    Private _leftMargin As Integer
    Private _centerMargin As Integer
    Private _rightMargin As Integer
    ''' <summary>
    ''' X of the quantity column, halfway between the price column center and the right edge.
    ''' </summary>
    Private _kolMargin As Integer
    ''' <summary>
    ''' Lowest Y a block may reach; set on each page from that page's MarginBounds.
    ''' </summary>
    Private _pageBottom As Integer
    Private _right As StringFormat
    Private _center As StringFormat

    Private _fr As String
    Private _invoiceTypeText As String
    Private _transactionTypeText As String
    Private _frKraj As String
    ''' <summary>
    ''' False for the non-fiscal types from DeriveInvoiceStrings; this switches the closing banner
    ''' and adds the "ОВО НИЈЕ ФИСКАЛНИ РАЧУН" block above the tax table.
    ''' </summary>
    Private _isFR As Boolean
    ''' <summary>
    ''' Set when the second character of invoiceCounterExtension is "Р". It puts "-" in front of
    ''' item, total, payment and tax amounts, and on copies it adds the signature line.
    ''' </summary>
    Private _isRefund As Boolean

    ''' <summary>
    ''' Only stores the inputs; fonts, margins and banner strings are prepared on the first
    ''' OnPrintPage call. The zero defaults for FromAv and CashB suppress their rows.
    ''' </summary>
    Public Sub New(Req As RacunModel, ORac As OdgovorModel, QR As Bitmap, Optional FromAv As Double = 0, Optional CashB As Double = 0, Optional Client As Klijent = Nothing)
        Racun = Req
        ORacun = ORac
        QRCode = QR
        FromAvans = FromAv
        CashBack = CashB
        _client = Client
    End Sub

    ''' <summary>
    ''' Called once per page. Each phase block runs only after the earlier ones have finished, so a
    ''' page can start partway through the receipt. Leaving HasMorePages False stops the job.
    ''' </summary>
    Protected Overrides Sub OnPrintPage(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        ' Raises the PrintPage event for any outside handlers before this class draws its own
        ' content.
        MyBase.OnPrintPage(e)

        ' ── Setup fonts / margins / helpers ───────────────────────────────────

        _smallFont = New Font("Arial", 8, FontStyle.Regular)
        _largeFont = New Font("Arial", 10, FontStyle.Regular)
        ' Line spacing everywhere follows _largeFont, even for rows drawn in _smallFont.
        _lineHeight = _largeFont.Height
        _leftMargin = 0
        ' Default layout, used for widths from 240 to 400 in the paper's hundredths of an inch.
        ' For a width of 280: center 125, right 245, quantity column 125 + (245 − 125) / 2 = 185.
        _centerMargin = DefaultPageSettings.PaperSize.Width / 2 - 15
        _rightMargin = DefaultPageSettings.PaperSize.Width - 35
        _kolMargin = _centerMargin + (_rightMargin - _centerMargin) / 2

        ' Narrow roll: smaller fonts and columns that reach the paper edge. For a width of 230:
        ' center 110, right 230, quantity column 110 + 60 − 5 = 165.
        If DefaultPageSettings.PaperSize.Width < 240 Then
            _smallFont = New Font("Arial", 7, FontStyle.Regular)
            _largeFont = New Font("Arial", 8, FontStyle.Regular)
            _centerMargin = DefaultPageSettings.PaperSize.Width / 2 - 5
            _rightMargin = DefaultPageSettings.PaperSize.Width
            _kolMargin = _centerMargin + (_rightMargin - _centerMargin) / 2 - 5
            _lineHeight = _largeFont.Height
        End If

        ' Wide paper: content sits in a band 250 in from each side. For a width of 900: left 250,
        ' center 450, right 650, quantity column 450 + 100 − 10 = 540.
        If DefaultPageSettings.PaperSize.Width > 400 Then
            _leftMargin = 250
            _centerMargin = DefaultPageSettings.PaperSize.Width / 2
            _rightMargin = DefaultPageSettings.PaperSize.Width - 250
            _kolMargin = _centerMargin + (_rightMargin - _centerMargin) / 2 - 10
            _lineHeight = _largeFont.Height
        End If

        ' Leave two line-heights at the bottom of every page as padding
        _pageBottom = e.MarginBounds.Bottom - _lineHeight * 2

        ' Right-aligned strings end at the X they are given and centered ones straddle it, so
        ' these margins alone place the columns.
        _right = New StringFormat
        _right.Alignment = StringAlignment.Far
        _center = New StringFormat
        _center.Alignment = StringAlignment.Center

        ' ── Derive invoice banner strings on first call ────────────────────────
        If _phase = 0 Then DeriveInvoiceStrings()

        ' Every page restarts at Y = 10; the header appears only on the first page, because _phase
        ' leaves 0 after that page.
        Dim line As Integer = 10 ' running Y coordinate

        ' ── Phase 0: header — one-shot, must always fit on page one ───────────
        If _phase = 0 Then
            line = DrawHeader(e, line)
            _phase = 1
        End If

        ' ── Phase 1: item rows — one per page if needed ───────────────────────
        If _phase = 1 Then
            Do While _itemIndex < Racun.items.Count
                Dim curItem = Racun.items(_itemIndex)

                ' The item text is the name followed by its labels in parentheses. Name "Milk"
                ' with labels A and B gives "Milk ( A B )"; with no labels it gives "Milk ( )".
                Dim itemText = curItem.name & " ("
                For Each l In curItem.labels
                    itemText += " " & l
                Next
                itemText += " )"

                ' Single-line rule: text of 17 characters or fewer, or text narrower than the name
                ' column, stays on one row with the numbers. For a width of 280 the column is 125
                ' − 0 − 5 = 120. Longer text wraps across the full 0 to 245 width, and its numbers
                ' go on the row below.
                Dim colWidth As Single = _centerMargin - _leftMargin - 5
                Dim itemWidth As Single = _rightMargin - _leftMargin
                Dim stringSize = e.Graphics.MeasureString(itemText, _smallFont)
                Dim itemHeight As Integer
                If stringSize.Width <= colWidth OrElse itemText.Length <= 17 Then
                    itemHeight = _lineHeight
                Else
                    Dim measureRect = New RectangleF(_leftMargin, 0, itemWidth, 1000)
                    ' Height of a wrapped row is the wrapped name's height plus one _lineHeight for
                    ' the numbers line. The 1000 height is only an open-ended box for measuring.
                    itemHeight = CInt(e.Graphics.MeasureString(itemText, _smallFont, measureRect.Size).Height) + _lineHeight
                End If

                ' When the row doesn't fit, _itemIndex is left unchanged, so the same item is
                ' measured again from Y = 10 on the next page.
                If line + itemHeight > _pageBottom Then
                    e.HasMorePages = True
                    Return
                End If

                ' DrawString positions text by its top edge, so every row moves down one _lineHeight
                ' before drawing.
                line = line + _lineHeight
                ' Uses the same single-line rule as the measurement above, so the drawn height
                ' matches the height that was checked.
                If stringSize.Width <= colWidth OrElse itemText.Length <= 17 Then
                    e.Graphics.DrawString(itemText, _smallFont, Brushes.Black, _leftMargin, line)
                    e.Graphics.DrawString(curItem.unitPrice.ToString("n"), _smallFont, Brushes.Black, _centerMargin, line, _center)
                    e.Graphics.DrawString(curItem.quantity.ToString("n"), _smallFont, Brushes.Black, _kolMargin, line, _center)
                    e.Graphics.DrawString(If(_isRefund, "-", "") & curItem.totalAmount.ToString("n"), _smallFont, Brushes.Black, _rightMargin, line, _right)
                Else
                    ' Wrapped text is drawn in a box the full content width. Line then moves down
                    ' by the measured wrapped height, so price, quantity and total sit under the
                    ' last text line.
                    Dim rect = New RectangleF(_leftMargin, line, itemWidth, 1000)
                    e.Graphics.DrawString(itemText, _smallFont, Brushes.Black, rect)
                    Dim size = e.Graphics.MeasureString(itemText, _smallFont, rect.Size)
                    line = line + CInt(size.Height)
                    e.Graphics.DrawString(curItem.unitPrice.ToString("n"), _smallFont, Brushes.Black, _centerMargin, line, _center)
                    e.Graphics.DrawString(curItem.quantity.ToString("n"), _smallFont, Brushes.Black, _kolMargin, line, _center)
                    e.Graphics.DrawString(If(_isRefund, "-", "") & curItem.totalAmount.ToString("n"), _smallFont, Brushes.Black, _rightMargin, line, _right)
                End If

                _itemIndex += 1
            Loop
            ' All items are done; DrawPhase2 starts again from its first step.
            _phase = 2
            _phase2Step = 0

        End If

        ' ── Phase 2: payments + tax section ───────────────────────────────────
        If _phase = 2 Then
            ' DrawPhase2 sets _phase to 3 only when it reaches its end, so an early return here
            ' leaves phase 2 to resume on the next page.
            line = DrawPhase2(e, line)
            If e.HasMorePages Then Return
        End If


        ' ── Phase 3: QR code + facility identity block ────────────────────────
        If _phase = 3 Then
            ' The reserved space is the QR height plus four rows. For example, with _lineHeight 16
            ' and a code 200 high, that is 200 + 64 = 264.
            Dim qrBlockHeight As Integer = QRCode.Height + _lineHeight * 4
            ' A refund copy also has the signature block below the code.
            If Racun.invoiceType = InvoiceType.Copy And _isRefund Then qrBlockHeight += _lineHeight * 6
            ' If the block doesn't fit, _phase stays 3 and the whole QR block moves to the next
            ' page.
            If line + qrBlockHeight > _pageBottom Then
                e.HasMorePages = True
                Return
            End If


            line = line + _lineHeight
            Dim qrX As Integer
            ' Image X depends on the paper class: a fixed −8 on narrow paper; otherwise centered
            ' between 0 and _rightMargin, and shifted right by 110 on wide paper. For _rightMargin
            ' 245 and a code 205 wide, X = (245 − 205) / 2 = 20.
            If DefaultPageSettings.PaperSize.Width < 240 Then
                qrX = -8
            ElseIf DefaultPageSettings.PaperSize.Width > 400 Then
                qrX = (_rightMargin - QRCode.Width) / 2 + 110
            Else
                qrX = (_rightMargin - QRCode.Width) / 2
            End If
            e.Graphics.DrawImage(QRCode, qrX, line)
            line = line + QRCode.Height + _lineHeight

            ' Refund copies get four blank rows and a buyer-signature line between the code and
            ' the closing banner; the six rows added to qrBlockHeight cover these.
            If Racun.invoiceType = InvoiceType.Copy And _isRefund Then
                line = line + _lineHeight * 4
                e.Graphics.DrawString("Потпис купца:_____________________", _largeFont, Brushes.Black, _leftMargin, line)
                line = line + _lineHeight * 2
            End If


            ' Fiscal receipts close with the end-of-receipt banner; non-fiscal ones repeat the
            ' opening banner.
            If _isFR Then
                e.Graphics.DrawString(_frKraj, _largeFont, Brushes.Black, _centerMargin, line, _center)
            Else
                e.Graphics.DrawString(_fr, _largeFont, Brushes.Black, _centerMargin, line, _center)
            End If

            line = line + _lineHeight * 2
            e.Graphics.DrawString("-------------------------------------------------------", _largeFont, Brushes.Black, _centerMargin, line, _center)
            line = line + _lineHeight
            _phase = 4

        End If

        ' The client block is drawn only when Naziv and Pib are present; otherwise the job ends
        ' after the QR block.
        If _phase = 4 Then
            If _client IsNot Nothing AndAlso
       Not String.IsNullOrWhiteSpace(_client.Naziv) AndAlso
       Not String.IsNullOrWhiteSpace(_client.Pib) Then

                ' Check if client block fits
                Dim numLines As Integer = 3 ' Naziv + PIB + heading
                If Not String.IsNullOrWhiteSpace(_client.Adresa) Then numLines += 1
                If Not String.IsNullOrWhiteSpace(_client.Mbr) Then numLines += 1

                ' Each client row takes _largeFont.Height + 2. For example, heading, name, PIB and
                ' address make 4 rows, or 4 × (_largeFont.Height + 2).
                Dim blockHeight As Integer = numLines * (_largeFont.Height + 2)

                ' Setting _phase to 5 makes the next page draw the block without checking again;
                ' Naziv and Pib have already been verified here.
                If line + blockHeight > _pageBottom Then
                    e.HasMorePages = True
                    _phase = 5
                    Return
                End If

                DrawClientBlock(e, line)
            End If

        End If

        ' Reached only on the page after phase 4 found no room, so the block starts near the top
        ' of that page.
        If _phase = 5 Then
            DrawClientBlock(e, line)
        End If

        ' Reached once the last phase drawn on this page has finished, which ends the print job.
        e.HasMorePages = False
    End Sub

    ''' <summary>
    ''' Draws the first-page header from top to bottom and returns the Y of the column-title row.
    ''' Each optional row moves line down before drawing, so an absent field leaves no gap.
    ''' </summary>
    Private Function DrawHeader(e As System.Drawing.Printing.PrintPageEventArgs, line As Integer) As Integer
        e.Graphics.DrawString(_fr, _largeFont, Brushes.Black, _centerMargin, line, _center)
        line = line + _lineHeight * 2

        ' Business identity from the response: tax ID, then name and location wrapped in
        ' 39-character pieces, then address and district.
        e.Graphics.DrawString(ORacun.tin, _smallFont, Brushes.Black, _centerMargin, line, _center)
        line = line + _lineHeight

        line = DrawWrappedCentered(e, ORacun.businessName, line)

        line = DrawWrappedCentered(e, ORacun.locationName, line)

        e.Graphics.DrawString(ORacun.address, _smallFont, Brushes.Black, _centerMargin, line, _center)
        line = line + _lineHeight

        e.Graphics.DrawString(ORacun.district, _smallFont, Brushes.Black, _centerMargin, line, _center)

        If Not String.IsNullOrEmpty(Racun.cashier) Then
            line = line + _lineHeight
            e.Graphics.DrawString("Касир:", _smallFont, Brushes.Black, _leftMargin, line)
            e.Graphics.DrawString(Racun.cashier, _smallFont, Brushes.Black, _rightMargin, line, _right)
        End If

        ' A buyer ID made of a single space is treated like an empty one.
        If Not String.IsNullOrEmpty(Racun.buyerId) AndAlso Racun.buyerId <> " " Then
            line = line + _lineHeight
            e.Graphics.DrawString("ИД купца:", _smallFont, Brushes.Black, _leftMargin, line)
            e.Graphics.DrawString(Racun.buyerId, _smallFont, Brushes.Black, _rightMargin, line, _right)
        End If

        ' The cost-center row appears only on Normal and Copy invoice types.
        If Racun.invoiceType = InvoiceType.Normal Or Racun.invoiceType = InvoiceType.Copy Then
            If Not String.IsNullOrEmpty(Racun.buyerCostCenterId) Then
                line = line + _lineHeight
                e.Graphics.DrawString("Опционо поље купца:", _smallFont, Brushes.Black, _leftMargin, line)
                e.Graphics.DrawString(Racun.buyerCostCenterId, _smallFont, Brushes.Black, _rightMargin, line, _right)
            End If
        End If

        If Not String.IsNullOrEmpty(Racun.invoiceNumber) Then
            line = line + _lineHeight
            e.Graphics.DrawString("ЕСИР број:", _smallFont, Brushes.Black, _leftMargin, line)
            e.Graphics.DrawString(Racun.invoiceNumber, _smallFont, Brushes.Black, _rightMargin, line, _right)
        End If

        ' The ESIR time row appears only for an advance sale. In that case dateAndTimeOfIssue must
        ' be text that CDate can parse in the current culture.
        If Racun.invoiceType = InvoiceType.Advance And Racun.transactionType = TransactionType.Sale Then
            If Not String.IsNullOrEmpty(Racun.dateAndTimeOfIssue) Then
                line = line + _lineHeight
                Dim d = CDate(Racun.dateAndTimeOfIssue)
                e.Graphics.DrawString("ЕСИР време:", _smallFont, Brushes.Black, _leftMargin, line)
                e.Graphics.DrawString(d.ToString("dd/MM/yyyy HH:mm:ss"), _smallFont, Brushes.Black, _rightMargin, line, _right)
            End If
        End If

        ' A reference number also brings a reference-date row, so referentDocumentDT must then
        ' parse as a date. In the format string, "/" is the culture's date separator, not a
        ' literal slash.
        If Not String.IsNullOrEmpty(Racun.referentDocumentNumber) AndAlso Racun.referentDocumentNumber <> "" Then
            line = line + _lineHeight
            e.Graphics.DrawString("Реф. број :", _smallFont, Brushes.Black, _leftMargin, line)
            e.Graphics.DrawString(Racun.referentDocumentNumber, _smallFont, Brushes.Black, _rightMargin, line, _right)

            line = line + _lineHeight
            Dim d = CDate(Racun.referentDocumentDT)
            e.Graphics.DrawString("Реф. ДТ:", _smallFont, Brushes.Black, _leftMargin, line)
            e.Graphics.DrawString(d.ToString("dd/MM/yyyy HH:mm:ss"), _smallFont, Brushes.Black, _rightMargin, line, _right)
        End If

        line = line + _lineHeight * 2
        ' The banner joins the two texts from DeriveInvoiceStrings; a counter extension starting
        ' "КР" gives "КОПИЈА РЕФУНДАЦИЈА".
        e.Graphics.DrawString("------------ " & _invoiceTypeText & " " & _transactionTypeText & " ------------", _largeFont, Brushes.Black, _centerMargin, line, _center)

        line = line + _lineHeight
        e.Graphics.DrawString("АРТИКЛИ", _smallFont, Brushes.Black, _leftMargin, line)

        line = line + _lineHeight
        e.Graphics.DrawString("======================================", _smallFont, Brushes.Black, _centerMargin, line, _center)

        line = line + _lineHeight
        ' The column titles use the same X positions and alignments as the item rows below them.
        e.Graphics.DrawString("НАЗИВ", _smallFont, Brushes.Black, _leftMargin, line)
        e.Graphics.DrawString("ЦЕНА", _smallFont, Brushes.Black, _centerMargin, line, _center)
        e.Graphics.DrawString("КОЛ", _smallFont, Brushes.Black, _kolMargin, line, _center)
        e.Graphics.DrawString("УКУПНО", _smallFont, Brushes.Black, _rightMargin, line, _right)

        Return line
    End Function

    ''' <summary>
    ''' Draws payments, cash-back, tax breakdown and ПФР footer.
    ''' Advances _payIndex / _taxIndex / _phase2Step as items are rendered.
    ''' Returns the updated line, or sets e.HasMorePages = True if content overflows.
    ''' </summary>
    Private Function DrawPhase2(e As System.Drawing.Printing.PrintPageEventArgs, line As Integer) As Integer

        ' ── Step 0: Укупан износ + Уплаћен аванс ─────────────────────────────
        If _phase2Step = 0 Then
            ' Needs two rows: the separator and the total line.
            If line + _lineHeight * 2 > _pageBottom Then
                e.HasMorePages = True
                Return line
            End If

            line = line + _lineHeight
            e.Graphics.DrawString("----------------------------------------", _smallFont, Brushes.Black, _leftMargin, line)

            line = line + _lineHeight
            ' The total is summed from the items' totalAmount values, not from the payments. Items
            ' of 120.00 and 80.50 give 200.50, which prints as "-200.50" on a refund.
            Dim total = 0.0
            For Each item In Racun.items
                total += item.totalAmount
            Next
            If _isRefund Then
                e.Graphics.DrawString("Укупна рефундација:", _smallFont, Brushes.Black, _leftMargin, line)
                e.Graphics.DrawString("-" & total.ToString("n"), _smallFont, Brushes.Black, _centerMargin, line, _center)
            Else
                e.Graphics.DrawString("Укупан износ:", _smallFont, Brushes.Black, _leftMargin, line)
                e.Graphics.DrawString(total.ToString("n"), _smallFont, Brushes.Black, _centerMargin, line, _center)
            End If

            ' The advance row has its own check after the total is drawn. If only this row
            ' overflows, step 1 prints it alone on the next page.
            If FromAvans > 0 Then
                line = line + _lineHeight
                If line > _pageBottom Then
                    _phase2Step = 1
                    e.HasMorePages = True
                    Return line
                End If
                e.Graphics.DrawString("Уплаћен аванс:", _smallFont, Brushes.Black, _leftMargin, line)
                e.Graphics.DrawString(FromAvans.ToString("n"), _smallFont, Brushes.Black, _centerMargin, line, _center)
            End If

            _phase2Step = 2
        End If

        ' ── Step 1: Уплаћен аванс moved to the next page ──────────────────────
        If _phase2Step = 1 Then
            If line + _lineHeight > _pageBottom Then
                e.HasMorePages = True
                Return line
            End If
            line = line + _lineHeight
            e.Graphics.DrawString("Уплаћен аванс:", _smallFont, Brushes.Black, _leftMargin, line)
            e.Graphics.DrawString(FromAvans.ToString("n"), _smallFont, Brushes.Black, _centerMargin, line, _center)
            _phase2Step = 2
        End If

        ' ── Step 2: payment rows — one per page if needed ───────────────────────────
        If _phase2Step = 2 Then
            Do While _payIndex < Racun.payment.Count
                If line + _lineHeight > _pageBottom Then
                    e.HasMorePages = True
                    Return line
                End If
                line = line + _lineHeight
                ' paymentType values 0 to 6 map to labels; any other value keeps the "Готовина"
                ' default.
                Dim s = "Готовина"
                Select Case Racun.payment(_payIndex).paymentType
                    Case 0
                        s = "Други безгот."
                    Case 1
                        s = "Готовина"
                    Case 2
                        s = "Картица"
                    Case 3
                        s = "Чек"
                    Case 4
                        s = "Пренос на рачун"
                    Case 5
                        s = "Ваучер"
                    Case 6
                        s = "Инстант плаћ."
                End Select
                e.Graphics.DrawString(s, _smallFont, Brushes.Black, _leftMargin, line)
                If _isRefund Then
                    e.Graphics.DrawString("-" & Racun.payment(_payIndex).amount.ToString("n"), _smallFont, Brushes.Black, _centerMargin, line, _center)
                Else
                    e.Graphics.DrawString(Racun.payment(_payIndex).amount.ToString("n"), _smallFont, Brushes.Black, _centerMargin, line, _center)
                End If

                _payIndex += 1
            Loop
            _phase2Step = 3
        End If

        ' ── Step 3: cash-back (optional) ──────────────────────────────────────
        If _phase2Step = 3 Then
            If CashBack > 0 Then
                ' Cash-back needs three rows: the separator, the amount, and the row advanced
                ' after it.
                If line + _lineHeight * 3 > _pageBottom Then
                    _phase2Step = 3
                    e.HasMorePages = True
                    Return line
                End If
                line = line + _lineHeight
                e.Graphics.DrawString("----------------------------------------", _smallFont, Brushes.Black, _leftMargin, line)
                line = line + _lineHeight
                e.Graphics.DrawString("Повраћај:", _smallFont, Brushes.Black, _leftMargin, line)
                e.Graphics.DrawString(CashBack.ToString("n"), _smallFont, Brushes.Black, _centerMargin, line, _center)
                line = line + _lineHeight
            End If

            _phase2Step = 4
        End If

        ' ── Step 4: tax table header ──────────────────────────────────────────
        If _phase2Step = 4 Then
            ' Three rows are checked before the separator. Non-fiscal receipts check again before
            ' their extra banner.
            If line + _lineHeight * 3 > _pageBottom Then
                e.HasMorePages = True
                Return line
            End If
            line = line + _lineHeight
            e.Graphics.DrawString("======================================", _smallFont, Brushes.Black, _centerMargin, line, _center)
            If Not _isFR Then

                If line + _lineHeight * 3 > _pageBottom Then
                    _phase2Step = 4
                    e.HasMorePages = True
                    Return line
                End If

                line = line + _lineHeight * 2
                e.Graphics.DrawString("ОВО НИЈЕ ФИСКАЛНИ РАЧУН", _largeFont, Brushes.Black, _centerMargin, line, _center)
                line = line + _lineHeight * 2
                e.Graphics.DrawString("======================================", _smallFont, Brushes.Black, _centerMargin, line, _center)
            End If

            line = line + _lineHeight
            e.Graphics.DrawString("Ознака", _smallFont, Brushes.Black, _leftMargin, line)
            e.Graphics.DrawString("Име", _smallFont, Brushes.Black, _centerMargin, line, _center)
            e.Graphics.DrawString("Стопа", _smallFont, Brushes.Black, _kolMargin, line, _center)
            e.Graphics.DrawString("Порез", _smallFont, Brushes.Black, _rightMargin, line, _right)
            _phase2Step = 5
        End If

        ' ── Step 5: tax rows (one per page if needed) + total ─────────────────
        If _phase2Step = 5 Then
            ' Pre-compute total so we can print it as soon as all rows are shown
            Dim totalTax = 0.0
            ' Summed over every tax item on each call, whatever the value of _taxIndex, so the
            ' total stays complete when the rows were split across pages.
            For Each taxItem In ORacun.taxItems
                totalTax += taxItem.amount
            Next

            ' Render tax rows — one per page if necessary
            Do While _taxIndex < ORacun.taxItems.Count
                If line + _lineHeight > _pageBottom Then
                    e.HasMorePages = True
                    Return line
                End If
                line = line + _lineHeight
                e.Graphics.DrawString(ORacun.taxItems(_taxIndex).label, _smallFont, Brushes.Black, _leftMargin, line)
                e.Graphics.DrawString(ORacun.taxItems(_taxIndex).categoryName, _smallFont, Brushes.Black, _centerMargin, line, _center)
                e.Graphics.DrawString(ORacun.taxItems(_taxIndex).rate.ToString("n") & "%", _smallFont, Brushes.Black, _kolMargin, line, _center)
                If _isRefund Then
                    e.Graphics.DrawString("-" & ORacun.taxItems(_taxIndex).amount.ToString("n"), _smallFont, Brushes.Black, _rightMargin, line, _right)
                Else
                    e.Graphics.DrawString(ORacun.taxItems(_taxIndex).amount.ToString("n"), _smallFont, Brushes.Black, _rightMargin, line, _right)
                End If
                _taxIndex += 1
            Loop

            ' All tax rows done — check space for total. The step stays 5, so the next page
            ' prints the total before the footer.
            If line + _lineHeight * 3 > _pageBottom Then
                _phase2Step = 5
                e.HasMorePages = True
                Return line
            End If

            line = line + _lineHeight
            e.Graphics.DrawString("----------------------------------------", _smallFont, Brushes.Black, _leftMargin, line)
            line = line + _lineHeight
            e.Graphics.DrawString("Укупан порез:", _smallFont, Brushes.Black, _leftMargin, line)
            If _isRefund Then
                e.Graphics.DrawString("-" & totalTax.ToString("n"), _smallFont, Brushes.Black, _centerMargin, line, _center)
            Else
                e.Graphics.DrawString(totalTax.ToString("n"), _smallFont, Brushes.Black, _centerMargin, line, _center)
            End If
            _phase2Step = 6
        End If

        ' ── Step 6: ПФР footer ────────────────────────────────────────────────
        If _phase2Step = 6 Then
            ' The footer is checked as one unit, so the ПФР time, invoice number and counter stay
            ' together on one page.
            If line + _lineHeight * 4 > _pageBottom Then
                e.HasMorePages = True
                Return line
            End If

            line = line + _lineHeight

            e.Graphics.DrawString("======================================", _smallFont, Brushes.Black, _centerMargin, line, _center)
            line = line + _lineHeight

            e.Graphics.DrawString("ПФР време:", _smallFont, Brushes.Black, _leftMargin, line)
            ' sdcDateTime is parsed with CDate and printed again with the day first.
            Dim d = CDate(ORacun.sdcDateTime)
            e.Graphics.DrawString(d.ToString("dd/MM/yyyy HH:mm:ss"), _smallFont, Brushes.Black, _rightMargin, line, _right)

            line = line + _lineHeight
            e.Graphics.DrawString("ПФР бр. рачуна:", _smallFont, Brushes.Black, _leftMargin, line)
            e.Graphics.DrawString(ORacun.invoiceNumber, _smallFont, Brushes.Black, _rightMargin, line, _right)

            line = line + _lineHeight
            e.Graphics.DrawString("Бројач рачуна:", _smallFont, Brushes.Black, _leftMargin, line)
            e.Graphics.DrawString(ORacun.invoiceCounter, _smallFont, Brushes.Black, _rightMargin, line, _right)

            line = line + _lineHeight
            e.Graphics.DrawString("======================================", _smallFont, Brushes.Black, _centerMargin, line, _center)
            ' Step 7 marks phase 2 as finished; falling through from here sets _phase to 3.
            _phase2Step = 7
        End If

        ' Reached only when no step returned early.
        _phase = 3
        Return line
    End Function

    ''' <summary>
    ''' line is passed ByVal, so the caller's position does not move. Rows are spaced by _largeFont
    ''' height although their text uses _smallFont.
    ''' </summary>
    Private Sub DrawClientBlock(e As PrintPageEventArgs, line As Integer)
        ' Starts with one row-height gap below the QR block before the heading.
        line += _largeFont.Height + 2
        e.Graphics.DrawString("===ПОДАЦИ КЛИЈЕНТА===", _largeFont, Brushes.Black, _centerMargin, line, _center)
        line += _largeFont.Height + 2
        e.Graphics.DrawString("Назив: " & _client.Naziv, _smallFont, Brushes.Black, _centerMargin, line, _center)
        line += _largeFont.Height + 2

        If Not String.IsNullOrWhiteSpace(_client.Adresa) Then
            e.Graphics.DrawString("Адреса: " & _client.Adresa, _smallFont, Brushes.Black, _centerMargin, line, _center)
            line += _largeFont.Height + 2
        End If

        ' Phase 4 requires a non-blank Pib, so this row prints whenever the block is drawn.
        If Not String.IsNullOrWhiteSpace(_client.Pib) Then
            e.Graphics.DrawString("ПИБ/ЈМБГ: " & _client.Pib, _smallFont, Brushes.Black, _centerMargin, line, _center)
            line += _largeFont.Height + 2
        End If

        If Not String.IsNullOrWhiteSpace(_client.Mbr) Then
            e.Graphics.DrawString("Матични број (МБР): " & _client.Mbr, _smallFont, Brushes.Black, _centerMargin, line, _center)
        End If
    End Sub

    ''' <summary>
    ''' Splits text into fixed 39-character chunks with no regard for word boundaries. An
    ''' 85-character name prints as 39, 39 and 7 characters and returns line + 3 × _lineHeight. Null
    ''' or empty text returns line unchanged.
    ''' </summary>
    Private Function DrawWrappedCentered(e As PrintPageEventArgs, text As String, line As Integer) As Integer
        If String.IsNullOrEmpty(text) Then Return line

        For j As Integer = 0 To text.Length - 1 Step 39
            ' Math.Min keeps the last piece inside the string when the length is not a multiple of
            ' 39.
            Dim part = text.Substring(j, Math.Min(39, text.Length - j))
            e.Graphics.DrawString(part, _smallFont, Brushes.Black, _centerMargin, line, _center)
            line += _lineHeight
        Next
        Return line
    End Function


    ''' <summary>
    ''' Resets the banner fields to fiscal-sale defaults, then lets the first two characters of
    ''' invoiceCounterExtension override them, so the extension needs at least two characters. "К"
    ''' then "Р" gives the non-fiscal banner, "КОПИЈА", "РЕФУНДАЦИЈА", _isFR False and _isRefund
    ''' True.
    ''' </summary>
    Private Sub DeriveInvoiceStrings()
        _fr = "======= ФИСКАЛНИ РАЧУН ======="
        _invoiceTypeText = "ПРОМЕТ"
        _transactionTypeText = "ПРОДАЈА"
        _frKraj = "==== КРАЈ ФИСКАЛНОГ РАЧУНА ===="
        _isFR = True
        _isRefund = False

        Dim chars As Char() = ORacun.invoiceCounterExtension.ToCharArray()

        Select Case chars(0)
            Case "П"c : _fr = "======= ФИСКАЛНИ РАЧУН =======" : _invoiceTypeText = "ПРОМЕТ" : _isFR = True
            Case "А"c : _fr = "======= ФИСКАЛНИ РАЧУН =======" : _invoiceTypeText = "АВАНС" : _isFR = True
            Case "О"c : _fr = "=== ОВО НИЈЕ ФИСКАЛНИ РАЧУН ===" : _invoiceTypeText = "ОБУКА" : _isFR = False
            Case "К"c : _fr = "=== ОВО НИЈЕ ФИСКАЛНИ РАЧУН ===" : _invoiceTypeText = "КОПИЈА" : _isFR = False
            Case "Р"c : _fr = "=== ОВО НИЈЕ ФИСКАЛНИ РАЧУН ===" : _invoiceTypeText = "ПРЕДРАЧУН" : _isFR = False
            ' These three letters keep the fiscal "ПРОМЕТ" defaults set above.
            Case "Л"c
            Case "М"c
            Case "Н"c
        End Select

        ' Only "Р" marks a refund; any other second character leaves the sale defaults in place.
        Select Case chars(1)
            Case "П"c : _transactionTypeText = "ПРОДАЈА"
            Case "Р"c : _transactionTypeText = "РЕФУНДАЦИЈА" : _isRefund = True
        End Select
    End Sub

End Class
