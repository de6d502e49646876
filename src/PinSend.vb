' Collects a PIN in a digits-only text box and hands it to the owning sales form's SendPin,
' together with the communication object, when OK is pressed. The reply is reduced to its digits,
' and that four-character key decides the outcome: success closes with OK, one key allows retries
' up to five, and every other key closes with Abort. Par and Kom must be set before OK is clicked.
' The caller reads the result from DialogResult, which is OK, Cancel or Abort.
Imports System.Text
Imports System.Text.RegularExpressions

Public Class PinSend
    'Ova klasa služi za unos i slanje PIN koda

    Public Par As Main 'formular prodaje
    ''' <summary>
    ''' Passed unchanged to Par.SendPin on every OK click.
    ''' </summary>
    Public Kom As Komunikacija 'dll za komunikaciju

    ''' <summary>
    ''' Counts only replies of 2100 during this form instance; a new instance starts again from
    ''' zero.
    ''' </summary>
    Private PinCounter As Integer = 0 'Broj neuspelih unosa PIN-a

    'Filtriranje ukucanih karaktera, dopušta se unos samo brojeva
    Private Sub TxtPin_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtPin.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            'Fokusira dugme OK kada je pritisnut Enter
            BtnOk.Focus()
        End If

        Dim r As Regex = New Regex("[0-9]")
        ' Backspace passes through. Any other key that is not a single digit is swallowed,
        ' including Enter.
        If Asc(e.KeyChar) <> Keys.Back Then
            ' char code for back space
            If r.Matches(e.KeyChar.ToString()).Count <> 1 Then
                e.Handled = True
            End If
        End If
    End Sub

    'Prevod teksta na forms-ovima
    Private Sub PinSend_Load(sender As Object, e As EventArgs) Handles Me.Load

        Text = TextConversion.Translate("Provera PIN koda", Nothing)
        PinTitle.Text = TextConversion.Translate("Unos PIN koda", Nothing)
        EnterPinLabel.Text = TextConversion.Translate("Ukucajte PIN", Nothing)
        WarningLabel.Text = TextConversion.Translate("5 pogrešnih pokušaja će blokirati vašu karticu.", Nothing)
        BtnOk.Text = TextConversion.Translate("OK", Nothing)
        BtnCancel.Text = TextConversion.Translate("Odustani", Nothing)

    End Sub

    ''' <summary>
    ''' Colours and focus are applied on Shown, after Load has already set the translated texts.
    ''' </summary>
    Private Sub PinSend_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        SetColors()
        TxtPin.Focus()
    End Sub

    ' Setovanje boja
    Private Sub SetColors()

        BackColor = AppSettings.WorkPanelColor
        PanelNaslov.BackColor = AppSettings.MainBackgrColor
        PanelBtns.BackColor = AppSettings.MainBackgrColor

        BtnOk.BackColor = AppSettings.ButtonBackColor
        BtnOk.FlatAppearance.MouseOverBackColor = AppSettings.ButtonMouseOverBackColor
        BtnCancel.BackColor = AppSettings.ButtonBackColor
        BtnCancel.FlatAppearance.MouseOverBackColor = AppSettings.ButtonMouseOverBackColor
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click

        DialogResult = DialogResult.Cancel
        Close()
    End Sub

    'Izdvajanje samo cifara iz teksta
    Public Function GetNumeric(ByVal value As String) As String
        Dim result As New StringBuilder()
        For i As Integer = 0 To value.Length - 1
            If (IsNumeric(value.Chars(i))) Then
                result.Append(value.Chars(i))
            End If
        Next
        Return result.ToString()
    End Function

    ''' <summary>
    ''' Awaiting the delay returns control to the message loop, so the minimize takes effect before
    ''' the synchronous SendPin call runs.
    ''' </summary>
    Private Async Function PrepareForWindowsHelloAsync() As Task

        ' Minimizuje prozor i kratko sačeka
        WindowState = FormWindowState.Minimized
        Await Task.Delay(150)

    End Function

    Private Async Sub BtnOk_Click(sender As Object, e As EventArgs) Handles BtnOk.Click

        ' BtnOk carries no DialogResult (one set on it would close the dialog after this handler,
        ' even during a wrong-PIN retry), and the form's is reset to None here.
        DialogResult = Windows.Forms.DialogResult.None

        ' Only a minimum length is enforced: "123" is rejected, while "12345" is sent as it is.
        If TxtPin.Text.Length < 4 Then
            TransMessageBox.Show("PIN kod se sastoji od četiri cifara.", "Nevalidan unos", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else

            Await PrepareForWindowsHelloAsync()

            Dim PinKey As String

            ' SendPin is not awaited, so it runs on the UI thread while the form stays minimized.
            PinKey = GetNumeric(Par.SendPin(TxtPin.Text, Kom))

            ' The window is restored and activated after every reply, including replies that close
            ' the form right away.
            WindowState = FormWindowState.Normal
            Activate()

            Dim ErrMsg As String
            ErrMsg = Environment.NewLine + "Aplikacija će se zatvoriti."

            If PinKey = "0100" Then
                DialogResult = DialogResult.OK
                Close()

            ElseIf PinKey = "2100" Then
                PinCounter += 1
                ' The limit is reached on the fifth 2100 reply: the counter goes 1 through 4 with
                ' warnings, and 5 closes the form with Abort.
                If PinCounter > 4 Then
                    TransMessageBox.Show("Pogrešili ste 5 puta PIN kod " & vbCrLf & "Vaša kartica je blokirana. " & ErrMsg, "Opomena", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    DialogResult = DialogResult.Abort
                    Close()
                Else
                    TransMessageBox.Show("Pogrešan PIN " & vbCrLf & " ukucan: " & PinCounter & " puta od 5", "Opomena", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' After a wrong PIN the box is cleared and the form stays open for another
                    ' attempt.
                    TxtPin.Text = ""
                    TxtPin.Focus()
                End If
            ElseIf PinKey = "2110" Then
                TransMessageBox.Show("Vaša kartica je blokirana " & vbCrLf & ErrMsg, "Opomena", MessageBoxButtons.OK, MessageBoxIcon.Error)
                DialogResult = DialogResult.Abort
                Close()
            ElseIf PinKey = "2210" Then
                TransMessageBox.Show("Vaša kartica je napunjena, molim vas ispraznite je " & vbCrLf & ErrMsg, "Opomena", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                DialogResult = DialogResult.Abort
                Close()
            ElseIf PinKey = "2220" Then
                TransMessageBox.Show("L-PFR ne može da komunicira sa bezbednostnim elementom " & vbCrLf & ErrMsg, "Opomena", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                DialogResult = DialogResult.Abort
                Close()
            Else
                ' Any unmatched key, including an empty one, is shown as a number and ends the
                ' dialog with Abort.
                TransMessageBox.Show("Odgovor sa servera broj " & PinKey, "Odgovor servera", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                DialogResult = DialogResult.Abort
                Close()
            End If
        End If

    End Sub

End Class
