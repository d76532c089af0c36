''' <summary>
''' The program's settings, kept with SaveSetting under the product's name.
''' </summary>
Public Module SettingsStore

    ''' <summary>
    ''' Every key lives in this one section under Application.ProductName, so a different product
    ''' name starts from the defaults.
    ''' </summary>
    Private Const Section As String = "Settings"

    ''' <summary>
    ''' GetSetting gives back defaultValue for a key never written, and that is where each getter
    ''' below gets its default.
    ''' </summary>
    Private Function Read(ByVal key As String, ByVal defaultValue As String) As String
        Return GetSetting(Application.ProductName, Section, key, defaultValue)
    End Function

    ''' <summary>
    ''' Every value is stored as text through CStr: Booleans become "True" or "False" and the check
    ''' date becomes its tick count, which the getters turn back with CBool and CLng.
    ''' </summary>
    Private Sub Write(ByVal key As String, ByVal value As Object)
        SaveSetting(Application.ProductName, Section, key, CStr(value))
    End Sub

    Public Function GetSendToTray() As Boolean
        ' CBool takes the stored "True" or "False", and also numeric text; any other text put into
        ' the store makes it throw InvalidCastException.
        Return CBool(Read("SendToTray", "False"))
    End Function

    Public Sub SetSendToTray(ByVal value As Boolean)
        Write("SendToTray", value)
    End Sub

    ''' <summary>
    ''' Weekly checks and the welcome screen default to on, while the other Boolean settings default
    ''' to off.
    ''' </summary>
    Public Function GetEnableWeeklyUpdateChecks() As Boolean
        Return CBool(Read("EnableWeeklyUpdateChecks", "True"))
    End Function

    Public Sub SetEnableWeeklyUpdateChecks(ByVal value As Boolean)
        Write("EnableWeeklyUpdateChecks", value)
    End Sub

    Public Function GetLastCheckDate() As Date
        ' With the default "0" ticks this is Date.MinValue, so a check that never ran looks as old
        ' as possible; a stored tick count rebuilds the same instant, without its Kind.
        Return New Date(CLng(Read("LastCheckDate", "0")))
    End Function

    Public Sub SetLastCheckDate(ByVal value As Date)
        Write("LastCheckDate", value.Ticks)
    End Sub

    Public Function ShowWelcome() As Boolean
        Return CBool(Read("ShowWelcome", "True"))
    End Function

    Public Sub SetShowWelcome(ByVal value As Boolean)
        Write("ShowWelcome", value)
    End Sub

    Public Function GetKindleEmail() As String
        Return Read("KindleEmail", String.Empty)
    End Function

    Public Sub SetKindleEmail(ByVal value As String)
        Write("KindleEmail", value)
    End Sub

    Public Function GetUseSMTPMail() As Boolean
        Return CBool(Read("UseSMTPMail", "False"))
    End Function

    Public Sub SetUseSMTPMail(ByVal value As Boolean)
        Write("UseSMTPMail", value)
    End Sub

    Public Function GetMailServer() As String
        Return Read("MailServer", String.Empty)
    End Function

    Public Sub SetMailServer(ByVal value As String)
        Write("MailServer", value)
    End Sub

    Public Function GetMailPort() As String
        ' The port is kept and returned as text, with "25" when nothing was saved.
        Return Read("MailPort", "25")
    End Function

    Public Sub SetMailPort(ByVal value As String)
        Write("MailPort", value)
    End Sub

    Public Function GetMailUseSSL() As Boolean
        Return CBool(Read("MailUseSSL", "False"))
    End Function

    Public Sub SetMailUseSSL(ByVal value As Boolean)
        Write("MailUseSSL", value)
    End Sub

    Public Function GetMailRequiresAuth() As Boolean
        Return CBool(Read("MailRequiresAuth", "False"))
    End Function

    Public Sub SetMailRequiresAuth(ByVal value As Boolean)
        Write("MailRequiresAuth", value)
    End Sub

    Public Function GetMailUsername() As String
        Return Read("MailUsername", String.Empty)
    End Function

    Public Sub SetMailUsername(ByVal value As String)
        Write("MailUsername", value)
    End Sub

    Public Function GetMailPassword() As String
        Return Read("MailPassword", String.Empty)
    End Function

    Public Sub SetMailPassword(ByVal value As String)
        Write("MailPassword", value)
    End Sub

    Public Function GetGoogleUsername() As String
        Return Read("GoogleUsername", String.Empty)
    End Function

    Public Sub SetGoogleUsername(ByVal value As String)
        Write("GoogleUsername", value)
    End Sub

    Public Function GetGooglePassword() As String
        Return Read("GooglePassword", String.Empty)
    End Function

    Public Sub SetGooglePassword(ByVal value As String)
        Write("GooglePassword", value)
    End Sub

    Public Function GetProxyAddress() As String
        ' Empty means no proxy, and SignInForm.CreateClient then builds the client without one;
        ' Proxy refuses any non-empty text that WebProxy cannot take before it gets here.
        Return Read("ProxyAddress", String.Empty)
    End Function

    Public Sub SetProxyAddress(ByVal value As String)
        Write("ProxyAddress", value)
    End Sub

End Module
