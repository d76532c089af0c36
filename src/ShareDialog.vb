''' <summary>
''' Gives the addresses entered reader or writer access to a file (isItem) or a collection.
''' </summary>
Public NotInheritable Class ShareDialog

    Private ReadOnly client As DocumentsClient
    Private ReadOnly document As Google.Documents.Document

    Public Sub New(ByVal client As DocumentsClient, ByVal doc As Google.Documents.Document, ByVal isItem As Boolean)
        InitializeComponent()
        Me.client = client
        Me.document = doc
        Me.Text = If(isItem, "Share file ", "Share collection ") & doc.Title
    End Sub

    Private Sub OkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        ' IsEmailAddressList splits on the same commas and semicolons as the loop below, so each
        ' piece sent has matched the address pattern; a box holding only separators fails because
        ' it yields no address.
        If Not TextFilter.IsEmailAddressList(AddressBox.Text) Then
            MsgBox("Enter one or more valid e-mail addresses, separated by commas.", MsgBoxStyle.Critical)
            AddressBox.Focus()
            Return
        End If

        ' One role covers the whole list: writer when that button is checked, reader otherwise.
        Dim role As String = If(WriterButton.Checked, "writer", "reader")
        Try
            ' Each address gets its own AddAcl request, so if one fails, those before it already
            ' have access and the dialog stays open.
            For Each address As String In AddressBox.Text.Split(New Char() {","c, ";"c}, StringSplitOptions.RemoveEmptyEntries)
                client.GetService().AddAcl(document.DocumentEntry, New Google.GData.AccessControl.AclEntry(address.Trim(), role))
            Next
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            Logger.WriteException(ex)
            MsgBox("Could not share " & document.Title & ".", MsgBoxStyle.Critical)
        End Try
    End Sub

End Class
