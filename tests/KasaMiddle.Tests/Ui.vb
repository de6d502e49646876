Imports System.Diagnostics
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test helpers: answers the program's modal dialogs, starts the device stand-in and gives each
''' test a new database.
''' </summary>
Public Module Ui
    ''' <summary>
    ''' Runs action while each modal dialog that opens gets the next answer: a button's text to
    ''' click, or an Action(Of Form) that handles the dialog. Returns the captions of the dialogs.
    ''' </summary>
    Public Function Answering(action As Action, ParamArray answers() As Object) As List(Of String)
        Dim captions As New List(Of String)
        Dim pending As New Queue(Of Object)(answers)
        Dim seen As New HashSet(Of Form)
        Using timer As New Windows.Forms.Timer With {.Interval = 50}
            AddHandler timer.Tick,
                Sub()
                    Dim dialog = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal AndAlso f.Visible AndAlso Not seen.Contains(f))
                    If dialog Is Nothing OrElse pending.Count = 0 Then Return
                    seen.Add(dialog)
                    captions.Add(dialog.Text)
                    Dim answer = pending.Dequeue()
                    If TypeOf answer Is String Then
                        FindButton(dialog, CStr(answer)).PerformClick()
                    Else
                        CType(answer, Action(Of Form))(dialog)
                    End If
                End Sub
            timer.Start()
            action()
            timer.Stop()
        End Using
        Return captions
    End Function

    Public Function FindButton(parent As Control, text As String) As Button
        For Each c As Control In parent.Controls
            If TypeOf c Is Button AndAlso c.Text = text Then Return CType(c, Button)
            Dim inner = FindButton(c, text)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Lets the form's pending events run.
    ''' </summary>
    Public Sub Pump(Optional milliseconds As Integer = 200)
        Dim until = Date.Now.AddMilliseconds(milliseconds)
        While Date.Now < until
            Application.DoEvents()
            Thread.Sleep(10)
        End While
    End Sub

    ''' <summary>
    ''' A new, empty database (the stand-in makes it from the schema on first use), with or without
    ''' the Klijenti table of version 3.
    ''' </summary>
    Public Sub NewDatabase(Optional withClients As Boolean = True)
        File.Delete("MidlDatabase.accdb")
        Main.ClientTableUpdated = withClients AndAlso Answering(Sub() Assert.True(New SQLControl().DbUpgradeToVersion3()), "Yes", "OK").Count = 2
    End Sub

    Private Device As Process

    ''' <summary>
    ''' Starts the fiscal device stand-in once, on the port of the LpfrAddress setting.
    ''' </summary>
    Public Sub StartDevice()
        If Device IsNot Nothing Then Return
        Device = Process.Start(New ProcessStartInfo("mono", $"FiscalDevice.exe {New Uri(AppSettings.LpfrAddress).Port}") With {.UseShellExecute = False})
        AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() Device.Kill()
        For i = 1 To 50
            If New Komunikacija(AppSettings.LpfrAddress).ESDCStatus().StartsWith("{") Then Return
            Thread.Sleep(100)
        Next
    End Sub
End Module
