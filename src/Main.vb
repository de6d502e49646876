Imports Newtonsoft.Json
Imports QRCoder

''' <summary>
''' The main window: its buttons open the program's screens, and it joins the invoice screen to the
''' fiscal device (L-PFR, or V-PFR when AppSettings.UseVpfr is on).
''' </summary>
Public Class Main
    ''' <summary>
    ''' True once the Klijenti table exists; client functions stay off without it.
    ''' </summary>
    Public Shared ClientTableUpdated As Boolean
    ''' <summary>
    ''' The client printed on the next receipt. It is never Nothing; an empty one prints no client.
    ''' </summary>
    Public Shared CurrentClient As New Klijent
    ''' <summary>
    ''' The RequestId of the last invoice sent, under which a reprint fetches it again.
    ''' </summary>
    Private LastRequestId As String = ""

    Shared Sub New()
        CurrentClient.ClearData()
    End Sub

    ''' <summary>
    ''' "True" (any case) and "1" are True, other text False, and an empty value gives default.
    ''' </summary>
    Public Shared Function CheckIfStringValueIsTrue(value As String, [default] As Boolean) As Boolean
        If String.IsNullOrWhiteSpace(value) Then Return [default]
        Return value.Trim() = "1" OrElse value.Trim().Equals("True", StringComparison.OrdinalIgnoreCase)
    End Function

    Private Sub Main_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        BackColor = AppSettings.MainBackgrColor
        ForeColor = AppSettings.MainForeColor
        Text = My.Application.Info.Title & " " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor
        For Each btn As Button In ButtonsPanel.Controls
            btn.Text = Translate(btn.Text)
            btn.BackColor = AppSettings.ButtonBackColor
            btn.FlatAppearance.MouseOverBackColor = AppSettings.ButtonMouseOverBackColor
        Next
        ClientTableUpdated = New SQLControl().DbUpgradeToVersion3()
        BtnKlijenti.Enabled = ClientTableUpdated
    End Sub

    Private Function NewKom(Optional requestId As String = "") As Komunikacija
        Return New Komunikacija(AppSettings.LpfrAddress, AppSettings.VpfrUrl, AppSettings.CertName, AppSettings.Pac, requestId)
    End Function

    ''' <summary>
    ''' The device's tax labels, one "X-description" entry per label. Asks for the PIN when the L-PFR
    ''' wants one, and gives Nothing when it is not entered. A device that does not answer gives no
    ''' labels.
    ''' </summary>
    Private Function ReadTaxLabels() As List(Of String)
        Dim labels As New List(Of String)
        Dim kom = NewKom()
        Dim rates As Object = Nothing
        If AppSettings.UseVpfr Then
            If kom.VSDCAvaible() Then rates = JsonConvert.DeserializeObject(Of VSDCStatusModel)(kom.VSDCStatus()).currentTaxRates
        ElseIf kom.ESDCAvailable() Then
            Dim status = JsonConvert.DeserializeObject(Of ESDCStatusModel)(kom.ESDCStatus())
            If status.isPinRequired Then
                Using pin As New PinSend With {.Par = Me, .Kom = kom}
                    Dim result = pin.ShowDialog()
                    ' PinSend has told the user that the application closes.
                    If result = DialogResult.Abort Then Close()
                    If result <> DialogResult.OK Then Return Nothing
                End Using
            End If
            rates = status.currentTaxRates
        End If
        If rates IsNot Nothing Then
            For Each category In rates.taxCategories
                For Each taxRate In category.taxRates
                    labels.Add(taxRate.label & "-" & category.name & " " & taxRate.rate & "%")
                Next
            Next
        End If
        Return labels
    End Function

    Public Function SendPin(pin As String, Kom As Komunikacija) As String
        Return Kom.ESDCVerifyPin(pin)
    End Function

    ''' <summary>
    ''' Fiscalizes Req (or, with reprint = 1, fetches the last invoice again), stores a new invoice
    ''' in Racuni and prints the receipt. A reply without an invoice number is shown and gives False.
    ''' </summary>
    Public Function FromManualRac(Req As ReqToFisk) As Boolean
        Dim model = ToRacunModel(Req)
        Dim response As String
        If Req.reprint = 1 Then
            Dim kom = NewKom(LastRequestId)
            response = If(AppSettings.UseVpfr, kom.VSDCReprintLast(), kom.ESDCReprintLast())
        Else
            LastRequestId = Guid.NewGuid().ToString()
            Dim kom = NewKom(LastRequestId)
            response = If(AppSettings.UseVpfr, kom.VSDCInvoice(model), kom.ESDCInvoice(model))
        End If

        Dim reply As OdgovorModel = Nothing
        Try
            reply = JsonConvert.DeserializeObject(Of OdgovorModel)(response)
        Catch ex As Exception
        End Try
        If reply Is Nothing OrElse String.IsNullOrEmpty(reply.invoiceNumber) Then
            TransMessageBox.Show(response, "ESIR upozorenje", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If

        If Req.reprint <> 1 Then
            Call New MidlDatabaseDataSetTableAdapters.RacuniTableAdapter().Insert(Pomocnik.ConvertToString(model), response, Date.Now,
                reply.invoiceNumber, reply.totalAmount, reply.invoiceCounterExtension, reply.journal)
        End If
        If Req.print = 1 Then Print(model, reply, Req)
        Return True
    End Function

    Private Shared Function ToRacunModel(Req As ReqToFisk) As RacunModel
        Dim model As New RacunModel With {
            .dateAndTimeOfIssue = Req.dateAndTimeOfIssue, .cashier = Req.cashier, .buyerId = Req.buyerId,
            .buyerCostCenterId = Req.buyerCostCenterId, .invoiceType = CType(Req.invoiceType, InvoiceType),
            .transactionType = CType(Req.transactionType, TransactionType), .invoiceNumber = Req.invoiceNumber,
            .referentDocumentNumber = Req.referentDocumentNumber, .referentDocumentDT = Req.referentDocumentDT}
        For Each pay In Req.payment
            model.payment.Add(New PaymentModel With {.amount = pay.amount, .paymentType = pay.paymentType})
        Next
        For Each art In Req.item
            model.items.Add(New Item With {.GTIN = art.GTIN, .name = art.name, .quantity = art.quantity,
                            .unitPrice = art.unitPrice, .labels = art.labels, .totalAmount = art.totalAmount})
        Next
        Return model
    End Function

    ''' <summary>
    ''' Prints the receipt, with the QR code of its verification URL, on the default printer.
    ''' </summary>
    Private Sub Print(model As RacunModel, reply As OdgovorModel, Req As ReqToFisk)
        Using generator As New QRCodeGenerator, data = generator.CreateQrCode(reply.verificationUrl, QRCodeGenerator.ECCLevel.M), code As New QRCode(data)
            Try
                Call New RacunPrintDoc(model, reply, code.GetGraphic(3), Req.fromAvans, Req.cashBack, CurrentClient).Print()
            Catch ex As Exception
                TransMessageBox.Show(ex.Message, "Štampa", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End Using
    End Sub

    Private Sub BtnRacun_Click(sender As Object, e As EventArgs) Handles BtnRacun.Click
        Dim labels = ReadTaxLabels()
        If labels Is Nothing Then Return
        Dim frm As New ManualniRacun With {.Par = Me, .IsVirtual = AppSettings.UseVpfr, .LabelHelper = labels,
            .AktLabel = String.Concat(labels.Select(Function(l) l.Split("-"c)(0)))}
        If CheckIfStringValueIsTrue(AppSettings.StoreCashdeskData, True) Then
            frm.TxtNazivRadnika.Text = AppSettings.CashierName
            frm.TxtBrKasa.Text = AppSettings.CashdeskNumber
        End If
        frm.Show()
    End Sub

    Private Sub BtnArtikli_Click(sender As Object, e As EventArgs) Handles BtnArtikli.Click
        Dim labels = ReadTaxLabels()
        If labels IsNot Nothing Then Call New SifarShow With {.Tarifs = labels, .FromMan = False}.Show()
    End Sub

    Private Sub BtnKlijenti_Click(sender As Object, e As EventArgs) Handles BtnKlijenti.Click
        Call New ClientsShow().Show()
    End Sub

    Private Sub BtnRacuni_Click(sender As Object, e As EventArgs) Handles BtnRacuni.Click
        Call New DataForm().Show()
    End Sub

    Private Sub BtnIzvestaj_Click(sender As Object, e As EventArgs) Handles BtnIzvestaj.Click
        Call New IzvestajChoice().Show()
    End Sub

    Private Sub BtnOProgramu_Click(sender As Object, e As EventArgs) Handles BtnOProgramu.Click
        Call New OProgram().ShowDialog()
    End Sub
End Class
