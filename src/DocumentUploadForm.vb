Imports Google.Documents

''' <summary>
''' Uploads the chosen local files into each destination collection: the shown one unless changed.
''' </summary>
Public NotInheritable Class DocumentUploadForm

    Private ReadOnly client As DocumentsClient
    Private ReadOnly folder As Document
    Private destinations As New List(Of Document)

    Public Sub New(ByVal client As DocumentsClient, ByVal folder As Document)
        InitializeComponent()
        Me.client = client
        Me.folder = folder
        If folder IsNot Nothing Then destinations.Add(folder)
        ShowDestinations()
    End Sub

    ''' <summary>
    ''' The destination collections, the shown one first when kept; empty for the top level.
    ''' </summary>
    Public Function GetDocuments() As List(Of Document)
        Return destinations
    End Function

    Private Sub ShowDestinations()
        DestinationList.Items.Clear()
        For Each d As Document In destinations
            DestinationList.Items.Add(d.Title)
        Next
        If destinations.Count = 0 Then DestinationList.Items.Add("(top level)")
    End Sub

    Private Sub AddButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddButton.Click
        If OpenDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then FilesList.Items.AddRange(OpenDialog.FileNames)
    End Sub

    Private Sub ChangeButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeButton.Click
        Using picker As New FolderPicker(client, True, False)
            If picker.ShowDialog() = System.Windows.Forms.DialogResult.OK AndAlso picker.GetSelectedDocuments().Count > 0 Then
                destinations = picker.GetSelectedDocuments().OrderBy(Function(d) If(folder IsNot Nothing AndAlso d.ResourceId = folder.ResourceId, 0, 1)).ToList()
                ShowDestinations()
            End If
        End Using
    End Sub

    Private Sub OkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        If FilesList.Items.Count = 0 Then
            MsgBox("Choose the files to upload.", MsgBoxStyle.Critical)
            Return
        End If

        Dim targets As New List(Of Document)(destinations)
        If targets.Count = 0 Then targets.Add(Nothing)
        Cursor = Cursors.WaitCursor
        For Each fileName As String In FilesList.Items
            For Each target As Document In targets
                client.UploadFile(fileName, target, fileName, AddressOf OnUploadCompleted, Nothing, True)
            Next
        Next
        Cursor = Cursors.Default
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub OnUploadCompleted(ByVal sender As Object, ByVal e As Google.GData.Client.AsyncOperationCompletedEventArgs)
        If e.Error IsNot Nothing Then MsgBox("Could not upload " & CStr(e.UserState) & ": " & e.Error.Message, MsgBoxStyle.Critical)
    End Sub

End Class
