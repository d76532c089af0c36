''' <summary>
''' Gives a file (isItem) or a collection a new title in the store.
''' </summary>
Public NotInheritable Class RenameDocumentForm

    ''' <summary>
    ''' Kept from the constructor so OkButton_Click sends the change through the same client and
    ''' entry the dialog was opened for.
    ''' </summary>
    Private ReadOnly client As DocumentsClient
    Private ReadOnly document As Google.Documents.Document

    Public Sub New(ByVal client As DocumentsClient, ByVal doc As Google.Documents.Document, ByVal isItem As Boolean)
        InitializeComponent()
        Me.client = client
        Me.document = doc
        Me.Text = If(isItem, "Rename file", "Rename collection")
        TitleBox.Text = doc.Title
    End Sub

    Private Sub OkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        ' A title of only spaces is refused before any request is made, and only the trimmed text
        ' is ever stored.
        If TitleBox.Text.Trim() = String.Empty Then
            MsgBox("The title cannot be empty.", MsgBoxStyle.Critical)
            Return
        End If

        Try
            ' The title is set on the entry in memory before Update sends it, so after a failed
            ' Update that entry already holds the typed text.
            document.DocumentEntry.Title.Text = TitleBox.Text.Trim()
            client.GetService().Update(document.AtomEntry)
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            ' On failure the dialog stays open, so the user can change the title and press OK
            ' again.
            Logger.WriteException(ex)
            MsgBox("Could not rename " & document.Title & ".", MsgBoxStyle.Critical)
        End Try
    End Sub

End Class
