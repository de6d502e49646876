Imports Newtonsoft.Json

Public Class Pomocnik
    ''' <summary>
    ''' The JSON body that Komunikacija posts to the fiscal device.
    ''' </summary>
    Public Shared Function ConvertToString(model As RacunModel) As String
        Return JsonConvert.SerializeObject(model)
    End Function
End Class
