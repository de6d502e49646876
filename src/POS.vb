''' <summary>
''' Defines the data objects for an invoice, with its payments, items and options, that Komunikacija
''' turns into the body of invoice posts. All of them are public auto-properties.
''' </summary>
Public Class RacunModel
    Public Property dateAndTimeOfIssue As String
    Public Property cashier As String
    Public Property buyerId As String
    Public Property buyerCostCenterId As String
    Public Property invoiceType As InvoiceType
    Public Property transactionType As TransactionType
    ''' <summary>
    ''' Payments and items start as empty lists, so callers can Add to them without creating the
    ''' list first.
    ''' </summary>
    Public Property payment As New List(Of PaymentModel)
    Public Property invoiceNumber As String
    Public Property referentDocumentNumber As String
    Public Property referentDocumentDT As String
    Public Property options As InlineModel
    Public Property items As New List(Of Item)

End Class

Public Class InlineModel
    ''' <summary>
    ''' Both options default to the same two-element string array and are typed as Object, so a
    ''' value of another type can be assigned.
    ''' </summary>
    Public Property omitQRCodeGen As Object = New String() {"0", "1"}
    Public Property omitTextualRepresentation As Object = New String() {"0", "1"}

End Class

Public Class PaymentModel
    Public Property amount As Double
    Public Property paymentType As Integer

End Class

Public Class Item
    Public Property GTIN As String
    Public Property name As String
    Public Property quantity As Double
    Public Property unitPrice As Double
    ''' <summary>
    ''' Typed as Object but starts as an empty list of strings.
    ''' </summary>
    Public Property labels As Object = New List(Of String)
    Public Property totalAmount As Double

End Class
