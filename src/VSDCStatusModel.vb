''' <summary>
''' Repeats the three-level tax-rate nesting of ESDCStatusModel with only the date-time, languages,
''' uid, API and tax-rate fields. Its nested classes are distinct types from the ESDC ones despite
''' identical shapes, so a value from one model cannot be assigned to the other without copying
''' field by field.
''' </summary>
Public Class VSDCStatusModel
    Public Property sdcDateTime As String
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
