''' <summary>
''' Asks for the account at the start when none is saved.
''' </summary>
Public NotInheritable Class SignInForm

    Private Sub OkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        If EmailBox.Text.Trim() = String.Empty Then
            MsgBox("Enter the account's e-mail address.", MsgBoxStyle.Critical)
            EmailBox.Focus()
            Return
        End If

        If RememberCheckBox.Checked Then
            SettingsStore.SetGoogleUsername(EmailBox.Text.Trim())
            SettingsStore.SetGooglePassword(PasswordBox.Text)
        End If

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' The client for the saved account, or for the one this dialog asks for; Nothing on Cancel.
    ''' A saved proxy address sends the client's requests through that proxy.
    ''' </summary>
    Public Shared Function CreateClient() As DocumentsClient
        Dim userName As String = SettingsStore.GetGoogleUsername()
        Dim password As String = SettingsStore.GetGooglePassword()

        If userName = String.Empty Then
            Using dialog As New SignInForm
                If dialog.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return Nothing
                userName = dialog.EmailBox.Text.Trim()
                password = dialog.PasswordBox.Text
            End Using
        End If

        If SettingsStore.GetProxyAddress() <> String.Empty Then
            Return New DocumentsClient(userName, password, New System.Net.WebProxy(SettingsStore.GetProxyAddress()))
        End If
        Return New DocumentsClient(userName, password)
    End Function

End Class
