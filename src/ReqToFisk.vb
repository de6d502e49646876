Imports System.Web
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Security.Permissions
Imports System.Net.Mail
Imports System.Windows
Imports System.Web.Mail
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports System.Security
''' <summary>
''' Plain data holder for one request: header values, then the payment and item lists; it has no
''' logic, so any checks or rounding belong to whoever fills or reads it.
''' </summary>
Public Class ReqToFisk
    Public Property cashier As String

    Public Property dateAndTimeOfIssue As String
    Public Property buyerId As String
    Public Property buyerCostCenterId As String
    Public Property invoiceType As Integer
    Public Property transactionType As Integer
    Public Property invoiceNumber As String
    ''' <summary>
    ''' Starts as an empty string rather than Nothing, unlike the other string properties here, so
    ''' it is present even when never set.
    ''' </summary>
    Public Property referentDocumentNumber As String = ""
    Public Property referentDocumentDT As String
    Public Property print As Integer
    Public Property reprint As Integer
    Public Property fromAvans As Double
    Public Property cashBack As Double
    ''' <summary>
    ''' Both lists are created with the object, so callers can Add to them at once without a null
    ''' check.
    ''' </summary>
    Public Property payment As New List(Of paymentModel)
    Public Property item As New List(Of art)
    Public Class paymentModel
        Public Property amount As Double
        Public Property paymentType As Integer
    End Class
    Public Class art
        Public Property GTIN As String = ""
        Public Property name As String
        Public Property quantity As Double
        Public Property unitPrice As Double
        Public Property labels As New List(Of String)
        ''' <summary>
        ''' Stored separately; nothing here ties it to quantity times unitPrice.
        ''' </summary>
        Public Property totalAmount As Double
    End Class

End Class
