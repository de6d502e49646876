' An about dialog that shows translated captions, the application version and the current
' registration state, and offers a registration button. Load sets up the form while it is fully
' transparent. Shown applies the AppSettings colours, fills every caption, fills the registration
' labels from AppSettings, makes the form visible and then calls RegCheck. RegCheck controls only
' whether RegisterButton is visible, and it runs again after the licensing dialog closes.
Imports System.Globalization

Public Class OProgram

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub OProgram_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The form stays invisible until Shown has applied the colours and translated texts, so
        ' the untranslated designer defaults never flash on screen.
        Me.Opacity = 0

        ScreenSetup.Initialize(Me, 0.6D, 0.6D)

        ' The link covers the first 16 characters of LinkLabel1's text, and its LinkData is the
        ' target that LinkLabel1_LinkClicked later opens.
        LinkLabel1.Links.Add(0, 16, "https://www.esir.example")

    End Sub

    Private Sub OProgram_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        ' Set colors
        SetColors()

        ' Translate Texts
        Me.Text = TextConversion.Translate("O programu ESIR", Nothing)

        BtnClose.Text = TextConversion.Translate("OK", Nothing)
        RegisterButton.Text = TextConversion.Translate("Registracija", Nothing)
        TitleLabel.Text = TextConversion.Translate("Elektronski Sistem Izdavanja Računa (ESIR)", Nothing)
        CompanyLabel.Text = TextConversion.Translate("ZalvoLix d.o.o.", Nothing)
        HqLocationLabel.Text = TextConversion.Translate("Subotica", Nothing)
        RegNameLabel.Text = TextConversion.Translate("Registrovani naziv:", Nothing)
        RegNumLabel.Text = TextConversion.Translate("Broj registracije:", Nothing)
        VersionLabel.Text = TextConversion.Translate("Verzija:", Nothing)
        Version.Text = "499/" & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & " (LTS)"

        V1CreatorLabel.Text = TextConversion.Translate("Osnovni kod (v1.0):", Nothing)
        V1CreatorNameLabel.Text = TextConversion.Translate("Milan Milić", Nothing)

        DirectorLabel.Text = TextConversion.Translate("Projekt menadžer:", Nothing)
        DirectorNameLabel.Text = TextConversion.Translate("Petar Petrović", Nothing)

        ProgrammerLabel.Text = TextConversion.Translate("Reprogramiranje (v1.1+):", Nothing)
        ProgrammerNameLabel.Text = TextConversion.Translate("Jovan Jovanović", Nothing)

        DesignerLabel.Text = "Cover " & TextConversion.Translate("i", Nothing) & " logo " & TextConversion.Translate("dizajn:", Nothing)
        DesignerNameLabel.Text = TextConversion.Translate("Ana Anić", Nothing)

        RegisteredLabel.Text = TextConversion.Translate("Vaša registracija:", Nothing)
        RegTinLabel.Text = TextConversion.Translate("Registrovan za PIB:", Nothing)

        ' The date text, the owner TIN and the VIP marker are set only here, once per Shown, and
        ' are not refreshed after re-registration.
        If AppSettings.IsProgramRegistered = True Then

            Dim regd As String
            ' An expiration before the far cutoff shows the prefix plus the date in dd.MM.yyyy
            ' with the invariant culture. A date at or past the cutoff is treated as non-expiring
            ' and shows the "trajna" text.
            If AppSettings.RegistrationExpirationDate < #12/31/9998# Then
                regd = TextConversion.Translate("važi do ", Nothing) & AppSettings.RegistrationExpirationDate.ToString("dd.MM.yyyy", CultureInfo.InvariantCulture)
            Else
                regd = TextConversion.Translate("trajna", Nothing)

            End If
            RegDateLabel.Text = regd
            RegisteredTinLabel.Text = AppSettings.RegistrationOwnerTin
            RegisteredTinLabel.Visible = True

            RegDateLabel.ForeColor = Color.LightGreen

            ' Only the exact string "1" shows the VIP label. Any other value leaves the label in
            ' its designer state.
            If AppSettings.RegistrationVipStatus = "1" Then
                VipLabel.Text = "VIP"
                VipLabel.Visible = True
            End If


        Else
            RegDateLabel.Text = TextConversion.Translate("nije registrovan (Demo)", Nothing)
            RegisteredTinLabel.Text = ""
            RegisteredTinLabel.Visible = False

            RegDateLabel.ForeColor = Color.Yellow

            VipLabel.Text = ""
            VipLabel.Visible = False
        End If

        ' The form is revealed only after every caption, colour and registration label has been
        ' set.
        Me.Opacity = 100

        ' Check registration expiration
        Call RegCheck()

        ' set Focus to the OK button
        BtnClose.Focus()

    End Sub

    ' === Set Colors
    Private Sub SetColors()
        BackColor = AppSettings.MainBackgrColor
        ForeColor = AppSettings.MainForeColor

        BtnClose.BackColor = AppSettings.ButtonBackColor
        BtnClose.FlatAppearance.MouseOverBackColor = AppSettings.ButtonMouseOverBackColor

        TableLayoutPanel.BackColor = AppSettings.MainBackgrColor

        RegisterButton.BackColor = AppSettings.ButtonBackColor
        RegisterButton.FlatAppearance.MouseOverBackColor = AppSettings.ButtonMouseOverBackColor

    End Sub

    ''' <summary>
    ''' Compares the expiration with today plus 14 days. For example, an expiration exactly 14 days
    ''' away is not later than the check date, so the button shows, while one 15 days away hides it.
    ''' An unregistered program always shows the button.
    ''' </summary>
    Private Sub RegCheck()

        Dim regExpCheckDate As Date

        If AppSettings.IsProgramRegistered = True Then

            ' expiration 14 days or less
            regExpCheckDate = Date.Today.AddDays(14)

            If AppSettings.RegistrationExpirationDate > regExpCheckDate Then
                ' more than 14 days to expire, so hide the Registration Button
                RegisterButton.Visible = False
            Else
                ' 2 weeks or less to expire
                ' show Registration Button
                RegisterButton.Visible = True
            End If

        Else
            ' not registered show Registration
            RegisterButton.Visible = True
        End If

    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        System.Diagnostics.Process.Start(e.Link.LinkData.ToString())
    End Sub

    Private Sub RegisterButton_Click(sender As Object, e As EventArgs) Handles RegisterButton.Click

        ' A new licensing form is created on each click, and ShowDialog blocks until the user
        ' closes it.
        Dim regform As New LicencingForm

        regform.ShowDialog()

        ' Runs again so the button reflects any registration made in the dialog, although the
        ' labels filled in Shown keep their old values.
        RegCheck()

    End Sub

End Class
