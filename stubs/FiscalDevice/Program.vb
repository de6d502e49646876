' STAND-IN for the fiscal device (L-PFR, and V-PFR), which is hardware or a tax-authority service
' and is not rebuilt here. It listens on loopback only, over plain HTTP, and answers the endpoints
' that Komunikacija calls from what it is sent:
'   {base}/attention, /status, /environment-parameters, /pin, /invoices, /invoices/{RequestId}
' with base /api/v3 for the L-PFR and /vpfr/api/v3 for the V-PFR, which refuses a request without
' the PAC header. Usage: mono FiscalDevice.exe [port=7555] [pin=1234] [pac=TESTPAC1]
Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Text
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

''' <summary>
''' Main reads an optional port, PIN and PAC from its arguments and serves one request at a time.
''' Any exception from Handle goes back as a 500 carrying its message. Handle routes by the path
''' after /api/v3/, and Invoice stores each reply under the request's RequestId header, or under a
''' new GUID if that header is missing, so that a later invoices/{RequestId} request returns the
''' same JSON. The PIN state, counters and stored replies live only in module fields and start over
''' with each run.
''' </summary>
Module Program
    ' The device's own settings.
    Const Uid As String = "A1B2C3D4"
    Const Tin As String = "100000001"
    Const BusinessName As String = "Probna Radnja d.o.o."
    Const LocationName As String = "Prodavnica 1"
    Const Address As String = "Glavna 1"
    Const District As String = "Subotica"

    Private Port As Integer = 7555
    Private Pin As String = "1234"
    Private Pac As String = "TESTPAC1"
    Private PinEntered As Boolean = False
    Private WrongPins As Integer = 0
    Private TotalCounter As Integer = 0
    Private ReadOnly TypeCounters As New Dictionary(Of String, Integer)
    Private ReadOnly Replies As New Dictionary(Of String, String)
    ' label -> (category name, rate)
    Private ReadOnly TaxRates As New Dictionary(Of String, Tuple(Of String, Double)) From {
        {"Ђ", Tuple.Create("VAT", 20.0)}, {"Е", Tuple.Create("VAT", 10.0)}, {"Г", Tuple.Create("VAT-EXCL", 0.0)}}

    Sub Main(args As String())
        If args.Length > 0 Then Port = CInt(args(0))
        If args.Length > 1 Then Pin = args(1)
        If args.Length > 2 Then Pac = args(2)
        Dim listener As New HttpListener
        listener.Prefixes.Add($"http://127.0.0.1:{Port}/")
        listener.Start()
        Console.WriteLine($"Fiscal device stand-in on http://127.0.0.1:{Port}/api/v3 and /vpfr/api/v3")
        Do
            Dim context = listener.GetContext()
            Try
                Handle(context)
            Catch ex As Exception
                Reply(context, 500, JsonConvert.SerializeObject(New With {.message = ex.Message}))
            End Try
        Loop
    End Sub

    Private Sub Handle(context As HttpListenerContext)
        Dim request = context.Request
        Dim path = request.Url.AbsolutePath
        Dim virtualPfr = path.StartsWith("/vpfr/")
        If virtualPfr AndAlso request.Headers("PAC") <> Pac Then
            Reply(context, 401, JsonConvert.SerializeObject(New With {.message = "PAC nije ispravan."}))
            Return
        End If
        Dim body = New StreamReader(request.InputStream, Encoding.UTF8).ReadToEnd()
        Dim endpoint = path.Substring(path.IndexOf("/api/v3/") + "/api/v3/".Length)
        Select Case True
            Case endpoint = "attention"
                Reply(context, 200, "")
            Case endpoint = "status"
                Reply(context, 200, Status(virtualPfr))
            Case endpoint = "environment-parameters"
                Reply(context, 200, JsonConvert.SerializeObject(New With {.organizationName = "Test", .serverTimeZone = "Central Europe Standard Time", .country = "RS"}))
            Case endpoint = "pin" AndAlso request.HttpMethod = "POST"
                Reply(context, 200, JsonConvert.SerializeObject(VerifyPin(body.Trim())))
            Case endpoint = "invoices" AndAlso request.HttpMethod = "POST"
                Dim json = Invoice(JObject.Parse(body))
                Replies(If(request.Headers("RequestId"), Guid.NewGuid().ToString())) = json
                Reply(context, 200, json)
            Case endpoint.StartsWith("invoices/") AndAlso Replies.ContainsKey(endpoint.Substring(9))
                Reply(context, 200, Replies(endpoint.Substring(9)))
            Case Else
                Reply(context, 404, JsonConvert.SerializeObject(New With {.message = "Not found"}))
        End Select
    End Sub

    Private Sub Reply(context As HttpListenerContext, code As Integer, json As String)
        Dim bytes = Encoding.UTF8.GetBytes(json)
        context.Response.StatusCode = code
        context.Response.ContentType = "application/json"
        context.Response.OutputStream.Write(bytes, 0, bytes.Length)
        context.Response.Close()
    End Sub

    Private Function Status(virtualPfr As Boolean) As String
        Dim categories = TaxRates.GroupBy(Function(t) t.Value.Item1).Select(Function(g, i) New With {
            .name = g.Key, .categoryType = "0", .orderId = i + 1,
            .taxRates = g.Select(Function(t) New With {.rate = t.Value.Item2, .label = t.Key})})
        Dim rates = New With {.validFrom = "2024-01-01T00:00:00", .groupId = 1, .taxCategories = categories}
        Return JsonConvert.SerializeObject(New With {
            .isPinRequired = Not virtualPfr AndAlso Not PinEntered, .sdcDateTime = Now.ToString("s"), .uid = Uid,
            .supportedLanguages = {"sr-Cyrl-RS"}, .currentTaxRates = rates, .allTaxRates = {rates}})
    End Function

    ''' <summary>
    ''' 0100 for the right PIN, 2100 for a wrong one, 2110 once five wrong ones have locked the card.
    ''' </summary>
    Private Function VerifyPin(value As String) As String
        If WrongPins >= 5 Then Return "2110"
        If value = Pin Then
            PinEntered = True
            WrongPins = 0
            Return "0100"
        End If
        WrongPins += 1
        Return If(WrongPins >= 5, "2110", "2100")
    End Function

    Private Function Invoice(req As JObject) As String
        Dim extension = "ПРКОА"(req.Value(Of Integer)("invoiceType")) & "ПР"(req.Value(Of Integer)("transactionType"))
        TotalCounter += 1
        TypeCounters(extension) = If(TypeCounters.ContainsKey(extension), TypeCounters(extension), 0) + 1
        Dim invoiceNumber = $"{Uid}-{Uid}-{TotalCounter}"
        Dim now = Date.Now
        Dim items = req("items").ToList()
        Dim total = Math.Round(items.Sum(Function(i) i.Value(Of Double)("totalAmount")), 2)
        Dim gross As New Dictionary(Of String, Double)
        For Each item In items
            For Each label In item("labels").Values(Of String)()
                gross(label) = If(gross.ContainsKey(label), gross(label), 0) + item.Value(Of Double)("totalAmount")
            Next
        Next
        Dim taxItems = gross.Where(Function(g) TaxRates.ContainsKey(g.Key)).Select(Function(g) New With {
            .categoryType = 0, .label = g.Key, .categoryName = TaxRates(g.Key).Item1, .rate = TaxRates(g.Key).Item2,
            .amount = Math.Round(g.Value * TaxRates(g.Key).Item2 / (100 + TaxRates(g.Key).Item2), 4)}).ToList()

        Dim journal As New StringBuilder
        journal.AppendLine("============ ФИСКАЛНИ РАЧУН ============").AppendLine(Tin).AppendLine(BusinessName).AppendLine(LocationName).AppendLine(Address).AppendLine(District)
        journal.AppendLine("Касир: " & req.Value(Of String)("cashier")).AppendLine("ЕСИР време: " & now.ToString("dd.MM.yyyy HH:mm:ss"))
        journal.AppendLine("Артикли")
        For Each item In items
            journal.AppendLine($"{item.Value(Of String)("name")} ({String.Join(", ", item("labels").Values(Of String)())})")
            journal.AppendLine($"   {item.Value(Of Double)("unitPrice"):N2} x {item.Value(Of Double)("quantity"):N3} = {item.Value(Of Double)("totalAmount"):N2}")
        Next
        journal.AppendLine($"Укупан износ: {total:N2}")
        For Each pay In req("payment")
            journal.AppendLine($"Плаћање ({pay.Value(Of Integer)("paymentType")}): {pay.Value(Of Double)("amount"):N2}")
        Next
        For Each tax In taxItems
            journal.AppendLine($"{tax.label} {tax.categoryName} {tax.rate}%: {tax.amount:N2}")
        Next
        journal.AppendLine("ПФР време: " & now.ToString("dd.MM.yyyy HH:mm:ss")).AppendLine("ПФР број рачуна: " & invoiceNumber)
        journal.AppendLine($"Бројач рачуна: {TypeCounters(extension)}/{TotalCounter}{extension}")
        journal.AppendLine("======== КРАЈ ФИСКАЛНОГ РАЧУНА =========")

        Return JsonConvert.SerializeObject(New With {
            .requestedBy = Uid, .signedBy = Uid, .sdcDateTime = now.ToString("yyyy-MM-ddTHH:mm:ss.fff", CultureInfo.InvariantCulture),
            .invoiceCounter = $"{TypeCounters(extension)}/{TotalCounter}{extension}", .invoiceCounterExtension = extension,
            .invoiceNumber = invoiceNumber, .taxItems = taxItems,
            .verificationUrl = $"http://127.0.0.1:{Port}/v/?vl={Uri.EscapeDataString(invoiceNumber)}",
            .journal = journal.ToString(), .messages = "Успешно", .totalCounter = TotalCounter,
            .transactionTypeCounter = TypeCounters(extension), .totalAmount = total, .taxGroupRevision = 1,
            .businessName = BusinessName, .tin = Tin, .locationName = LocationName, .address = Address, .district = District, .mrc = "00-0000-" & Uid})
    End Function
End Module
