''' <summary>
''' Shows an about dialog with translated product, contact and credit text, the current registration
''' state, and a way to register. Load only hides the form and attaches the link target. Shown then
''' applies theme colors, fills every label through TextConversion.Translate, and reads the
''' AppSettings registration values before making the form visible again. RegCheck decides whether
''' the register button appears. It runs once on Shown and again after the licensing dialog closes,
''' so the button reflects any registration change made there.
''' </summary>
Public Class OProgram

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub OProgram_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' this will disable the visibility of the form when loading
        Me.Opacity = 0.000
        ' Makes the first 16 characters of the label text clickable and stores the address as
        ' LinkData, which the click handler later reads.
        LinkLabel1.Links.Add(0, 16, "https://www.nord.example")
    End Sub

    Private Sub OProgram_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Colors are applied first, while the form is still transparent, so it never appears in
        ' default colors.
        SetColors()
        Me.Text = TextConversion.Translate("O programu ESIR", Nothing)
        BtnClose.Text = TextConversion.Translate("OK", Nothing)
        RegisterButton.Text = TextConversion.Translate("Registracija", Nothing)
        TitleLabel.Text = TextConversion.Translate("Elektronski Sistem Izdavanja Računa (ESIR)", Nothing)
        CompanyLabel.Text = TextConversion.Translate("Nordika d.o.o.", Nothing)
        HqLocationLabel.Text = TextConversion.Translate("Novi Grad", Nothing)
        RegNameLabel.Text = TextConversion.Translate("Registrovani naziv:", Nothing) & " Nord_Kasa_Pos"
        RegNumLabel.Text = TextConversion.Translate("Broj registracije:", Nothing) & " 000-000-00-00000/0000-0000"
        ' The version is appended as major and minor only; for example, version 2.5 gives the
        ' translated prefix followed by "499/2.5".
        VersionLabel.Text = TextConversion.Translate("Verzija:", Nothing) & "499/" & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor
        CreatorLabel.Text = TextConversion.Translate("Programiranje (v1.0): Jovan Jovanović", Nothing)
        DirectorLabel.Text = TextConversion.Translate("Projekt menadžer: Milan Milić", Nothing)
        ProgrammerLabel.Text = TextConversion.Translate("Reprogramiranje i redizajn (v2.0+): Petar Petrović", Nothing)
        ' Only the connecting word and the trailing part are translated; "Cover" and "logo" stay
        ' as written.
        DesignerLabel.Text = "Cover " & TextConversion.Translate("i", Nothing) & " logo " & TextConversion.Translate("dizajn: Ana Anić", Nothing)
        Bu1Label.Text = TextConversion.Translate("PJ 'CENTAR', Glavna 1, Novi Grad", Nothing)
        Bu1TelMobLabel.Text = TextConversion.Translate("Tel: 011/000-001, 011/000-002  Mobil: 060/000-0001, 060/000-0002", Nothing)
        Bu1EmailLabel.Text = TextConversion.Translate("Email:", Nothing) & " office@nord.example, info@nord.example, direktor@mail.example"
        Bu2Label.Text = TextConversion.Translate("PJ 'ISTOK', Dunavska 2, Stari Grad", Nothing)
        Bu2TelMobLabel.Text = TextConversion.Translate("Tel: 011/000-003    Mobil: 060/000-0003", Nothing)
        Bu2EmailLabel.Text = TextConversion.Translate("Email:", Nothing) & " pj2@nord.example"

        ' Registration Stuff
        If AppSettings.IsProgramRegistered = True Then

            ' registered demo label
            Dim s As String
            Dim ds As New DateTime(9998, 12, 31, 0, 0, 0) ' used to verify the expiration date
            ' Expiration dates before the fixed cutoff are shown as an end date; any date at or
            ' after it is treated as a permanent license.
            If AppSettings.RegistrationExpirationDate < ds Then
                ' Invariant culture keeps the dotted day.month.year format regardless of the
                ' machine's regional settings.
                s = TextConversion.Translate("do ", Nothing) & AppSettings.RegistrationExpirationDate.ToString("dd.MM.yyyy", System.Globalization.CultureInfo.InvariantCulture)
            Else
                s = TextConversion.Translate("trajnom licencom", Nothing)
            End If

            RegisteredLabel.Text = "(" & TextConversion.Translate("Registrovan ", Nothing) & s & ")"
            RegisteredTinLabel.Text = TextConversion.Translate("PIB: ", Nothing) & AppSettings.RegistrationOwnerTin
            RegisteredTinLabel.Visible = True
            RegisteredLabel.ForeColor = Color.LightGreen
            ' VIP status is compared as the string "1"; any other value leaves VipLabel in its
            ' designer state.
            If AppSettings.RegistrationVipStatus = "1" Then
                VipLabel.Text = "VIP"
                VipLabel.Visible = True
            End If
        Else
            RegisteredLabel.Text = TextConversion.Translate("(Demo)", Nothing)
            RegisteredTinLabel.Text = ""
            RegisteredTinLabel.Visible = False
            RegisteredLabel.ForeColor = Color.Yellow
            VipLabel.Text = ""
            VipLabel.Visible = False
        End If

        ' Restores visibility after all text and registration state are filled in, undoing the
        ' zero opacity set during Load.
        Me.Opacity = 100

        RegCheck()

        ' sets the focus to the OK button
        BtnClose.Focus()
    End Sub

    Private Sub SetColors()
        Me.BackColor = AppSettings.MainBackgrColor
        Me.ForeColor = AppSettings.MainForeColor

        BtnClose.BackColor = AppSettings.ButtonBackColor
        BtnClose.FlatAppearance.MouseOverBackColor = AppSettings.ButtonMouseOverBackColor

        PanelContent.BackColor = AppSettings.MainBackgrColor

        RegisterButton.BackColor = AppSettings.ButtonBackColor
        RegisterButton.FlatAppearance.MouseOverBackColor = AppSettings.ButtonMouseOverBackColor
    End Sub

    Private Sub RegCheck()
        If AppSettings.IsProgramRegistered = True Then
            ' The button stays hidden only when expiry is more than 14 days away; for example, an
            ' expiry exactly 14 days from today is not greater, so the button is shown.
            If AppSettings.RegistrationExpirationDate > DateTime.Today.AddDays(14) Then
                RegisterButton.Visible = False
            Else
                RegisterButton.Visible = True
            End If
        Else
            ' Demo installations always get the register button.
            RegisterButton.Visible = True
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        System.Diagnostics.Process.Start(e.Link.LinkData.ToString())
    End Sub

    Private Sub RegisterButton_Click(sender As Object, e As EventArgs) Handles RegisterButton.Click
        Dim f As New LicencingForm
        f.ShowDialog()
        ' Rechecks after the modal dialog closes so the button hides if registration was extended
        ' there.
        RegCheck()
    End Sub
End Class
