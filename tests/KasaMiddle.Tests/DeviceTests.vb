Imports KasaMiddle.MidlDatabaseDataSetTableAdapters
Imports Newtonsoft.Json

Public Class DeviceTests
    ''' <summary>
    ''' Sale adds a single payment of type 1 equal to the sum of the item totals. For example, 2×50
    ''' + 1×120 gives one payment of 220.
    ''' </summary>
    Friend Shared Function Sale(invoiceType As Integer, transactionType As Integer, ParamArray items() As ReqToFisk.art) As ReqToFisk
        Dim req As New ReqToFisk With {.cashier = "Ana", .buyerId = " ", .invoiceType = invoiceType, .transactionType = transactionType, .print = 1}
        req.item.AddRange(items)
        req.payment.Add(New ReqToFisk.paymentModel With {.amount = items.Sum(Function(i) i.totalAmount), .paymentType = 1})
        Return req
    End Function

    Friend Shared Function Art(name As String, price As Double, quantity As Double, label As String) As ReqToFisk.art
        ' The line total is price × quantity, and the line carries exactly one tax label.
        Return New ReqToFisk.art With {.name = name, .unitPrice = price, .quantity = quantity, .totalAmount = price * quantity, .labels = New List(Of String) From {label}}
    End Function

    <Fact>
    Public Sub InvoiceIsFiscalizedStoredPrintedAndReprinted()
        StartDevice()
        NewDatabase()
        ' Going back one second lets a receipt stamped in the same second as the sale still count
        ' as printed after this moment.
        Dim printedAfter = Date.Now.AddSeconds(-1)
        Dim main As New Main
        Dim req = Sale(3, 0, Art("Hleb", 50, 2, "Ђ"), Art("Mleko", 120, 1, "Е"))
        ' Answering is given "OK" for any dialog, but the empty caption list shows that none
        ' appeared during fiscalization.
        Assert.Empty(Answering(Sub() Assert.True(main.FromManualRac(req)), "OK"))

        Dim ds As New MidlDatabaseDataSet
        Call New RacuniTableAdapter().Broj(ds.Racuni, Date.Today, Date.Today.AddDays(1), "")
        Dim row = ds.Racuni.Rows.Cast(Of DataRow).Last()
        Dim reply = JsonConvert.DeserializeObject(Of OdgovorModel)(CStr(row("RESPOND")))
        Assert.Matches("^A1B2C3D4-A1B2C3D4-\d+$", CStr(row("RACNUM")))
        Assert.Equal(220.0, row("AM"))
        Assert.Equal("ОП", row("TIP"))
        Assert.Equal(2, JsonConvert.DeserializeObject(Of RacunModel)(CStr(row("SEND"))).items.Count)
        ' Each label's tax is its gross amount × rate / (100 + rate): 100 × 20 / 120 = 16.6667 for
        ' Ђ and 120 × 10 / 110 = 10.9091 for Е, compared to three decimals.
        Assert.Equal(16.6667 + 10.9091, reply.taxItems.Sum(Function(t) t.amount), 3)
        Assert.Contains("Hleb", CStr(row("JOUR")))
        Dim receipt = ReceiptText(printedAfter, CStr(row("RACNUM")))
        For Each line In {CStr(row("RACNUM")), "Hleb ( Ђ )", "Mleko ( Е )", "Укупан порез:"}
            Assert.Contains(line, receipt)
        Next

        ' The same request with reprint set must print the stored invoice again. The pause puts
        ' the reprint at least a second after reprintedAfter.
        req.reprint = 1
        Dim reprintedAfter = Date.Now
        Threading.Thread.Sleep(1000)
        Assert.True(main.FromManualRac(req))
        Assert.Contains(CStr(row("RACNUM")), ReceiptText(reprintedAfter, CStr(row("RACNUM"))))
        Call New RacuniTableAdapter().Broj(ds.Racuni, Date.Today, Date.Today.AddDays(1), "")
        ' Only one row exists for the day, so a reprint stores no second invoice.
        Assert.Equal(1, ds.Racuni.Rows.Count)

        ' On pages of four lines, a fiscal receipt's tax total that does not fit under its tax row
        ' is printed on the next page.
        reply.invoiceCounterExtension = "ПП"
        ' Setting the counter extension and keeping one tax item leaves a receipt whose single tax
        ' row is followed by the tax total.
        reply.taxItems.RemoveAt(1)
        Dim lineHeight = New Font("Arial", 10).Height
        Dim doc As New RacunPrintDoc(JsonConvert.DeserializeObject(Of RacunModel)(CStr(ds.Racuni.Rows(0)("SEND"))), reply, New Bitmap(1, 1))
        ' The paper height is 10 plus six and a half line heights of 10-point Arial, with zero
        ' margins so the whole height is printable.
        doc.DefaultPageSettings.PaperSize = New Printing.PaperSize("Roll", 280, 10 + lineHeight * 6 + lineHeight \ 2)
        doc.DefaultPageSettings.Margins = New Printing.Margins(0, 0, 0, 0)
        ' The pause separates this printout in time from the reprint, so the search below finds
        ' only the new one.
        Threading.Thread.Sleep(1000)
        Dim shortPagesAfter = Date.Now
        doc.Print()
        Assert.Contains("Укупан порез:", ReceiptText(shortPagesAfter, "Укупан порез:"))
    End Sub

    <Fact>
    Public Sub VirtualDeviceFiscalizesWithCertificateAndPac()
        StartDevice()
        NewDatabase()
        ' AppSettings is shared by every test, so the Finally block turns the virtual device off
        ' again even when an assertion fails.
        AppSettings.UseVpfr = True
        Try
            Dim req = Sale(3, 0, Art("Hleb", 50, 1, "Ђ"))
            ' print = 0 skips printing, so only fiscalization and storage are checked.
            req.print = 0
            Assert.Empty(Answering(Sub() Assert.True(New Main().FromManualRac(req)), "OK"))
            Dim ds As New MidlDatabaseDataSet
            Call New RacuniTableAdapter().Broj(ds.Racuni, Date.Today, Date.Today.AddDays(1), "")
            Assert.Equal(1, ds.Racuni.Rows.Count)
            Dim main As New Main
            main.Show()
            Assert.Equal({"Limitirani V-PFR u demo verziji van sandboksa"}, Answering(Sub() main.BtnRacun.PerformClick(), "OK"))
            Dim frm = Application.OpenForms.OfType(Of ManualniRacun)().Last()
            Assert.True(frm.IsVirtual)
            ' The invoice screen opened for the virtual device offers three labels.
            Assert.Equal(3, frm.ListLabels.Items.Count)
            frm.Close()
            main.Close()
            Dim wrongPac As New Komunikacija("", AppSettings.VpfrUrl, AppSettings.CertName, "WRONG", "id")
            ' A wrong PAC makes VSDCInvoice return text mentioning the PAC instead of a fiscalized
            ' reply.
            Assert.Contains("PAC", wrongPac.VSDCInvoice(New RacunModel))
        Finally
            AppSettings.UseVpfr = False
        End Try
    End Sub

    <Fact>
    Public Sub DeviceThatDoesNotAnswerGivesTheProgramsMessage()
        NewDatabase()
        Dim address = AppSettings.LpfrAddress
        ' The device address points at a local port where nothing answers. The original address is
        ' restored in Finally.
        AppSettings.LpfrAddress = "http://127.0.0.1:9/api/v3"
        Try
            Dim result As Boolean = True
            ' Exactly one dialog appears, and FromManualRac reports failure.
            Assert.Single(Answering(Sub() result = New Main().FromManualRac(Sale(3, 0, Art("Hleb", 50, 1, "Ђ"))), "OK"))
            Assert.False(result)
            ' ESDCAvailable returns False and shows the program's warning caption instead of
            ' throwing.
            Assert.Equal({"ESIR upozorenje"}, Answering(Sub() Assert.False(New Komunikacija(AppSettings.LpfrAddress).ESDCAvailable()), "OK"))
        Finally
            AppSettings.LpfrAddress = address
        End Try
    End Sub
End Class
