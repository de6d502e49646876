Imports System.Diagnostics
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test helpers: answers the program's modal dialogs, starts the device stand-in and gives each
''' test a new database.
''' </summary>
Public Module Ui
    ''' <summary>
    ''' Runs action while each modal dialog that comes on top gets the next answer: a button's text
    ''' to click, or an Action(Of Form) that handles the dialog. A dialog is answered again only
    ''' after another one has been. Returns the captions of the dialogs answered.
    ''' </summary>
    Public Function Answering(action As Action, ParamArray answers() As Object) As List(Of String)
        Dim captions As New List(Of String)
        Dim pending As New Queue(Of Object)(answers)
        Dim lastHandled As Form = Nothing
        Using timer As New Windows.Forms.Timer With {.Interval = 50}
            AddHandler timer.Tick,
                Sub()
                    Dim dialog = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
                    If dialog Is Nothing OrElse dialog Is lastHandled OrElse pending.Count = 0 Then Return
                    lastHandled = dialog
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

    ''' <summary>
    ''' Starts a fiscal device stand-in (PIN 1234) for address, by default the LpfrAddress setting,
    ''' and points that setting at it. Without a PIN the device is unlocked first.
    ''' </summary>
    Public Sub StartDevice(Optional address As String = Nothing, Optional unlocked As Boolean = True)
        address = If(address, Configuration.ConfigurationManager.AppSettings("LpfrAddress"))
        AppSettings.LpfrAddress = address
        Dim kom As New Komunikacija(address)
        If kom.ESDCStatus().StartsWith("{") Then Return
        Dim device = Process.Start(New ProcessStartInfo("mono", $"FiscalDevice.exe {New Uri(address).Port}") With {.UseShellExecute = False})
        AddHandler AppDomain.CurrentDomain.DomainUnload, Sub() device.Kill()
        For i = 1 To 150
            If kom.ESDCStatus().StartsWith("{") Then Exit For
            Thread.Sleep(100)
        Next
        If unlocked Then kom.ESDCVerifyPin("1234")
    End Sub

    ''' <summary>
    ''' Opens the invoice screen from Main's button, as the cashier does, past the demo notice.
    ''' </summary>
    Public Function OpenInvoiceScreen(main As Main) As ManualniRacun
        Answering(Sub() main.BtnRacun.PerformClick(), "OK")
        Pump()
        Return Application.OpenForms.OfType(Of ManualniRacun)().Last()
    End Function

    ''' <summary>
    ''' The text of the newest printed receipt, once it holds expected (at most 20 seconds).
    ''' </summary>
    Public Function ReceiptText(after As Date, expected As String) As String
        Dim folder = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        Dim text = ""
        For i = 1 To 100
            Dim latest = If(Directory.Exists(folder), New DirectoryInfo(folder).GetFiles("*.pdf").Where(Function(f) f.LastWriteTime >= after).OrderBy(Function(f) f.LastWriteTime).LastOrDefault(), Nothing)
            If latest IsNot Nothing Then
                Dim pdftotext = Process.Start(New ProcessStartInfo("pdftotext", $"""{latest.FullName}"" -") With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True, .StandardOutputEncoding = System.Text.Encoding.UTF8})
                text = pdftotext.StandardOutput.ReadToEnd()
                If text.Contains(expected) Then Exit For
            End If
            Threading.Thread.Sleep(200)
        Next
        Return text
    End Function

End Module

Public Module Keys
    ''' <summary>
    ''' Raises the control's KeyPress for key, as typing it does.
    ''' </summary>
    Public Sub Press(control As Control, key As Char)
        GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(control, {New KeyPressEventArgs(key)})
    End Sub

    ''' <summary>
    ''' Raises the control's Click, as a mouse click does.
    ''' </summary>
    Public Sub Click(control As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(control, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Fills a file dialog's name box and presses its Save or Open button.
    ''' </summary>
    Public Function ChooseFile(fileName As String) As Action(Of Form)
        Return Sub(dialog As Form)
                   Dim box = AllControls(dialog).OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown AndAlso c.GetType() Is GetType(ComboBox))
                   box.Text = fileName
                   AllControls(dialog).OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = "Save" OrElse b.Text.Replace("&", "") = "Open").PerformClick()
               End Sub
    End Function

    Public Function AllControls(parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function
End Module
