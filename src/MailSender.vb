Imports System.Net
Imports System.Net.Mail

''' <summary>
''' Sends mail through the custom SMTP server of the settings, or else the account's Gmail.
''' </summary>
Public NotInheritable Class MailSender

    ''' <summary>
    ''' Recipients may be separated by commas or semicolons. Empty pieces, such as those from a
    ''' doubled separator or a trailing comma, are dropped, and each address is trimmed before it is
    ''' added.
    ''' </summary>
    Public Shared Sub SendMail(ByVal client As DocumentsClient, ByVal from As String, ByVal recipients As String, ByVal subject As String, ByVal body As String, ByVal attachments As List(Of String))
        Using message As New MailMessage()
            message.From = New MailAddress(from)
            For Each address As String In recipients.Split(New Char() {","c, ";"c}, StringSplitOptions.RemoveEmptyEntries)
                message.To.Add(address.Trim())
            Next
            message.Subject = subject
            message.Body = body
            ' attachments may be Nothing for a mail without files.
            If attachments IsNot Nothing Then
                For Each fileName As String In attachments
                    message.Attachments.Add(New Attachment(fileName))
                Next
            End If

            ' Mono's MailMessage keeps the attached files open; they are released here.
            Try
                ' The SmtpClient is disposed after Send. A send error still reaches the caller,
                ' after the Finally block has disposed the attachments.
                Using smtp As SmtpClient = CreateSmtpClient(client)
                    smtp.Send(message)
                End Using
            Finally
                message.Attachments.Dispose()
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Sends the files to the Kindle address of the settings.
    ''' </summary>
    Public Shared Sub SendToKindle(ByVal client As DocumentsClient, ByVal files As List(Of String))
        ' The sender is the account's user name, and the subject and body are empty, so the mail
        ' carries only the files. The address is the stored name with the fixed domain appended.
        SendMail(client, client.GetUserName(), SettingsStore.GetKindleEmail() & "@kindle.com", String.Empty, String.Empty, files)
    End Sub

    Private Shared Function CreateSmtpClient(ByVal client As DocumentsClient) As SmtpClient
        Dim smtp As SmtpClient
        ' The custom server is used only when its setting is on. Its port, SSL flag and
        ' credentials all come from SettingsStore.
        If SettingsStore.GetUseSMTPMail() Then
            smtp = New SmtpClient(SettingsStore.GetMailServer(), CInt(SettingsStore.GetMailPort()))
            smtp.EnableSsl = SettingsStore.GetMailUseSSL()
            ' When the server does not require authentication, no credentials are set.
            If SettingsStore.GetMailRequiresAuth() Then
                smtp.Credentials = New NetworkCredential(SettingsStore.GetMailUsername(), SettingsStore.GetMailPassword())
            End If
        Else
            ' Otherwise Gmail's SMTP server is used on port 587 with SSL, logging in with the
            ' account's user name and the password from the request settings.
            smtp = New SmtpClient("smtp.gmail.com", 587)
            smtp.EnableSsl = True
            smtp.Credentials = New NetworkCredential(client.GetUserName(), client.GetRequestSettings().Password)
        End If
        Return smtp
    End Function

End Class
