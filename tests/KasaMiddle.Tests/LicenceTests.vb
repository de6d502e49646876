Public Class LicenceTests
    <Fact>
    Public Sub SplashShowsTitleVersionAndCopyright()
        Dim splash As New SplashScreen
        splash.Show()
        Assert.Equal({"KasaMiddle", "Verzija 2.3", "Copyright © ZalvoLix d.o.o."}, {splash.ApplicationTitle.Text, splash.Version.Text, splash.Copyright.Text})
        splash.Close()
    End Sub

    <Fact>
    Public Sub UnregisteredProgramRefusesAWrongKeyAndStaysInDemo()
        Dim about As New OProgram
        about.Show()
        ' Lets the form's pending events run before its labels are read.
        Pump()
        Assert.Equal("nije registrovan (Demo)", about.RegDateLabel.Text)
        Assert.Equal("499/2.3 (LTS)", about.Version.Text)
        Assert.True(about.RegisterButton.Visible)
        ' The Action closes the dialog the button opens, and the single caption shows exactly one
        ' dialog appeared.
        Assert.Equal({"Registracija"}, Answering(Sub() about.RegisterButton.PerformClick(), CType(Sub(f As Form) f.Close(), Action(Of Form))))
        Dim form As New LicencingForm
        form.Show()
        Pump()
        form.TinTextBox.Text = "12345"
        form.BtnOk.PerformClick()
        Assert.Equal(Color.Pink, form.TinTextBox.BackColor)
        form.TinTextBox.Text = "123456789"
        form.BtnOk.PerformClick()
        ' A nine-digit TIN gets past its check, so the still-empty key box is flagged next.
        Assert.Equal(Color.Pink, form.TxtKey.BackColor)
        form.TxtKey.Text = "ABCDE-12345-FGHIJ-67890"
        ' The wrong key brings up one dialog, which is answered with its OK button.
        Assert.Equal({"Nevalidna registracija"}, Answering(Sub() form.BtnOk.PerformClick(), "OK"))
        form.Close()
        Assert.False(AppSettings.IsProgramRegistered)
        Assert.True(about.RegisterButton.Visible)
        about.Close()
    End Sub
End Class
