''' <summary>
''' Holds a status snapshot as plain mutable properties with no logic: PIN and audit flags,
''' date-time and version strings, device identity fields, supported languages and tax rates. Tax
''' rates nest three levels, where each TaxRates group has a validity start and group id and owns
''' categories, and each category lists TaxRate entries pairing a numeric rate with a label.
''' currentTaxRates holds one group and allTaxRates a list of the same type. Every list property
''' stays Nothing until assigned.
''' </summary>
Public Class ESDCStatusModel

    Public Property isPinRequired As Boolean
    Public Property auditRequired As Boolean
    Public Property sdcDateTime As String
    Public Property lastInvoiceNumber As String
    Public Property protocolVersion As String
    Public Property hardwareVersion As String
    Public Property softwareVersion As String
    Public Property mssc As List(Of String)
    Public Property gsc As List(Of String)
    Public Property deviceSerialNumber As String
    Public Property make As String
    Public Property model As String
    Public Property supportedLanguages As List(Of String)
    Public Property uid As String
    Public Property taxCoreApi As String
    Public Property currentTaxRates As TaxRates
    Public Property allTaxRates As List(Of TaxRates)

    Public Class TaxRates
        Public Property validFrom As String
        Public Property groupId As Integer
        Public Property taxCategories As List(Of TaxCategorie)

        Public Class TaxCategorie
            Public Property name As String
            Public Property categoryType As String
            Public Property taxRates As List(Of TaxRate)
            Public Property orderId As Integer

            Public Class TaxRate
                Public Property rate As Double
                Public Property label As String
            End Class
        End Class
    End Class
End Class
