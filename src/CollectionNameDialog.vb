''' <summary>
''' Creates a collection with the entered name inside parent (at the top level when Nothing).
''' </summary>
Public NotInheritable Class CollectionNameDialog

    ''' <summary>
    ''' The client is used twice on OK: once to create the folder and, when a parent was given,
    ''' again to move it into that parent.
    ''' </summary>
    Private ReadOnly client As DocumentsClient
    Private ReadOnly parent As Google.Documents.Document
    ''' <summary>
    ''' Stays Nothing until a create succeeds, so GetCreatedResourceId returns Nothing after a
    ''' cancel or a failed create.
    ''' </summary>
    Private createdResourceId As String

    Public Sub New(ByVal client As DocumentsClient, ByVal parent As Google.Documents.Document)
        InitializeComponent()
        Me.client = client
        Me.parent = parent
    End Sub

    ''' <summary>The new collection's resource id.</summary>
    Public Function GetCreatedResourceId() As String
        Return createdResourceId
    End Function

    Public Function GetEnteredName() As String
        ' The text is trimmed, so a name made only of spaces counts as empty and OkButton_Click
        ' refuses it.
        Return NameBox.Text.Trim()
    End Function

    Private Sub OkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        If GetEnteredName() = String.Empty Then
            MsgBox("Enter a name for the collection.", MsgBoxStyle.Critical)
            Return
        End If

        Try
            client.RefreshDocuments()
            Dim folder As Google.Documents.Document = client.GetRequest().CreateDocument(New Google.Documents.Document With {.Title = GetEnteredName(), .Type = Google.Documents.Document.DocumentType.Folder})
            ' The folder is created at the top level first and only then moved, so if the move
            ' throws, the new folder stays at the top level and the error message is shown.
            If parent IsNot Nothing Then client.GetRequest().MoveDocumentTo(parent, folder)
            createdResourceId = folder.ResourceId
            ' The caller checks for OK before reading the resource id, and on any error the dialog
            ' stays open.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            Logger.WriteException(ex)
            MsgBox("Could not create the collection " & GetEnteredName() & ".", MsgBoxStyle.Critical)
        End Try
    End Sub

End Class
