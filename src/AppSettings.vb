Imports System.Configuration
Imports System.Globalization

''' <summary>
''' The program's settings, read once from the appSettings of its App.config. Colours are names or
''' #RRGGBB values.
''' </summary>
Module AppSettings
    Public MainBackgrColor As Color = ReadColor("MainBackgrColor")
    Public MainForeColor As Color = ReadColor("MainForeColor")
    Public ButtonBackColor As Color = ReadColor("ButtonBackColor")
    Public ButtonMouseOverBackColor As Color = ReadColor("ButtonMouseOverBackColor")
    Public WorkPanelColor As Color = ReadColor("WorkPanelColor")
    Public MaximizedWindows As Boolean = Main.CheckIfStringValueIsTrue(Read("MaximizedWindows"), False)
    Public LanguageIndex As Integer = Val(Read("LanguageIndex"))
    ''' <summary>
    ''' "0" barcode, "1" quantity, "2" article name.
    ''' </summary>
    Public IssueInvoiceStartFocus As String = Read("IssueInvoiceStartFocus")
    Public StoreCashdeskData As String = Read("StoreCashdeskData")
    Public CashierName As String = Read("CashierName")
    Public CashdeskNumber As String = Read("CashdeskNumber")

    Public RegistrationOwnerTin As String = Read("RegistrationOwnerTin")
    Public RegistrationExpirationDate As Date = ReadDate("RegistrationExpirationDate")
    Public RegistrationVipStatus As String = Read("RegistrationVipStatus")
    Private RegistrationKey As String = Read("RegistrationKey")
    Public AllowVipRegister As Boolean = Main.CheckIfStringValueIsTrue(Read("AllowVipRegister"), False)

    ' The fiscal device: the L-PFR address, the V-PFR URL with its certificate name and PAC, and
    ' whether invoices go to the V-PFR.
    Public LpfrAddress As String = Read("LpfrAddress")
    Public VpfrUrl As String = Read("VpfrUrl")
    Public CertName As String = Read("CertName")
    Public Pac As String = Read("Pac")
    Public UseVpfr As Boolean = Main.CheckIfStringValueIsTrue(Read("UseVpfr"), False)

    Private Function Read(key As String) As String
        Return If(ConfigurationManager.AppSettings(key), "")
    End Function

    Private Function ReadColor(key As String) As Color
        Return ColorTranslator.FromHtml(Read(key))
    End Function

    Private Function ReadDate(key As String) As Date
        Dim value As Date
        Date.TryParseExact(Read(key), "yyyy-MM-dd", CultureInfo.InvariantCulture, DateTimeStyles.None, value)
        Return value
    End Function

    ''' <summary>
    ''' Writes the key into the program's config file, adding it when missing.
    ''' </summary>
    Public Sub SetStringAppSetting(key As String, value As String)
        Dim config = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None)
        If config.AppSettings.Settings(key) Is Nothing Then
            config.AppSettings.Settings.Add(key, value)
        Else
            config.AppSettings.Settings(key).Value = value
        End If
        config.Save(ConfigurationSaveMode.Modified)
        ConfigurationManager.RefreshSection("appSettings")
    End Sub

    ''' <summary>
    ''' Stores a registration that LicencingForm has checked.
    ''' </summary>
    Public Function RegistrationUpdate(tin As String, expiration As Date, encryptedKey As String, vip As String) As Boolean
        SetStringAppSetting("RegistrationOwnerTin", tin)
        SetStringAppSetting("RegistrationExpirationDate", expiration.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture))
        SetStringAppSetting("RegistrationKey", encryptedKey)
        SetStringAppSetting("RegistrationVipStatus", vip)
        RegistrationOwnerTin = tin
        RegistrationExpirationDate = expiration.Date
        RegistrationKey = encryptedKey
        RegistrationVipStatus = vip
        Return True
    End Function

    ''' <summary>
    ''' True while the stored key decrypts to the stored PIB, expiry date (ddMMyyyy, 31129998 for a
    ''' permanent one) and VIP flag, as LicencingForm builds it, and the expiry date has not passed.
    ''' </summary>
    Public ReadOnly Property IsProgramRegistered As Boolean
        Get
            If RegistrationKey = "" OrElse RegistrationExpirationDate < Date.Today Then Return False
            Try
                Return SecurityOperations.GetDecryptedInfo(RegistrationKey) = RegistrationOwnerTin & RegistrationExpirationDate.ToString("ddMMyyyy", CultureInfo.InvariantCulture) & RegistrationVipStatus
            Catch ex As Exception
                Return False
            End Try
        End Get
    End Property
End Module
