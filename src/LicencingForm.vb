' Registers the program. The user enters a company tax number, either an expiry date or a
' permanent licence, an optional VIP flag, and a registration key. On OK the form rebuilds the
' expected readable key from those inputs through SecurityOperations and compares it with the
' typed key. Only on a match does it store the registration through
' AppSettings.RegistrationUpdate. The permanent and VIP checkboxes clear each other, so a VIP
' registration always carries a picked date.
Imports System.Globalization
Imports System.Text.RegularExpressions

Public Class LicencingForm

    Private Sub LicencingForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The form stays transparent until Shown has applied colours and translated captions, and
        ' Shown then restores opacity.
        Opacity = 0
        If AppSettings.MaximizedWindows Then
            WindowState = FormWindowState.Maximized
        Else
            ScreenSetup.Initialize(Me, 0.5D, 0.5D)
        End If

        ' BtnOk_Click reads the VIP flag only while this box is visible, so without this setting
        ' vipString stays "0".
        If AppSettings.AllowVipRegister Then VipCheckBox.Visible = True

    End Sub
    Private Sub LicencingForm_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        SetColors()

        Text = TextConversion.Translate("Registracija", Nothing)
        RegTitleLabel.Text = TextConversion.Translate("Registracija programa", Nothing)
        TinLabel.Text = TextConversion.Translate("PIB vaše firme", Nothing)
        ExpirDateLabel.Text = TextConversion.Translate("Datum dospeća", Nothing)
        ExpirDatePermCheckBox.Text = TextConversion.Translate("Trajna", Nothing)
        ActionDescriptionLabel.Text = TextConversion.Translate("Vaš registracioni ključ", Nothing)

        BtnOk.Text = TextConversion.Translate("OK", Nothing)

        ' The expiry can be set from today up to five years ahead and defaults to one year from
        ' today.
        ExpirDateTimePicker.MinDate = Date.Today
        ExpirDateTimePicker.MaxDate = Date.Today.AddYears(5)
        ExpirDateTimePicker.Value = Date.Today.AddYears(1)

        ' When the tax number is already filled in, focus goes straight to the key field.
        If TinTextBox.Text.Length > 0 Then
            TxtKey.Focus()
        Else
            TinTextBox.Focus()
        End If
        Opacity = 100
    End Sub
    Private Sub SetColors()

        BackColor = AppSettings.WorkPanelColor
        PanelNaslov.BackColor = AppSettings.MainBackgrColor
        PanelBtn.BackColor = AppSettings.MainBackgrColor
        BtnOk.BackColor = AppSettings.ButtonBackColor
        BtnOk.FlatAppearance.MouseOverBackColor = AppSettings.ButtonMouseOverBackColor

    End Sub
    Private Sub BtnOk_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        ' pozivamo metode za generisanje prevedenog poslovnog ključa.

        If TinTextBox.Text.Length < 9 Then
            ' Fewer than nine characters are rejected, and because TextChanged strips non-digits
            ' this means fewer than nine digits. The next key press in the box clears the pink
            ' highlight.
            TinTextBox.BackColor = Color.Pink
            TinTextBox.Focus()
            Exit Sub
        End If
        If String.IsNullOrEmpty(TxtKey.Text) Then
            TxtKey.BackColor = Color.Pink
            TxtKey.Focus()
            Exit Sub
        End If

        Dim expirationDateString As String
        Dim expirationDate As Date
        Dim vipString = "0"
        ' The date part is always eight ddMMyyyy digits. For a permanent licence the fixed string
        ' matches the stored date. For example, tax number 123456789, permanent, with the VIP box
        ' hidden, produces the key input "123456789311299980".
        If ExpirDatePermCheckBox.Checked = False Then
            expirationDateString = ExpirDateTimePicker.Value.ToString("ddMMyyyy", CultureInfo.InvariantCulture)
            expirationDate = ExpirDateTimePicker.Value
        Else
            expirationDateString = "31129998"
            expirationDate = #12/31/9998#
        End If
        If VipCheckBox.Visible Then
            If VipCheckBox.Checked Then vipString = "1"
        End If

        ' Get the encrypted and translated key from the license key
        Dim validateEncKey = SecurityOperations.GetEncryptedKey(TinTextBox.Text & expirationDateString & vipString)
        ' Generate a readable registration key from our encrypted registration key
        Dim validateRegKey = SecurityOperations.GetReadableKey(validateEncKey)
        ' If the two readable keys match then information is valid
        If TxtKey.Text <> validateRegKey Then
            TransMessageBox.Show("Pogrešna kombinacija PIB-a i registracionog ključa. Ako ste izgubili ključ kontaktirajte proizvođača.", "Nevalidna registracija",
                                    MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ResetFields()
            Exit Sub
        End If

        ' The stored key is the encrypted form, not the readable key the user typed. If the update
        ' fails, the fields are cleared for another try.
        If AppSettings.RegistrationUpdate(TinTextBox.Text, expirationDate, validateEncKey, vipString) Then
            TransMessageBox.Show("Registracija uspešna. Hvala na poverenju.", "Uspešna registracija",
                                        MessageBoxButtons.OK, MessageBoxIcon.Information)
            Close()
        Else
            TransMessageBox.Show("Došlo je do greške tokom pokušaja registracije.", "Neuspešna registracija",
                                    MessageBoxButtons.OK, MessageBoxIcon.Error)
            ResetFields()
        End If

    End Sub
    Private Sub ResetFields()
        ' A read-only tax number is kept, so the user only has to re-enter the key.
        If TinTextBox.ReadOnly = False Then TinTextBox.Text = ""
        TxtKey.Text = ""
        TinTextBox.Focus()
    End Sub

    Private Sub TinTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TinTextBox.KeyPress
        TinTextBox.BackColor = Color.WhiteSmoke
        ' Digits and control keys such as Backspace get through, and every other key is swallowed.
        If Not Char.IsNumber(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar) Then e.Handled = True
    End Sub
    Private Sub TinTextBox_TextChanged(sender As Object, e As EventArgs) Handles TinTextBox.TextChanged
        ' Pasted text bypasses KeyPress, so it is cleaned here; for example "12-34 5" becomes
        ' "12345". Reassigning Text raises this event again, but the second pass finds nothing to
        ' strip.
        Dim rgx As New Regex("[^\d]")
        TinTextBox.Text = rgx.Replace(TinTextBox.Text, "")
    End Sub
    ' Needs to validate that ONLY valid characters are entered.
    Private Sub TxtKey_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtKey.KeyPress

        ' Letters are upper-cased as they are typed. Only letters, digits, hyphens and control
        ' keys are accepted.
        e.KeyChar = UCase(e.KeyChar)
        e.Handled = Not (Char.IsLetterOrDigit(e.KeyChar) Or e.KeyChar = "-" Or Char.IsControl(e.KeyChar))

    End Sub

    Private Sub ExpirDatePermCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles ExpirDatePermCheckBox.CheckedChanged
        DatePickerAvailablity()
    End Sub
    Private Sub DatePickerAvailablity()
        If ExpirDatePermCheckBox.Checked = False Then
            ExpirDateTimePicker.CustomFormat = "dd.MM.yyyy"
            ExpirDateTimePicker.Enabled = True
        Else
            ' A single-space custom format blanks the shown date while the picker is disabled. The
            ' picker keeps its value, but BtnOk_Click ignores it when permanent is checked.
            ExpirDateTimePicker.CustomFormat = " "
            ExpirDateTimePicker.Enabled = False
            VipCheckBox.Checked = False
        End If
    End Sub
    Private Sub VipCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles VipCheckBox.CheckedChanged
        ' This mirrors DatePickerAvailablity, so VIP and permanent can never both be checked.
        If VipCheckBox.Checked Then ExpirDatePermCheckBox.Checked = False
    End Sub
End Class
