Imports Google.Documents

''' <summary>
''' Uploads the chosen local files into each destination collection: the shown one unless changed.
''' </summary>
Public NotInheritable Class DocumentUploadForm

    Private ReadOnly client As DocumentsClient
    Private ReadOnly folder As Document
    ''' <summary>
    ''' Not ReadOnly, because ChangeButton_Click replaces the whole list. An empty list means the
    ''' top level.
    ''' </summary>
    Private destinations As New List(Of Document)

    Public Sub New(ByVal client As DocumentsClient, ByVal folder As Document)
        InitializeComponent()
        Me.client = client
        Me.folder = folder
        ' With no shown folder the list starts empty, which ShowDestinations displays as the top
        ' level.
        If folder IsNot Nothing Then destinations.Add(folder)
        ShowDestinations(DestinationList, destinations)
    End Sub

    ''' <summary>
    ''' The destination collections, the shown one first when kept; empty for the top level.
    ''' </summary>
    Public Function GetDocuments() As List(Of Document)
        ' Returns the list itself, not a copy, so the caller sees the same object this form keeps.
        Return destinations
    End Function

    ''' <summary>
    ''' Shared so that FolderUploadForm reuses it. Only titles are shown, and the placeholder
    ''' appears only when the list is empty.
    ''' </summary>
    Friend Shared Sub ShowDestinations(ByVal list As ListBox, ByVal destinations As List(Of Document))
        list.Items.Clear()
        For Each d As Document In destinations
            list.Items.Add(d.Title)
        Next
        If destinations.Count = 0 Then list.Items.Add("(top level)")
    End Sub

    ''' <summary>
    ''' The collections ticked in FolderPicker, the shown folder first; the current ones when none is.
    ''' </summary>
    Friend Shared Function ChooseDestinations(ByVal client As DocumentsClient, ByVal folder As Document, ByVal current As List(Of Document)) As List(Of Document)
        Using picker As New FolderPicker(client, True, False)
            ' Cancelling, or confirming with nothing ticked, returns current unchanged.
            If picker.ShowDialog() = System.Windows.Forms.DialogResult.OK AndAlso picker.GetSelectedDocuments().Count > 0 Then
                ' OrderBy is stable, so only the shown folder moves to the front and the rest keep
                ' the picker's order. For example, picked B, A, C with A shown gives A, B, C.
                Return picker.GetSelectedDocuments().OrderBy(Function(d) If(folder IsNot Nothing AndAlso d.ResourceId = folder.ResourceId, 0, 1)).ToList()
            End If
        End Using
        Return current
    End Function

    Private Sub AddButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddButton.Click
        If OpenDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then FilesList.Items.AddRange(OpenDialog.FileNames)
    End Sub

    Private Sub ChangeButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeButton.Click
        destinations = ChooseDestinations(client, folder, destinations)
        ShowDestinations(DestinationList, destinations)
    End Sub

    Private Sub OkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        If FilesList.Items.Count = 0 Then
            MsgBox("Choose the files to upload.", MsgBoxStyle.Critical)
            Return
        End If

        ' A copy is made, so the Nothing placeholder never enters destinations. A single Nothing
        ' target stands for the top level.
        Dim targets As New List(Of Document)(destinations)
        If targets.Count = 0 Then targets.Add(Nothing)
        Cursor = Cursors.WaitCursor
        ' Each file is uploaded once per target, so 3 files and 2 collections start 6 uploads.
        For Each fileName As String In FilesList.Items
            For Each target As Document In targets
                ' The file name is passed as the user state, which OnUploadCompleted puts into its
                ' error message. The dialog closes right after the loop, and errors arrive later
                ' through that Shared handler.
                client.UploadFile(fileName, target, fileName, AddressOf OnUploadCompleted, Nothing, True)
            Next
        Next
        Cursor = Cursors.Default
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shared so that FolderUploadForm and the folder upload can use the same handler. Only errors
    ''' are reported; a success shows nothing.
    ''' </summary>
    Friend Shared Sub OnUploadCompleted(ByVal sender As Object, ByVal e As Google.GData.Client.AsyncOperationCompletedEventArgs)
        If e.Error IsNot Nothing Then MsgBox("Could not upload " & CStr(e.UserState) & ": " & e.Error.Message, MsgBoxStyle.Critical)
    End Sub

End Class
