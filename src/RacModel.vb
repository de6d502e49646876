''' <summary>
''' Two plain data holders with auto-implemented properties only, no logic or validation; unset
''' numbers stay zero, strings Nothing.
''' </summary>
Public Class RacIzvModel
    Public Property Sifra As String
    Public Property NazivArtikla As String
    Public Property Kolicina As Double
    Public Property Vrednost As Double
    Public Property Ukup As Double
End Class

''' <summary>
''' Holds an Integer, a String and a Double; neither class references the other.
''' </summary>
Public Class RacIzvPayModel
    Public Property IdPay As Integer
    Public Property NazivPay As String
    Public Property UkupPay As Double
End Class
