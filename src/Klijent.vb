''' <summary>
''' Holds one client's Id, Naziv, Adresa, Pib and Mbr. ClearData sets Id to -1 and empties the four
''' strings. Clone returns a new Klijent with the same five values, so later assignments to either
''' object leave the other unchanged.
''' </summary>
Public Class Klijent
    Public Property Id As Integer
    Public Property Naziv As String
    Public Property Adresa As String
    Public Property Pib As String
    Public Property Mbr As String

    Public Sub ClearData()
        Id = -1
        Naziv = String.Empty
        Adresa = String.Empty
        Pib = String.Empty
        Mbr = String.Empty
    End Sub

    Public Function Clone() As Klijent
        Dim newClient = New Klijent
        With newClient
            .Id = Id
            .Naziv = Naziv
            .Adresa = Adresa
            .Pib = Pib
            .Mbr = Mbr
        End With
        Return newClient
    End Function

End Class
