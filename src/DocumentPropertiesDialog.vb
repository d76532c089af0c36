''' <summary>
''' Lists the collections a file or collection is in; on OK stores the ones added (FolderPicker)
''' and removed.
''' </summary>
Public NotInheritable Class DocumentPropertiesDialog

    ''' <summary>True when OK stored a change of collections.</summary>
    Public FoldersChanged As Boolean

    Private ReadOnly client As DocumentsClient
    Private ReadOnly document As Google.Documents.Document
    ''' <summary>
    ''' Holds the collections the document was in when the dialog opened. OK compares the list with
    ''' this set to find additions and removals.
    ''' </summary>
    Private ReadOnly original As New List(Of Google.Documents.Document)

    ''' <summary>
    ''' Every folder of the account is fetched, and a folder is kept only when its Self link appears
    ''' in parentUris. The list therefore starts with exactly the current collections.
    ''' </summary>
    Public Sub New(ByVal client As DocumentsClient, ByVal parentUris As List(Of String), ByVal doc As Google.Documents.Document, ByVal shownFolder As Google.Documents.Document)
        InitializeComponent()
        Me.client = client
        Me.document = doc
        Me.Text = "Collections of " & doc.Title
        client.RefreshDocuments()
        For Each folder As Google.Documents.Document In client.GetRequest().GetFolders().Entries
            If parentUris.Contains(folder.Self) Then
                original.Add(folder)
                FoldersList.Items.Add(folder)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Matches by ResourceId, so a folder counts as listed even when it is a different Document
    ''' object, such as one the picker returned. IEnumerable lets both the ListBox items and the
    ''' original list be passed.
    ''' </summary>
    Private Function Listed(ByVal folders As IEnumerable, ByVal folder As Google.Documents.Document) As Boolean
        Return folders.Cast(Of Google.Documents.Document)().Any(Function(f) f.ResourceId = folder.ResourceId)
    End Function

    Private Sub AddButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddButton.Click
        ' Folders already listed are skipped, so picking a collection that is already shown adds
        ' nothing.
        Using picker As New FolderPicker(client, False, False)
            If picker.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                For Each folder As Google.Documents.Document In picker.GetSelectedDocuments()
                    If Not Listed(FoldersList.Items, folder) Then FoldersList.Items.Add(folder)
                Next
            End If
        End Using
    End Sub

    Private Sub RemoveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveButton.Click
        ' Removing only changes the list; nothing is sent to the server until OK.
        If FoldersList.SelectedItem IsNot Nothing Then FoldersList.Items.Remove(FoldersList.SelectedItem)
    End Sub

    Private Sub OkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        Try
            client.RefreshDocuments()
            Dim request As Google.Documents.DocumentsRequest = client.GetRequest()
            For Each folder As Google.Documents.Document In FoldersList.Items
                ' A listed folder that is not among the originals is an addition, so the document
                ' is moved into it.
                If Not Listed(original, folder) Then
                    request.MoveDocumentTo(folder, document)
                    FoldersChanged = True
                End If
            Next
            ' Listed in the folder, the entry leaves only that folder when deleted.
            For Each folder As Google.Documents.Document In original
                ' An original folder missing from the list is a removal. The document's own entry
                ' is found in that folder's content by ResourceId and deleted.
                If Not Listed(FoldersList.Items, folder) Then
                    For Each entry As Google.Documents.Document In request.GetFolderContent(folder).Entries
                        If entry.ResourceId = document.ResourceId Then client.GetService().Delete(entry.AtomEntry, False)
                    Next
                    ' Set even when no matching entry turned up in the folder's content.
                    FoldersChanged = True
                End If
            Next
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            Logger.WriteException(ex)
            MsgBox("Could not change the collections of " & document.Title & ".", MsgBoxStyle.Critical)
        End Try
    End Sub

End Class
