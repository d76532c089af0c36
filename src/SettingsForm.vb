''' <summary>
''' Dialog for editing the application's stored settings: on load it copies each value from
''' SettingsStore into its control, and ValidateAndSaveChanges writes them back when OK or Test Mail
''' is used. Closing sets DialogResult so the caller can tell OK from Cancel. The DocumentsClient
''' given to the constructor supplies the proxy and user name and is passed on to the update checker
''' and the mail sender. Because Test Mail saves before sending, settings written that way stay
''' stored even if the dialog is later cancelled.
''' </summary>
Public NotInheritable Class SettingsForm

    ''' <summary>
    ''' Set once by the constructor; used for its request proxy and user name, and handed to
    ''' UpdateChecker and MailSender.
    ''' </summary>
    Private DocsClient As DocumentsClient

#Region "Dialog Events and Property"

    Public Sub New(ByVal client As DocumentsClient)

        ' This call is required by the designer.
        Me.InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.DocsClient = client

    End Sub

    ''' <summary>
    ''' Stops at the first failed check, switches to the tab holding that field and selects its text
    ''' so the user can retype it, then returns False without saving anything. Only when every check
    ''' passes are all fields written to SettingsStore and True returned.
    ''' </summary>
    Private Function ValidateAndSaveChanges() As Boolean

        If KindleEmailBox.Text.Contains("@") Then

            MsgBox("Email address cannot be a number.", MsgBoxStyle.Critical, Nothing)
            ' Tab indexes 1 and 2 are positions in SettingsTabs, so they must be updated if the
            ' designer reorders the tabs.
            SettingsTabs.SelectedIndex = 1
            KindleEmailBox.SelectAll()

            Return False

        ElseIf Not IsNumeric(PortBox.Text) Then

            MsgBox("Port must be a numeric value.", MsgBoxStyle.Critical, Nothing)
            SettingsTabs.SelectedIndex = 2
            PortBox.SelectAll()

            Return False

        Else

            ' Save changes.
            SettingsStore.SetSendToTray(SendToTrayCheckBox.Checked)
            SettingsStore.SetEnableWeeklyUpdateChecks(EnableWeeklyChecksCheckBox.Checked)

            SettingsStore.SetKindleEmail(KindleEmailBox.Text)

            SettingsStore.SetUseSMTPMail(Me.SmtpRadioButton.Checked)

            SettingsStore.SetMailServer(SmtpServerBox.Text)

            ' The port is stored as the text that passed the IsNumeric check above.
            SettingsStore.SetMailPort(PortBox.Text)

            SettingsStore.SetMailUseSSL(UseSslCheckBox.Checked)

            SettingsStore.SetMailRequiresAuth(Me.RequiresAuthCheckBox.Checked)

            SettingsStore.SetMailUsername(Me.UserNameBox.Text)

            SettingsStore.SetMailPassword(Me.PasswordBox.Text)

            Return True

        End If

    End Function

    Private Sub OkButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OkButton.Click

        ' The dialog stays open on failed validation so the user can correct the highlighted
        ' field.
        If ValidateAndSaveChanges() Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If

    End Sub

    Private Sub CancelButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CancelButton.Click

        ' Closes without saving, but values already saved by the test-mail button remain stored.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub ClearCredentialsButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearCredentialsButton.Click

        ' Empty strings replace the stored sign-in credentials, which the message below says leads
        ' to a prompt on each run.
        SettingsStore.SetGoogleUsername(String.Empty)
        SettingsStore.SetGooglePassword(String.Empty)

        MsgBox("The saved credentials have been cleared and you will now be prompted for your username and password each time you run " & Application.ProductName & ".", MsgBoxStyle.Information, Nothing)

    End Sub

    Private Sub SettingsForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        SendToTrayCheckBox.Checked = SettingsStore.GetSendToTray
        EnableWeeklyChecksCheckBox.Checked = SettingsStore.GetEnableWeeklyUpdateChecks

        KindleEmailBox.Text = SettingsStore.GetKindleEmail

        ' SmtpRadioButton_CheckedChanged runs when this assignment changes the value, which
        ' enables or disables CustomMailGroup.
        SmtpRadioButton.Checked = SettingsStore.GetUseSMTPMail

        SmtpServerBox.Text = SettingsStore.GetMailServer

        PortBox.Text = SettingsStore.GetMailPort

        UseSslCheckBox.Checked = SettingsStore.GetMailUseSSL

        RequiresAuthCheckBox.Checked = SettingsStore.GetMailRequiresAuth

        UserNameBox.Text = SettingsStore.GetMailUsername

        PasswordBox.Text = SettingsStore.GetMailPassword

    End Sub

    '
    ' UI behavior
    '

    Private Sub CheckForUpdatesButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckForUpdatesButton.Click

        ' Any failure is logged and reported here, with the cursor reset to default, instead of
        ' propagating out of the click handler.
        Try
            UpdateChecker.CheckForUpdates(Me, False, Me.DocsClient)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Logger.WriteException(ex)
            MsgBox("Could not check for updates", MsgBoxStyle.Critical, Nothing)
        End Try

    End Sub

#End Region

    Private Sub KindleHelpLinkLabel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles KindleHelpLinkLabel.LinkClicked

        Try

            Dim gEx As New gExplore.com.velnemex.www.gExplore

            ' The web service uses the same proxy as the documents client's requests.
            gEx.Proxy = Me.DocsClient.GetRequest().Proxy

            ' Wait cursor covers the blocking service call; the catch block also restores it if
            ' the call throws.
            Me.Cursor = Cursors.WaitCursor

            Dim kindleHelpURL As String = gEx.GetKindleHelpURL()

            Me.Cursor = Cursors.Default

            Dim kindleHelpUri As Uri = Nothing
            ' Only absolute http or https addresses are opened; a relative string or any other
            ' scheme throws UriFormatException, which the catch below logs and reports like a
            ' failed lookup.
            If Not Uri.TryCreate(kindleHelpURL, UriKind.Absolute, kindleHelpUri) OrElse _
                (kindleHelpUri.Scheme <> Uri.UriSchemeHttp AndAlso kindleHelpUri.Scheme <> Uri.UriSchemeHttps) Then
                Throw New UriFormatException("The Kindle Help URL is not a web address: " & kindleHelpURL)
            End If

            ' Launch a browser and view the Kindle help
            System.Diagnostics.Process.Start(kindleHelpUri.AbsoluteUri)

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Logger.WriteException(ex)
            MsgBox("Could not retrieve the Kindle Help URL.", MsgBoxStyle.Critical, Nothing)
        End Try

    End Sub

    Private Sub ViewLogButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewLogButton.Click
        ' Opens the log file through the shell with its associated program.
        Process.Start(Logger.GetLogFilePath())
    End Sub

    Private Sub ProxyButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProxyButton.Click

        ' The confirmation appears only when the proxy dialog returns OK.
        If My.Forms.Proxy.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            MsgBox("Proxy settings saved. gExplore must be restarted to use the new settings.", MsgBoxStyle.Information, Nothing)
        End If

    End Sub

    Private Sub SmtpRadioButton_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SmtpRadioButton.CheckedChanged

        ' Server, port, SSL and login fields are editable only while SMTP is chosen.
        CustomMailGroup.Enabled = SmtpRadioButton.Checked

    End Sub

    Private Sub TestMailButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TestMailButton.Click

        ' The test message uses the client's user name as both sender and recipient.
        If MsgBox("Send a gExplore Test email to " & Me.DocsClient.GetUserName() & "?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Nothing) = MsgBoxResult.Yes Then

            ' Settings are validated and saved before sending; if validation fails nothing is
            ' sent.
            If ValidateAndSaveChanges() Then

                ' Send to self.
                MailSender.SendMail(Me.DocsClient, Me.DocsClient.GetUserName(), Me.DocsClient.GetUserName(), "gExplore Test Email", "This is just a test to verify you can send mail using these settings.", Nothing)

                ' Shown once SendMail returns; it does not confirm delivery, hence the advice to
                ' check settings.
                MsgBox("Test mail has been sent to " & Me.DocsClient.GetUserName() & ". If you do not receive the email please verify your mail settings and try again.", MsgBoxStyle.Information, Nothing)

            End If

        End If

    End Sub

End Class
