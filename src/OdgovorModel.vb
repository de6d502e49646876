''' <summary>
''' Holds the fields of one signed invoice as plain properties with no behavior: counters and their
''' extension, the invoice number, the verification URL and QR code, journal text, signer and
''' signature, the total amount, and business and location details. The nested TaxItem gives a
''' per-category tax amount with its rate, label and category name. Its categoryType is Integer,
''' while the status models store categoryType as String. taxItems stays Nothing until assigned.
''' </summary>
Public Class OdgovorModel
    Public Property requestedBy As String
    Public Property sdcDateTime As String
    Public Property invoiceCounter As String
    Public Property invoiceCounterExtension As String
    Public Property invoiceNumber As String
    Public Property taxItems As List(Of TaxItem)
    Public Property verificationUrl As String
    Public Property verificationQRCode As String
    Public Property journal As String
    Public Property messages As String
    Public Property signedBy As String
    Public Property encryptedInternalData As String
    Public Property signature As String
    Public Property totalCounter As Integer
    Public Property transactionTypeCounter As Integer
    Public Property totalAmount As Double
    Public Property taxGroupRevision As Integer
    Public Property businessName As String
    Public Property tin As String
    Public Property locationName As String
    Public Property address As String
    Public Property district As String
    Public Property mrc As String

    Public Class TaxItem

        Public Property categoryType As Integer
        Public Property label As String
        Public Property amount As Double
        Public Property rate As Double
        Public Property categoryName As String
    End Class

End Class
