Imports Google.Documents

''' <summary>
''' Uploads a local folder, its files and subfolders, as a new collection inside each destination
''' collection (the shown one unless changed), then reloads the main window's tree.
''' </summary>
Public NotInheritable Class FolderUploadForm

    Private ReadOnly client As DocumentsClient
    Private ReadOnly folder As Document
    ''' <summary>
    ''' Used to reload the main window's tree once the uploads have been started, whether or not an
    ''' error occurred.
    ''' </summary>
    Private ReadOnly mainForm As MainForm
    Private destinations As New List(Of Document)

    Public Sub New(ByVal client As DocumentsClient, ByVal folder As Document, ByVal mainForm As MainForm)
        InitializeComponent()
        Me.client = client
        Me.folder = folder
        Me.mainForm = mainForm
        ' With no shown folder the list starts empty, meaning the top level.
        If folder IsNot Nothing Then destinations.Add(folder)
        DocumentUploadForm.ShowDestinations(DestinationList, destinations)
    End Sub

    ''' <summary>
    ''' The destination collections, the shown one first when kept; empty for the top level.
    ''' </summary>
    Public Function GetDocuments() As List(Of Document)
        ' ShowFolderUploadDialog in MainForm reads the first entry of this list after OK.
        Return destinations
    End Function

    Private Sub BrowseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BrowseButton.Click
        If BrowseDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then PathBox.Text = BrowseDialog.SelectedPath
    End Sub

    Private Sub ChangeButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeButton.Click
        destinations = DocumentUploadForm.ChooseDestinations(client, folder, destinations)
        DocumentUploadForm.ShowDestinations(DestinationList, destinations)
    End Sub

    Private Sub OkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        Dim localPath As String = PathBox.Text.Trim()
        ' Checked before any server work, so a missing folder leaves the dialog open.
        If Not IO.Directory.Exists(localPath) Then
            MsgBox("Choose an existing folder to upload.", MsgBoxStyle.Critical)
            Return
        End If

        Dim targets As New List(Of Document)(destinations)
        ' A copy gets a single Nothing target when the list is empty. UploadFolder then skips the
        ' move and leaves the new collection where CreateDocument put it.
        If targets.Count = 0 Then targets.Add(Nothing)
        Cursor = Cursors.WaitCursor
        Try
            client.RefreshDocuments()
            ' Each target gets its own copy of the folder, so two destinations create two new
            ' collections with the same name.
            For Each target As Document In targets
                UploadFolder(localPath, target)
            Next
        Catch ex As Exception
            Logger.WriteException(ex)
            MsgBox("Could not upload " & localPath & ": " & ex.Message, MsgBoxStyle.Critical)
        End Try
        Cursor = Cursors.Default

        ' The tree reload and the OK result happen even after an error was shown.
        mainForm.LoadDocumentTree()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Recursive and depth first: the collection for localPath is created, its files are started,
    ''' and then each subfolder becomes a child collection of it.
    ''' </summary>
    Private Sub UploadFolder(ByVal localPath As String, ByVal parent As Document)
        Dim request As DocumentsRequest = client.GetRequest()
        Dim created As Document = request.CreateDocument(New Document With {.Title = New IO.DirectoryInfo(localPath).Name, .Type = Document.DocumentType.Folder})
        ' The value MoveDocumentTo returns replaces created, so the files and subfolders go into
        ' the moved entry.
        If parent IsNot Nothing Then created = request.MoveDocumentTo(parent, created)

        For Each fileName As String In IO.Directory.GetFiles(localPath)
            ' Files are started without waiting. Errors come back through
            ' DocumentUploadForm.OnUploadCompleted with the file name as the user state.
            client.UploadFile(fileName, created, fileName, AddressOf DocumentUploadForm.OnUploadCompleted, Nothing, True)
        Next
        For Each subfolder As String In IO.Directory.GetDirectories(localPath)
            UploadFolder(subfolder, created)
        Next
    End Sub

End Class
