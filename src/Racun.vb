''' <summary>
''' Plain data classes for an invoice: this header class holds strings, two enum-typed fields, an
''' options object and lists of payments and items, each built from the small classes below.
''' </summary>
Public Class RacunModel
	Public Property dateAndTimeOfIssue As String
	Public Property cashier As String
	Public Property buyerId As String
	Public Property buyerCostCenterId As String
	Public Property invoiceType As InvoiceType
	Public Property transactionType As TransactionType
	''' <summary>
	''' The payment and item lists start empty rather than Nothing, so callers can Add to them
	''' directly; options stays Nothing until assigned.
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
	''' Without an As clause, this property is typed Object and starts as a two-element String
	''' array.
	''' </summary>
	Public Property omitQRCodeGen = {"0", "1"}
	Public Property omitTextualRepresentation = {"0", "1"}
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
	''' Also typed Object, so using it as a list needs a cast or late binding.
	''' </summary>
	Public Property labels = New List(Of String)
	Public Property totalAmount As Double
End Class
