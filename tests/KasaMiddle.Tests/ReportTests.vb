Imports KasaMiddle.MidlDatabaseDataSetTableAdapters
Imports Newtonsoft.Json

Public Class ReportTests
    ''' <summary>
    ''' Stores an invoice as the program does, with the tax part of each label's gross amount.
    ''' </summary>
    Private Shared Sub Store(transaction As TransactionType, payment As Integer, ParamArray items() As Item)
        ' Store writes the same JSON request and reply shapes that fiscalization stores, so the
        ' report reads them as real invoices.
        Dim model As New RacunModel With {.invoiceType = InvoiceType.Normal, .transactionType = transaction}
        model.items.AddRange(items)
        model.payment.Add(New PaymentModel With {.paymentType = payment, .amount = items.Sum(Function(i) i.totalAmount)})
        Dim rates As New Dictionary(Of String, Double) From {{"Ђ", 20}, {"Е", 10}}
        Dim reply As New OdgovorModel With {.invoiceNumber = "A1B2C3D4-A1B2C3D4-1", .totalAmount = items.Sum(Function(i) i.totalAmount),
            .taxItems = items.GroupBy(Function(i) CStr(i.labels(0))).Select(Function(g) New OdgovorModel.TaxItem With {
                .label = g.Key, .rate = rates(g.Key), .amount = g.Sum(Function(i) i.totalAmount) * rates(g.Key) / (100 + rates(g.Key))}).ToList()}
        ' Sales are stored as "ПП" and refunds as "ПР". The invoice number is the same for every
        ' stored row.
        Call New RacuniTableAdapter().Insert(JsonConvert.SerializeObject(model), JsonConvert.SerializeObject(reply), Date.Now, reply.invoiceNumber, reply.totalAmount, If(transaction = TransactionType.Sale, "ПП", "ПР"), "")
    End Sub

    Private Shared Function Art(name As String, price As Double, quantity As Double, label As String) As Item
        Return New Item With {.name = name, .unitPrice = price, .quantity = quantity, .totalAmount = price * quantity, .labels = New List(Of String) From {label}}
    End Function

    <Fact>
    Public Sub TodaysReportAddsUpSalesRefundsPaymentsAndTaxes()
        NewDatabase()
        Store(TransactionType.Sale, 1, Art("Hleb", 50, 2, "Ђ"))
        Store(TransactionType.Sale, 2, Art("Hleb", 50, 1, "Ђ"), Art("Mleko", 120, 1, "Е"))
        ' Sales: 100 + 170 = 270. Sales tax: 16.667 + 8.333 + 10.909 = 35.91. The refund is 50
        ' with tax 8.33, so turnover is 220 with tax 27.58. Cash is 100 − 50 = 50 and card is 170.
        Store(TransactionType.Refund, 1, Art("Hleb", 50, 1, "Ђ"))
        Dim choice As New IzvestajChoice
        choice.Show()
        Pump()
        choice.BtnOk.PerformClick()
        Pump()
        Dim report = Application.OpenForms.OfType(Of IzvestajReport)().Last()
        ' The first child control is the text view that RefreshReport fills with the parameters
        ' and data rows.
        Dim text = report.ReportViewer.Controls(0).Text
        report.Close()
        For Each line In {"IzUkup: " & 270.0.ToString("n"), "IzUkupPDV: " & 35.91.ToString("n"), "StornUkup: " & 50.0.ToString("n"),
                          "StornPDV: " & 8.33.ToString("n"), "PrometUkup: " & 220.0.ToString("n") & " RSD",
                          "PrometPDV: " & 27.58.ToString("n") & " RSD", "Pazar: " & 50.0.ToString("n") & " RSD",
                          "NazivArtikla: Hleb | Kolicina: 3 | Vrednost: 50 | Ukup: 150",
                          "IdPay: 2 | NazivPay: Kartica | UkupPay: 170"}
            Assert.Contains(line, text)
        Next
    End Sub

    <Fact>
    Public Sub PeriodWithoutInvoicesSaysSo()
        NewDatabase()
        Store(TransactionType.Sale, 1, Art("Hleb", 50, 2, "Ђ"))
        Dim choice As New IzvestajChoice
        choice.Show()
        Pump()
        choice.RBDatum.Checked = True
        choice.FromDateTimePicker.Value = Date.Today.AddDays(-10)
        ' The range ends three days ago, so today's invoice falls outside it.
        choice.ToDateTimePicker.Value = Date.Today.AddDays(-3)
        Assert.True(choice.FromDateTimePicker.Value <= choice.ToDateTimePicker.Value)
        choice.BtnOk.PerformClick()
        Assert.Equal("Nismo našli promet za zadati vremenski period.", choice.TxtStatus.Text)
        ' No report form opens when the period has no invoices.
        Assert.Empty(Application.OpenForms.OfType(Of IzvestajReport)())
        choice.Close()
    End Sub
End Class
