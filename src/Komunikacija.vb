' Wraps blocking HTTP calls to two services. The ESDC methods call the address in CardAdress with
' plain JSON requests. The VSDC methods call BaseUrl through a client that carries a PAC header
' and a client certificate found by CertName. Each public method first checks the constructor
' values, builds a new HttpClient, waits for the response and returns either the body or a Serbian
' error message as a string; the two availability checks return a Boolean instead. The shared
' IsSucceeded flag records how the last string-returning call ended, and hasCert is only valid
' right after GetRequestAndClientHandler has run.
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports System.IO
Imports System.Text
Imports System.Net
Imports System.Security.Cryptography.X509Certificates
Imports Newtonsoft.Json
Imports QRCoder

Public Class Komunikacija
    ''' <summary>
    ''' Base address for the ESDC calls. Paths such as "/status" are appended directly, so a
    ''' trailing slash here would produce a double slash in the request address.
    ''' </summary>
    Private CardAdress As String
    ''' <summary>
    ''' Base address for the VSDC calls, joined to endpoint paths the same way as CardAdress.
    ''' </summary>
    Private BaseUrl As String
    ''' <summary>
    ''' Subject name that GetCertificate searches for in the current user's personal certificate
    ''' store.
    ''' </summary>
    Private CertName As String
    ''' <summary>
    ''' Sent as the PAC header on every request made through GetRequestAndClientHandler.
    ''' </summary>
    Private Pac As String
    ''' <summary>
    ''' When not empty, sent as the RequestId header on invoice posts and used as the path segment
    ''' by both ReprintLast methods, which refuse to run without it.
    ''' </summary>
    Private UniqId As String
    ''' <summary>
    ''' Written by GetCertificate as a side effect, so VSDC methods may read it only after
    ''' GetRequestAndClientHandler has built their client.
    ''' </summary>
    Private hasCert As Boolean = False
    ''' <summary>
    ''' Shared by all instances, so it reflects whichever instance made the last string-returning
    ''' call. It becomes True whenever a response body was read, whatever the HTTP status code, and
    ''' False only when an exception was caught. The availability checks leave it unchanged.
    ''' </summary>
    Public Shared IsSucceeded As Boolean

    '########################################################################################
    Public Sub New(Optional CardAdress As String = "", Optional BaseUrl As String = "", Optional CertName As String = "", Optional Pac As String = "", Optional UniqId As String = "")
        ' Every argument defaults to an empty string, which the methods treat as not configured.
        ' VB compares a Nothing string as equal to "", so passing Nothing behaves the same way.
        Me.CardAdress = CardAdress
        Me.BaseUrl = BaseUrl
        Me.CertName = CertName
        Me.Pac = Pac
        Me.UniqId = UniqId
    End Sub

    '#########################################################################################
    Public Function ESDCGetEnviroment() As String

        ' Proveri da li je CardAdress
        If CardAdress = "" Then
            Return "Nije upisan put (PATH) do kartice, molim upišite put i probajte ponovo."
        End If

        ' Each call creates its own client, and the Using block below disposes it, so headers
        ' added to it never carry over to a later call.
        Dim client As HttpClient = New HttpClient()

        '###################################################################################
        client.DefaultRequestHeaders.Accept.Add(New MediaTypeWithQualityHeaderValue("application/json"))

        Using client
            Try
                ' Blocking on .Result makes the method synchronous. Failures arrive wrapped in an
                ' AggregateException, and its Message is what the catch returns.
                Dim response As HttpResponseMessage = client.GetAsync(CardAdress & "/environment-parameters").Result
                Dim Contenttask As Task(Of String) = response.Content.ReadAsStringAsync()
                Contenttask.Wait()
                Dim content As String = Contenttask.Result

                ' Reached for any HTTP status once the body is read, so a 404 or 500 response
                ' still counts as success and its body is returned unchanged.
                IsSucceeded = True

                Return content

            Catch ex As Exception
                IsSucceeded = False
                Return "Nešto nije u redu sa konekcijom: " & ex.Message
            End Try

        End Using

    End Function
    '####################################################################################
    Public Function ESDCStatus() As String

        ' Proveri da li je CardAdress
        If CardAdress = "" Then
            Return "Nije upisan put (PATH) do kartice. Molim upišite put i probajte ponovo."
        End If

        Dim client As HttpClient = New HttpClient()

        client.DefaultRequestHeaders.Accept.Add(New MediaTypeWithQualityHeaderValue("application/json"))

        Using client
            Try
                ' Same request, read and flag handling as the environment call, but against the
                ' /status path.
                Dim response As HttpResponseMessage = client.GetAsync(CardAdress & "/status").Result
                Dim Contenttask As Task(Of String) = response.Content.ReadAsStringAsync()
                Contenttask.Wait()
                Dim content As String = Contenttask.Result

                IsSucceeded = True

                Return content
            Catch ex As Exception
                IsSucceeded = False
                Return "Nešto nije u redu sa konekcijom: " & ex.Message
            End Try
        End Using

    End Function
    '#########################################################################################
    Public Function ESDCAvailable() As Boolean

        ' Proveri da li je CardAdress
        If CardAdress = "" Then
            Return False
        End If

        Dim client As HttpClient = New HttpClient()

        client.DefaultRequestHeaders.Accept.Add(New MediaTypeWithQualityHeaderValue("application/json"))

        Using client

            Try
                ' Only HTTP 200 counts as available; any other status returns False with no
                ' message.
                Dim response As HttpResponseMessage = client.GetAsync(CardAdress & "/attention").Result

                If response.StatusCode = HttpStatusCode.OK Then
                    Return True
                Else
                    Return False
                End If

            Catch ex As Exception
                ' A connection failure shows a warning dialog and then falls through to the final
                ' Return False.
                TransMessageBox.Show("L-PFR ne daje odgovor.", "ESIR upozorenje", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try

        End Using
        Return False
    End Function
    '########################################################################################
    Public Function ESDCVerifyPin(pin As String) As String

        ' Proveri da li je CardAdress
        If CardAdress = "" Then
            Return "Nije upisan put (PATH) do kartice, molim upišite put i probajte ponovo."
        End If

        ' Proveri za pin
        If pin = "" Then
            ' A Nothing pin also stops here, because VB compares Nothing as equal to "".
            Return "Molim upišite PIN"
        End If
        ' Exactly four characters are required: "1234" passes, while "123" and "12345" are
        ' rejected. The characters are not checked to be digits.
        If pin.Length <> 4 Then
            Return "PIN treba da ima 4 karaktera"
        End If

        Dim client As HttpClient = New HttpClient()
        client.DefaultRequestHeaders.Accept.Add(New MediaTypeWithQualityHeaderValue("application/json"))

        ' The PIN text itself is the body, labelled application/json with no further wrapping.
        Dim content As HttpContent = New StringContent(pin, Encoding.UTF8, "application/json")

        Using client
            Try
                Dim response As HttpResponseMessage = client.PostAsync(CardAdress & "/pin", content).Result
                Dim Contenttask As Task(Of String) = response.Content.ReadAsStringAsync()
                Contenttask.Wait()
                Dim contentresp As String = Contenttask.Result
                IsSucceeded = True
                Return contentresp
            Catch ex As Exception
                IsSucceeded = False
                Return "Nešto nije u redu sa konekcijom: " & ex.Message
            End Try
        End Using
    End Function
    '########################################################################################################################################################################

    Public Function ESDCInvoice(model As RacunModel) As String

        ' Proveri da li je CardAdress
        If CardAdress = "" Then
            Return "Nije upisan put (PATH) do kartice. Molim upišite put i probajte ponovo."
        End If

        Dim client As HttpClient = New HttpClient()

        client.DefaultRequestHeaders.Accept.Add(New MediaTypeWithQualityHeaderValue("application/json"))

        ' dodajem REQUEST ID
        If UniqId <> "" Then
            ' Added only when UniqId is set. The same value is what ESDCReprintLast later puts in
            ' its request path.
            client.DefaultRequestHeaders.Add("RequestId", UniqId)
        End If

        ' The string form of the model from Pomocnik.ConvertToString becomes the body, sent with
        ' an application/json content type.
        Dim jsonstring As String = Pomocnik.ConvertToString(model)

        Dim content As HttpContent = New StringContent(jsonstring, Encoding.UTF8, "application/json")

        Using client
            Try
                Dim response As HttpResponseMessage = client.PostAsync(CardAdress & "/invoices", content).Result
                Dim Contenttask As Task(Of String) = response.Content.ReadAsStringAsync()
                Contenttask.Wait()
                Dim contentresp As String = Contenttask.Result

                IsSucceeded = True
                Return contentresp
            Catch ex As Exception
                IsSucceeded = False
                ' Exceptions thrown through .Result arrive wrapped in an AggregateException, so
                ' the inner exception's message is preferred because it describes the underlying
                ' network or HTTP error.
                If ex.InnerException IsNot Nothing Then
                    Return "Nešto nije u redu sa konekcijom: " & ex.InnerException.Message
                End If
                Return "Nešto nije u redu sa konekcijom: " & ex.Message
            End Try
        End Using
    End Function
    '####################################################################################################################################################################
    Public Function ESDCReprintLast() As String

        ' Proveri da li je CardAdress
        If CardAdress = "" Then
            Return "Nije upisan put (PATH) do kartice, molim upišite put i probajte ponovo."
        End If

        ' Proveri da li je upisan ID
        If UniqId = "" Then
            Return "ID nije upisan, ovaj servis se ne može koristiti."
        End If

        Dim client As HttpClient = New HttpClient()

        '###################################################################################
        client.DefaultRequestHeaders.Accept.Add(New MediaTypeWithQualityHeaderValue("application/json"))

        Using client
            Try
                ' With UniqId "abc" the request goes to CardAdress followed by "/invoices/abc".
                Dim response As HttpResponseMessage = client.GetAsync(CardAdress & "/invoices/" & UniqId).Result
                Dim Contenttask As Task(Of String) = response.Content.ReadAsStringAsync()
                Contenttask.Wait()
                Dim content As String = Contenttask.Result

                IsSucceeded = True
                Return content

            Catch ex As Exception
                IsSucceeded = False
                Return "Nešto nije u redu sa konekcijom ili ID nije ispravan: " & ex.Message
            End Try
        End Using

    End Function
    '###########################################################################################################################################
    '###########################################################################################################################################
    '###########################################################################################################################################
    '###########################################################################################################################################
    Public Function VSDCEnviroment() As String

        ' Proveri da li imaš sve za uspešan poziv
        If BaseUrl = "" Or CertName = "" Or Pac = "" Then
            ' Or evaluates all three comparisons, and any empty value returns before a client is
            ' built or the certificate store is searched.
            Return "Fali URL ili ime sertifikata ili PAC. Molim da ih proverite i probate ponovo."
        End If

        ' Building the client runs GetCertificate, which sets hasCert. The check below depends on
        ' this order and would read a stale value if placed first.
        Dim client As HttpClient = GetRequestAndClientHandler()

        If hasCert = False Then
            Return "Ne mogu da nađem vaš sertifikat. Molim proverite da li ste ga ispravno instalirali ili upisali tačno ime."
        End If

        Using client
            Try
                Dim response As HttpResponseMessage = client.GetAsync(BaseUrl & "/environment-parameters").Result
                Dim Contenttask As Task(Of String) = response.Content.ReadAsStringAsync()
                Contenttask.Wait()
                Dim content As String = Contenttask.Result

                IsSucceeded = True
                Return content
            Catch ex As Exception
                IsSucceeded = False
                Return "Imamo problem, proverite URL i PAC: " & ex.Message
            End Try
        End Using
    End Function
    '###########################################################################################################################################
    '###########################################################################################################################################
    Public Function VSDCStatus() As String

        ' Proveri da li imaš sve za uspešan poziv
        If BaseUrl = "" Or CertName = "" Or Pac = "" Then
            Return "Fali URL ili ime sertifikata ili PAC. Molim da ih proverite i probate ponovo."
        End If

        ' Same order as the environment call: the client is built first so that hasCert is current
        ' when it is checked.
        Dim client As HttpClient = GetRequestAndClientHandler()

        If hasCert = False Then
            Return "Ne mogu da nađem vaš sertifikat, molim proverite da li ste ga ispravno instalirali i ispravno upisali ime."
        End If

        Using client
            Try
                Dim response As HttpResponseMessage = client.GetAsync(BaseUrl & "/status").Result
                Dim Contenttask As Task(Of String) = response.Content.ReadAsStringAsync()
                Contenttask.Wait()
                Dim content As String = Contenttask.Result

                IsSucceeded = True

                Return content
            Catch ex As Exception
                IsSucceeded = False
                Return "Imamo problem, proverite URL i PAC: " & ex.Message
            End Try
        End Using
    End Function
    '###########################################################################################################################################
    '###########################################################################################################################
    Public Function VSDCAvaible() As Boolean

        ' Proveri da li imaš sve za uspešan poziv
        If BaseUrl = "" Or CertName = "" Or Pac = "" Then
            Return False
        End If

        Dim client As HttpClient = GetRequestAndClientHandler()

        If hasCert = False Then
            Return False
        End If

        Using client
            Try
                ' Any exception, including a rejected certificate, returns False silently, whereas
                ' ESDCAvailable shows a dialog in that case.
                Dim response As HttpResponseMessage = client.GetAsync(BaseUrl & "/attention").Result

                If response.StatusCode = HttpStatusCode.OK Then
                    Return True
                Else
                    Return False
                End If

            Catch ex As Exception
                Return False
            End Try
        End Using
    End Function
    '###########################################################################################################################################
    '###########################################################################################################################################
    Public Function VSDCInvoice(model As RacunModel) As String
        ' Proveri da li imaš sve za uspešan poziv
        If BaseUrl = "" Or CertName = "" Or Pac = "" Then
            Return "Fali URL ili ime sertifikata ili PAC. Molim da ih proverite i probate ponovo."
        End If

        Dim client As HttpClient = GetRequestAndClientHandler()

        ' The body is prepared from the model exactly as in ESDCInvoice, but it is posted to
        ' BaseUrl with the PAC header and certificate attached.
        Dim jsonstring As String = Pomocnik.ConvertToString(model)

        Dim content As HttpContent = New StringContent(jsonstring, Encoding.UTF8, "application/json")

        ' The header goes on this call's own client, so RequestId is attached to this single post
        ' only.
        If UniqId <> "" Then
            client.DefaultRequestHeaders.Add("RequestId", UniqId)
        End If

        If hasCert = False Then
            Return "Ne mogu da nađem vaš sertifikat, molim proverite da li ste ga ispravno instalirali i tačno upisali ime."
        End If

        Using client
            Try
                Dim response As HttpResponseMessage = client.PostAsync(BaseUrl & "/invoices", content).Result
                Dim Contenttask As Task(Of String) = response.Content.ReadAsStringAsync()
                Contenttask.Wait()
                Dim contentresp As String = Contenttask.Result

                IsSucceeded = True
                Return contentresp
            Catch ex As Exception
                IsSucceeded = False
                Return "Imamo problem, proverite URL i PAC: " & ex.Message
            End Try
        End Using
    End Function
    '#################################################################################################################################################
    Public Function VSDCReprintLast() As String
        ' Proveri da li imaš sve za uspešan poziv
        If BaseUrl = "" Or CertName = "" Or Pac = "" Then
            Return "Fali URL ili ime sertifikata ili PAC. Molim da ih proverite i probate ponovo."
        End If

        ' Proveri da li je upisan ID
        If UniqId = "" Then
            Return "ID nije upisan, ovaj servis je nemoguće koristiti."
        End If

        Dim client As HttpClient = GetRequestAndClientHandler()

        If hasCert = False Then
            Return "Ne mogu da nađem vaš sertifikat, molim proverite da li ste ispravno instalirali i tačno upisali ime."
        End If

        Using client
            Try
                ' As in ESDCReprintLast, UniqId "abc" produces BaseUrl followed by
                ' "/invoices/abc", sent with the PAC header and the client certificate.
                Dim response As HttpResponseMessage = client.GetAsync(BaseUrl & "/invoices/" & UniqId).Result
                Dim Contenttask As Task(Of String) = response.Content.ReadAsStringAsync()
                Contenttask.Wait()
                Dim contentResp As String = Contenttask.Result

                IsSucceeded = True
                Return contentResp
            Catch ex As Exception
                IsSucceeded = False
                Return "Imamo problem, proverite URL i PAC: " & ex.Message
            End Try
        End Using
    End Function
    '#########################################################################################################################################################################################
    Private Function GetRequestAndClientHandler() As HttpClient

        ' The certificate lookup happens inside CreatHandler, so every VSDC call searches the
        ' store again and refreshes hasCert.
        Dim httpClientHandler As HttpClientHandler = CreatHandler()
        Dim client = New HttpClient(httpClientHandler)
        client.DefaultRequestHeaders.Accept.Add(New MediaTypeWithQualityHeaderValue("application/json"))
        ' PAC goes on the default headers, so every request sent through this client carries it.
        client.DefaultRequestHeaders.Add("PAC", Pac)

        Return client
    End Function
    '##################################################################################################################################################
    Private Function CreatHandler() As HttpClientHandler
        Dim httpClientHandler As HttpClientHandler = New HttpClientHandler()
        Dim certificate = GetCertificate()

        ' Manual mode presents only the certificates placed in ClientCertificates. When none is
        ' found the collection stays empty, and callers stop on hasCert being False.
        httpClientHandler.ClientCertificateOptions = ClientCertificateOption.Manual
        If certificate IsNot Nothing Then
            httpClientHandler.ClientCertificates.Add(certificate)
        End If

        Return httpClientHandler
    End Function
    '########################################################################################################################################
    Private Function GetCertificate() As X509Certificate2

        ' Searches the current user's personal (My) store, not the machine store.
        Dim store = New X509Store(StoreName.My, StoreLocation.CurrentUser)
        store.Open(OpenFlags.OpenExistingOnly)
        store.Open(OpenFlags.ReadOnly)

        ' FindBySubjectName matches CertName as a substring of the subject. Passing True keeps
        ' only certificates that pass validation, so an expired certificate is not returned.
        Dim certificatesFound As X509Certificate2Collection = store.Certificates.Find(
      X509FindType.FindBySubjectName, CertName, True)

        ' When several certificates match, the first one is used. The count alone decides hasCert
        ' for the caller.
        If certificatesFound.Count > 0 Then
            hasCert = True
            Return certificatesFound(0)
        End If

        hasCert = False
        Return Nothing

    End Function

End Class
