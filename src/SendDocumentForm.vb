' Emails a list of Google documents as attachments from a dialog built with the documents client,
' the documents and the main form. On load it sets a default subject and lists each document's
' title. OK checks the recipient list, exports every document to a local file through the main
' form, then mails those files from the account's user name. Cancel closes with a Cancel result.
Imports Google.GData.Client
Imports Google.Documents

Public NotInheritable Class SendDocumentForm
    ''' <summary>
    ''' Set once by the constructor and read by the Load and OK handlers.
    ''' </summary>
    Private DocumentsToEmail As List(Of Document)
    Private Gateway As DocumentsClient
    Private Exporter As MainForm


    Public Sub New(ByVal ConnectionToGoogle As DocumentsClient, ByVal Items As List(Of Document), ByVal ExportingForm As MainForm)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Gateway = ConnectionToGoogle
        DocumentsToEmail = Items
        Exporter = ExportingForm

    End Sub


    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub OkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        ' On an invalid list the dialog stays open and focus returns to the recipients box.
        If TextFilter.IsEmailAddressList(SendToTextBox.Text) Then
            Cursor = Cursors.WaitCursor

            Dim FullPathsOfExportedDocuments As New List(Of String)
            ' Every document is exported before any mail goes out, so attachment paths keep the
            ' list's order.
            For Each GoogleDocument As Document In DocumentsToEmail

                ' An empty path means the export failed; Yes tries it again.
                Dim newFilePath As String = Exporter.DownloadDocument(GoogleDocument, String.Empty)
                Do While newFilePath = String.Empty
                    Dim ExportResult As MsgBoxResult = MsgBox("Failed to export Document (" & GoogleDocument.Title & ")" & vbNewLine & vbNewLine & "Try again?", MsgBoxStyle.YesNo)

                    ' Declining a retry abandons the whole send; nothing is mailed and the dialog
                    ' stays open.
                    If ExportResult = MsgBoxResult.No Then
                        Cursor = Cursors.Default
                        Exit Sub
                    End If
                    newFilePath = Exporter.DownloadDocument(GoogleDocument, String.Empty)
                Loop
                FullPathsOfExportedDocuments.Add(newFilePath)
            Next

            Try
                MailSender.SendMail(Gateway, Gateway.GetUserName(), SendToTextBox.Text, SubjectTextBox.Text, MessageTextBox.Text, FullPathsOfExportedDocuments)

                Cursor = Cursors.Default
                MsgBox("Email Sent", MsgBoxStyle.Information)
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()
            Catch ex As Exception
                Cursor = Cursors.Default
                Logger.WriteException(ex)
                MsgBox("Sending Email Failed", MsgBoxStyle.Critical)
            End Try

        Else
            MsgBox("Give at least one valid email address to send to.", MsgBoxStyle.Critical)
            SendToTextBox.Focus()
        End If
    End Sub

    Private Sub SendDocumentForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' A default the user may edit before sending.
        SubjectTextBox.Text = "Here's Some Files!"

        For Each GoogleDocument As Document In DocumentsToEmail
            AttachmentsListBox.Items.Add(GoogleDocument.Title)
        Next
    End Sub
End Class
