' Handles the main form's list, tree and collection actions: downloading, uploading dropped files,
' moving list items onto tree folders, searching into new result tabs, sorting result columns,
' creating, deleting and renaming collections, starring, and tray minimize and restore. Tree node
' Tags and ItemList item Tags carry Google.Documents.Document objects, and an untagged node stands
' for the top level. Several methods replace the shared request through
' _documentService.SetRequest, then copy the proxy onto it before calling GetRequest(). ItemList's
' MouseDown starts a drag that the tree's DragOver and DragDrop handlers consume.
Imports System.ComponentModel
Imports System.IO

Partial Public NotInheritable Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Downloads a document from Google Docs. If a targetPath is provided it will be used, otherwise the temp folder is used
    ''' </summary>
    Public Function DownloadDocument(ByVal doc As Google.Documents.Document, ByVal targetPath As String) As String

        ' Any failure while building the path, downloading or writing is logged and reported, and
        ' the function then returns String.Empty, so callers must treat an empty result as
        ' failure.
        Try

            Dim content As Stream
            ' The export format is the title's extension without its dot, so a title of
            ' "report.pdf" gives "pdf", and a title with no extension gives an empty string.
            Dim extension As String = Path.GetExtension(doc.Title).Replace(".", String.Empty)
            ' The default destination is the temp folder, with the title first passed through
            ' TextFilter.RemoveInvalidFileNameChars.
            Dim filePath As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), TextFilter.RemoveInvalidFileNameChars(doc.Title))

            ' A title without an extension is requested as "htm" and saved with ".html" appended,
            ' so "Notes" becomes <temp>\Notes.html.
            If extension = String.Empty Then
                extension = "htm"
                filePath = filePath & ".html"
            End If

            ' A non-empty targetPath replaces the temp path entirely, but the format chosen above
            ' still applies. VB treats Nothing as equal to String.Empty here, so Nothing also
            ' falls back to the temp folder.
            If targetPath <> String.Empty Then
                filePath = targetPath
            End If

            ' A fresh DocumentsRequest is built from the service's settings and stored back into
            ' the service, so later GetRequest() calls anywhere on the form use this one. The
            ' proxy is then copied onto it.
            _documentService.SetRequest(New Google.Documents.DocumentsRequest(_documentService.GetRequestSettings()))
            _documentService.GetRequest().Proxy = _documentService.GetProxy()
            content = _documentService.GetRequest().Download(doc, extension)
            DownloadToFile(content, filePath, doc)

            ' This is targetPath when one was given, otherwise the temp path built above.
            Return filePath

        Catch ex As Exception

            Logger.WriteException(ex)
            MsgBox("Error while downloading document.", MsgBoxStyle.Critical)
            Return String.Empty

        End Try

    End Function


    Private Sub OnRefreshPlaceholder(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' The Tag of the top-level node is not a Document, so TryCast yields Nothing there and
    ''' LoadFolderContents receives Nothing. The path label is updated after the contents load.
    ''' </summary>
    Private Sub OnTreeViewAfterSelect(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles FileTree.AfterSelect

        Dim doc As Google.Documents.Document
        Dim selectedNode As TreeNode = e.Node
        doc = TryCast(selectedNode.Tag, Google.Documents.Document)

        LoadFolderContents(doc)

        ShowNodePath(selectedNode)

    End Sub

    ''' <summary>
    ''' Search for a folder in the folders tree provided
    ''' </summary>
    Public Function FindTreeNode(ByVal doc As Google.Documents.Document) As TreeNode

        ' NodeSearch carries the target document in and the matching node out; each MatchNode call
        ' works on one candidate node.
        Dim nodeSearch As New NodeSearch
        nodeSearch.Document = doc
        nodeSearch.FoundNode = Nothing

        ' A Nothing document skips the search, so the function returns Nothing.
        If Not IsNothing(nodeSearch.Document) Then

            Dim searchList As New List(Of TreeNode)

            ' Do the search
            CollectTreeNodes(Me.FileTree.Nodes(0), searchList)
            ' Only descendants of the first root node are searched, not the root itself.
            ' Parallelism is capped at 100 times the processor count, for example 800 on 8 cores.
            ' Parallel.ForEach blocks until every iteration ends, so FoundNode is final when it is
            ' read below.
            Parallel.ForEach(searchList, New ParallelOptions() With {.MaxDegreeOfParallelism = 100 * Environment.ProcessorCount}, AddressOf nodeSearch.MatchNode)

        End If

        Return nodeSearch.FoundNode

    End Function

    ''' <summary>
    ''' Builds a depth-first, pre-order list in which each child comes before its own descendants
    ''' and startNode itself is never added. For a root with A (child A1) and B, the list is [A, A1,
    ''' B].
    ''' </summary>
    Private Sub CollectTreeNodes(ByVal startNode As TreeNode, ByVal nodeList As List(Of TreeNode))

        For Each n As TreeNode In startNode.Nodes
            nodeList.Add(n)
            CollectTreeNodes(n, nodeList)
        Next

    End Sub

    ''' <summary>
    ''' Walks Parent links from the node up to the root, collecting each Text, then appends them in
    ''' reverse so the root comes first.
    ''' </summary>
    Private Sub ShowNodePath(ByVal node As TreeNode)

        Dim parts As New ArrayList
        Do While Not IsNothing(node)
            parts.Add(node.Text)
            node = node.Parent
        Loop

        CurrentDirectoryLabel.Text = String.Empty

        ' For node C under B under A, parts is [C, B, A]; i=1 takes parts(2)=A, i=2 takes B and
        ' i=3 takes C.
        For i As Integer = 1 To parts.Count
            CurrentDirectoryLabel.Text = CurrentDirectoryLabel.Text & "" & parts(parts.Count - i)
        Next

    End Sub

    ''' <summary>
    ''' Only the first selected item is shown, in a modeless viewer. Failures in the cast or the
    ''' viewer constructor are logged and reported instead of propagating.
    ''' </summary>
    Private Sub OnAdvancedPropertiesClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvancedPropertiesMenuItem.Click

        If ItemList.SelectedItems.Count > 0 Then

            Try
                ' TryCast passes Nothing to the viewer when the Tag is not a Document.
                Dim doc As Google.Documents.Document = TryCast(ItemList.SelectedItems(0).Tag, Google.Documents.Document)
                Dim viewer As New DocumentViewerForm(doc)
                viewer.Show()
            Catch ex As Exception
                Logger.WriteException(ex)
                MsgBox("", MsgBoxStyle.Critical)
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Only the first selected item is handed to SaveDocumentAs, even when several items are
    ''' selected.
    ''' </summary>
    Private Sub OnDownloadButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DownloadButton.Click

        If ItemList.SelectedItems.Count > 0 Then
            Dim doc As Google.Documents.Document = TryCast(ItemList.SelectedItems(0).Tag, Google.Documents.Document)
            SaveDocumentAs(doc)
        End If

    End Sub

    ''' <summary>
    ''' Only file-drop data is handled. Each dropped path is uploaded into the folder of the
    ''' selected tree node, or with a Nothing parent when no node is selected or the node is
    ''' untagged.
    ''' </summary>
    Private Sub OnFilesDropped(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ItemList.DragDrop

        If e.Data.GetDataPresent(DataFormats.FileDrop) Then

            SetLogPaneVisible(True)

            Dim files As String() = CType(e.Data.GetData(DataFormats.FileDrop), String())
            Dim parentFolder As Google.Documents.Document = Nothing

            If Not IsNothing(FileTree.SelectedNode) Then
                parentFolder = TryCast(FileTree.SelectedNode.Tag, Google.Documents.Document)
            End If

            For Each fileName As String In files
                ' OnUploadCompleted and OnUploadProgress are passed as callbacks. The log line
                ' that follows is written as soon as UploadFile returns, before the completion
                ' callback reports the outcome.
                _documentService.UploadFile(fileName, parentFolder, fileName, AddressOf OnUploadCompleted, AddressOf OnUploadProgress, True)
                AppendLog("" & fileName)
            Next

        End If

    End Sub

    ''' <summary>
    ''' Completion callback for uploads started in OnFilesDropped. It resets the cursor, then either
    ''' shows the error or logs the user state and asks the service to refresh its documents.
    ''' </summary>
    Private Sub OnUploadCompleted(ByVal sender As Object, ByVal e As Google.GData.Client.AsyncOperationCompletedEventArgs)

        Me.Cursor = Cursors.Default

        If Not IsNothing(e.Error) Then
            MsgBox("" & e.Error.Message, MsgBoxStyle.OkOnly)
        Else
            AppendLog("" & e.UserState.ToString() & "")
            _documentService.RefreshDocuments()
        End If

    End Sub

    Private Sub AppendLog(ByVal message As String)

        ' Each entry is prefixed with the current time in the current culture's format. The whole
        ' Text is reassigned on each call, so the cost grows with the log's length.
        LogTextBox.Text = LogTextBox.Text & Now.ToString() & "" & message & ""

    End Sub

    Private Sub OnUploadProgress(ByVal sender As Object, ByVal e As Google.GData.Client.AsyncOperationProgressEventArgs)

    End Sub

    ''' <summary>
    ''' Restores the status label that OnDragEnterFiles replaced with the file count.
    ''' </summary>
    Private Sub SetProductTitle(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemList.DragLeave

        StatusStripLabel.Text = Application.ProductName

    End Sub

    ''' <summary>
    ''' WinForms raises DragDrop only when DragEnter leaves an effect other than None, so setting
    ''' Copy here is what lets OnFilesDropped run.
    ''' </summary>
    Private Sub OnDragEnterFiles(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ItemList.DragEnter

        If Not e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.None
        Else
            e.Effect = DragDropEffects.Copy
            Dim files As String() = CType(e.Data.GetData(DataFormats.FileDrop), String())
            ' Shows the number of paths being dragged, which SetProductTitle restores on
            ' DragLeave.
            StatusStripLabel.Text = "" & files.Count().ToString() & ""
        End If

    End Sub

    Private Sub OnListMouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles ItemList.MouseDown

        If e.Button = MouseButtons.Left Then

            ' A second click within the double-click interval opens the document. A single press
            ' with a selection starts a drag instead.
            If e.Clicks = 2 Then

                ' Hit-tests at the pointer; clicking empty space returns Nothing, and nothing
                ' happens.
                Dim item As ListViewItem = ItemList.GetItemAt(e.Location.X, e.Location.Y)
                Dim doc As Google.Documents.Document

                If Not IsNothing(item) Then

                    doc = TryCast(item.Tag, Google.Documents.Document)

                    Try
                        If Not IsNothing(doc) Then
                            OpenDocumentLink(doc.DocumentEntry)
                        End If
                    Catch ex As Exception
                        Logger.WriteException(ex)
                        MsgBox("", MsgBoxStyle.Critical)
                    End Try

                End If

            ElseIf ItemList.SelectedItems.Count > 0 Then

                ' The drag data is the SelectedListViewItemCollection itself. OnTreeDragOver and
                ' OnDropOntoTree look it up by that exact type, so the three must stay in step.
                ItemList.DoDragDrop(ItemList.SelectedItems, DragDropEffects.Move)

            End If

        End If

    End Sub

    Private Sub OnSearchForVirtualItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.SearchForVirtualItemEventArgs)

    End Sub

    ''' <summary>
    ''' The Download button stays enabled exactly while at least one item is selected.
    ''' </summary>
    Private Sub SetButtonsEnabledBySelection(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemList.SelectedIndexChanged

        If ItemList.SelectedItems.Count > 0 Then
            DownloadButton.Enabled = True
        Else
            DownloadButton.Enabled = False
        End If

    End Sub

    Private Sub OnUploadFileMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles UploadFileMenuItemAlt.Click

        ShowDocumentUploadDialog()

    End Sub

    Private Sub OnUploadFolderMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles UploadFolderMenuItemAlt.Click

        ShowFolderUploadDialog()

    End Sub

    ''' <summary>
    ''' The dialog gets the selected folder, or Nothing when no node or an untagged node is
    ''' selected.
    ''' </summary>
    Private Sub ShowFolderUploadDialog()

        Dim folder As Google.Documents.Document = Nothing

        If Not IsNothing(FileTree.SelectedNode) Then
            folder = TryCast(FileTree.SelectedNode.Tag, Google.Documents.Document)
        End If

        Dim uploadForm As New FolderUploadForm(_documentService, folder, Me)

        ' AndAlso short-circuits, so GetDocuments is indexed only after an OK result with a folder
        ' selected. The list reloads only when the first returned document has the folder's
        ' ResourceId.
        If uploadForm.ShowDialog() = DialogResult.OK AndAlso Not IsNothing(folder) AndAlso uploadForm.GetDocuments()(0).ResourceId = folder.ResourceId Then
            LoadFolderContents(folder)
        End If

        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed
        ' explicitly here.
        uploadForm.Dispose()

    End Sub

    Private Sub OnUploadFolderClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles UploadFolderMenuItem.Click

        ShowFolderUploadDialog()

    End Sub

    Private Sub OnRefreshButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshButton.Click

        Dim folder As Google.Documents.Document

        ' Requires a selected tree node; the top-level node gives a Nothing folder via TryCast.
        folder = TryCast(Me.FileTree.SelectedNode.Tag, Google.Documents.Document)

        LoadFolderContents(folder)

    End Sub

    Private Sub OnTreeDragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles FileTree.DragOver

        ' GetData returns Nothing when the drag carries no SelectedListViewItemCollection, such as
        ' files from outside the form. In that case the effect is left unchanged and the drop is
        ' refused.
        Dim items As ListView.SelectedListViewItemCollection = CType(e.Data.GetData(GetType(System.Windows.Forms.ListView.SelectedListViewItemCollection)), ListView.SelectedListViewItemCollection)

        If Not IsNothing(items) Then

            e.Effect = DragDropEffects.Move

        End If

    End Sub

    Private Sub OnDropOntoTree(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles FileTree.DragDrop

        Dim targetNode As TreeNode
        Dim items As ListView.SelectedListViewItemCollection
        Dim targetFolder, doc As Google.Documents.Document
        Dim item As ListViewItem
        ' DragEventArgs X and Y are screen coordinates, so they are converted to tree client
        ' coordinates before the hit test. A drop on empty space finds no node and is ignored.
        Dim dropPoint As New Point(e.X, e.Y)
        targetNode = FileTree.GetNodeAt(FileTree.PointToClient(dropPoint))

        If Not IsNothing(targetNode) Then

            targetFolder = TryCast(targetNode.Tag, Google.Documents.Document)
            items = CType(e.Data.GetData(GetType(ListView.SelectedListViewItemCollection)), ListView.SelectedListViewItemCollection)

            ' The confirmation prompt includes the item count and the target node's text;
            ' answering No leaves everything unchanged.
            If MsgBox("" & items.Count.ToString() & "" & targetNode.Text & "", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                Me.Cursor = Cursors.WaitCursor

                ' A fresh request is installed once before the loop, and every move in the loop
                ' uses it.
                _documentService.SetRequest(New Google.Documents.DocumentsRequest(_documentService.GetRequestSettings()))
                _documentService.GetRequest().Proxy = _documentService.GetProxy()

                For Each item In items
                    ' CType, unlike TryCast elsewhere, throws InvalidCastException when a Tag is
                    ' not a Document.
                    doc = CType(item.Tag, Google.Documents.Document)
                    _documentService.GetRequest().MoveDocumentTo(targetFolder, doc)
                    ' Items are removed from the list only when the target node has no Document
                    ' tag. Moves into a real folder leave the list as it is.
                    If IsNothing(targetFolder) Then
                        ItemList.Items.Remove(item)
                    End If
                Next

                Me.Cursor = Cursors.Default

            End If

        End If

    End Sub

    Private Sub OnShowSearchPanelClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles FindMenuItem.Click

        SearchPanel.Visible = True
        ' Focuses the text box so typing can start as soon as the panel appears.
        SearchTextBox.Select()

    End Sub

    Private Sub OnSearchClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles SearchButton.Click

        LoadSearchResultsTab()

    End Sub

    ''' <summary>
    ''' Used only by search-result lists, which attach it in LoadSearchResultsTab. The list's Tag
    ''' must hold its ListViewItemComparer.
    ''' </summary>
    Private Sub OnColumnClick(ByVal sender As Object, ByVal e As ColumnClickEventArgs)

        Dim clickedList As ListView = CType(sender, ListView)
        Dim comparer As ListViewItemComparer = CType(clickedList.Tag, ListViewItemComparer)

        ' Clicking the same column toggles the order, while a new column starts ascending. For
        ' example, clicking column 1 twice gives ascending then descending, and then clicking
        ' column 0 gives ascending.
        If e.Column = comparer.SortColumn Then
            If comparer.Order = SortOrder.Ascending Then
                comparer.Order = SortOrder.Descending
            Else
                comparer.Order = SortOrder.Ascending
            End If
        Else
            comparer.SortColumn = e.Column
            comparer.Order = SortOrder.Ascending
        End If

        clickedList.Tag = comparer
        ' Sort() re-sorts with ListViewItemSorter, which is the comparer kept in Tag since
        ' LoadSearchResultsTab.
        clickedList.Sort()

    End Sub

    ''' <summary>
    ''' Each search adds a new tab with its own ListView, so earlier result tabs stay open beside
    ''' it.
    ''' </summary>
    Private Sub LoadSearchResultsTab()

        Me.Cursor = Cursors.WaitCursor

        Dim documentsGroup As ListViewGroup
        Dim feed As Google.GData.Documents.DocumentsFeed
        Dim comparer As ListViewItemComparer
        Dim otherGroup, spreadsheetGroup As ListViewGroup
        Dim query As Google.GData.Documents.DocumentsListQuery
        Dim resultList As New ListView

        resultList.View = View.Details
        resultList.Dock = DockStyle.Fill
        ' The single details column is 500 pixels wide.
        resultList.Columns.Add("").Width = 500
        resultList.SmallImageList = IconList
        resultList.LargeImageList = IconList
        resultList.FullRowSelect = True
        resultList.ContextMenuStrip = SearchResultsContextMenu

        documentsGroup = New ListViewGroup("", "")
        spreadsheetGroup = New ListViewGroup("", "")
        Dim presentationGroup As New ListViewGroup("", "")
        otherGroup = New ListViewGroup("", "")

        resultList.Groups.Add(documentsGroup)
        resultList.Groups.Add(spreadsheetGroup)
        resultList.Groups.Add(presentationGroup)
        resultList.Groups.Add(otherGroup)

        comparer = New ListViewItemComparer
        ' The same comparer instance is stored as the sorter and in Tag, so OnColumnClick can
        ' change the sort through Tag.
        resultList.ListViewItemSorter = comparer
        resultList.Tag = comparer
        AddHandler resultList.ColumnClick, AddressOf OnColumnClick

        Dim resultTab As New TabPage(SearchTextBox.Text)
        resultTab.Controls.Add(resultList)
        TabControl.TabPages.Add(resultTab)

        query = New Google.GData.Documents.DocumentsListQuery

        ' Unchecked matches on title only; checked runs a full-text query over contents.
        If Not SearchContentsCheckBox.Checked Then
            query.Title = SearchTextBox.Text
        Else
            query.Query = SearchTextBox.Text
        End If

        ' The query runs on the UI thread while the wait cursor is shown.
        feed = _documentService.GetService().Query(query)

        Dim entry As Google.GData.Documents.DocumentEntry
        Dim item As ListViewItem

        For Each entry In feed.Entries
            item = New ListViewItem
            item.Text = entry.Title.Text
            ' These Tags are DocumentEntry objects, not Google.Documents.Document as in ItemList,
            ' so a TryCast to Document on them yields Nothing.
            item.Tag = entry
            item.ImageIndex = GetImageIndex(entry)
            resultList.Items.Add(item)
        Next

        TabControl.SelectedTab = resultTab

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Subitem order is title, updated date, then size. RefreshListItem relies on the date being
    ''' SubItems(1).
    ''' </summary>
    Private Sub AddDocumentItem(ByVal doc As Google.Documents.Document)

        Dim item As New ListViewItem(doc.DocumentEntry.Title.Text)
        item.ImageIndex = GetImageIndex(doc.DocumentEntry)
        item.SubItems.Add(doc.DocumentEntry.Updated.ToString())
        item.SubItems.Add(ByteSizeFormatter.FormatBytes(doc.QuotaBytesUsed))
        item.Tag = doc

        ' ItemList must already hold at least four groups in this order: documents, spreadsheets,
        ' presentations, then all others.
        If doc.DocumentEntry.IsDocument Then
            item.Group = ItemList.Groups(0)
        ElseIf doc.DocumentEntry.IsSpreadsheet Then
            item.Group = ItemList.Groups(1)
        ElseIf doc.DocumentEntry.IsPresentation Then
            item.Group = ItemList.Groups(2)
        Else
            item.Group = ItemList.Groups(3)
        End If

        ItemList.Items.Add(item)

    End Sub

    ''' <summary>
    ''' The first matching test decides the index. A starred entry then overrides it, so a starred
    ''' spreadsheet goes from 3 to 6.
    ''' </summary>
    Private Function GetImageIndex(ByVal entry As Google.GData.Documents.DocumentEntry) As Integer

        Dim index As Integer = 0

        If entry.IsDocument Then
            index = 2
        ElseIf entry.IsSpreadsheet Then
            index = 3
        ElseIf entry.IsPresentation Then
            index = 4
        ElseIf entry.IsPDF Then
            index = 5
        ElseIf entry.Title.Text.EndsWith("") Or entry.Title.Text.EndsWith("") Then
            index = 10
        ElseIf entry.Title.Text.ToLower().EndsWith("") Or entry.Title.Text.ToLower().EndsWith("") Or entry.Title.Text.ToLower().EndsWith("") Or entry.Title.Text.ToLower().EndsWith("") Then
            index = 11
        Else
            index = 9
        End If

        If entry.IsStarred Then
            index = 6
        End If

        Return index

    End Function

    Private Sub OnHideSearchPanelClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles CloseSearchPictureBox.Click

        SearchPanel.Visible = False

    End Sub

    Private Sub UpdateContextMenuState(ByVal sender As Object, ByVal e As CancelEventArgs) Handles FolderContextMenu.Opening

        ' A tagged node enables all six collection actions, and the untagged top-level node
        ' disables them all.
        If Not IsNothing(FileTree.SelectedNode) Then

            If Not IsNothing(FileTree.SelectedNode.Tag) Then
                DeleteCollectionMenuItem.Enabled = True
                ViewParentCollectionsMenuItem.Enabled = True
                RenameCollectionMenuItem.Enabled = True
                ShareCollectionMenuItem.Enabled = True
                ViewCollectionSharingMenuItem.Enabled = True
                ExportCollectionMenuItem.Enabled = True
            Else
                DeleteCollectionMenuItem.Enabled = False
                ViewParentCollectionsMenuItem.Enabled = False
                RenameCollectionMenuItem.Enabled = False
                ShareCollectionMenuItem.Enabled = False
                ViewCollectionSharingMenuItem.Enabled = False
                ExportCollectionMenuItem.Enabled = False
            End If

        Else

            ' With no node selected, only these two are disabled; the other items keep whatever
            ' state they had last.
            ViewParentCollectionsMenuItem.Enabled = False
            RenameCollectionMenuItem.Enabled = False

        End If

    End Sub

    Private Sub OnRenameFileClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles RenameFileMenuItem.Click

        ' Only the first selected item is renamed. After OK the row is re-fetched so it shows the
        ' server's title.
        If ItemList.SelectedItems.Count > 0 Then

            Dim doc As Google.Documents.Document
            Dim renameForm As RenameDocumentForm
            Dim item As ListViewItem = ItemList.SelectedItems(0)
            doc = TryCast(item.Tag, Google.Documents.Document)
            renameForm = New RenameDocumentForm(_documentService, doc, True)

            If renameForm.ShowDialog() = DialogResult.OK Then
                Me.Cursor = Cursors.WaitCursor
                RefreshListItem(doc, item)
                Me.Cursor = Cursors.Default
            End If

            renameForm.Dispose()

        End If

    End Sub

    ''' <summary>
    ''' Re-fetches the document by ResourceId. When GetDocument returns Nothing the row is left
    ''' untouched. The Tag is replaced so later actions on the row use the fetched object. The size
    ''' column is not updated.
    ''' </summary>
    Private Sub RefreshListItem(ByVal doc As Google.Documents.Document, ByVal item As ListViewItem)

        Me.Cursor = Cursors.WaitCursor

        Dim updated As Google.Documents.Document = _documentService.GetDocument(doc.ResourceId)

        If Not IsNothing(updated) Then
            item.Text = updated.Title
            item.SubItems(1).Text = updated.Updated.ToString()
            item.Tag = updated
            item.ImageIndex = GetImageIndex(updated.DocumentEntry)
        End If

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' The tree-node counterpart of RefreshListItem. Only ImageIndex is set, so the image shown
    ''' while the node is selected does not change.
    ''' </summary>
    Private Sub RefreshTreeNode(ByVal doc As Google.Documents.Document, ByVal node As TreeNode)

        Me.Cursor = Cursors.WaitCursor

        Dim updated As Google.Documents.Document = _documentService.GetDocument(doc.ResourceId)

        If Not IsNothing(updated) Then
            node.Text = updated.Title
            node.Tag = updated
            node.ImageIndex = GetImageIndex(updated.DocumentEntry)
        End If

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub OnSettingsClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles SettingsMenuItem.Click

        Dim settings As New SettingsForm(_documentService)
        settings.ShowDialog()
        settings.Dispose()

    End Sub

    Private Sub OnRestoreClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles RestoreMenuItem.Click

        RestoreFromTray()

    End Sub

    ''' <summary>
    ''' Reverses the hiding done by MinimizeToTray; the tray icon is left visible.
    ''' </summary>
    Private Sub RestoreFromTray()

        Me.Visible = True
        WindowState = FormWindowState.Normal
        ShowInTaskbar = True

    End Sub

    Private Sub OnExitClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitMenuItem.Click

        Application.Exit()

    End Sub

    Private Sub MinimizeToTray(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        ' Resize also fires on minimize. The window hides only when the stored send-to-tray
        ' setting is on, otherwise it minimizes normally.
        If WindowState = FormWindowState.Minimized AndAlso SettingsStore.GetSendToTray() Then
            Me.Visible = False
            ShowInTaskbar = False
            WindowState = FormWindowState.Minimized
            TrayIcon.Visible = True
            TrayIcon.BalloonTipTitle = ""
            TrayIcon.BalloonTipIcon = ToolTipIcon.Info
            TrayIcon.BalloonTipText = ""
            ' The balloon timeout is given in milliseconds, so 5000 asks for five seconds.
            TrayIcon.ShowBalloonTip(5000)
        End If

    End Sub

    Private Sub OnTrayIconDoubleClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles TrayIcon.MouseDoubleClick

        RestoreFromTray()

    End Sub

    Private Sub OnHelpClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles HelpAndSupportMenuItem.Click

        Dim helpUrl As String
        Dim service As New gExplore.com.velnemex.www.gExplore
        ' Uses the same proxy as the current request, so GetRequest() must already hold a request.
        ' Process.Start opens the returned URL with the system's default handler.
        service.Proxy = _documentService.GetRequest().Proxy
        helpUrl = service.GetHelpAndSupportURL()
        service.Dispose()
        Process.Start(helpUrl)

    End Sub

    Private Sub OnDeleteClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeleteCollectionMenuItem.Click

        ' Requires a selected tree node; the untagged top-level node cannot be deleted.
        If Not IsNothing(FileTree.SelectedNode.Tag) Then

            Dim folder As Google.Documents.Document = TryCast(FileTree.SelectedNode.Tag, Google.Documents.Document)

            If MsgBox("" & folder.Title & "", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                Me.Cursor = Cursors.WaitCursor
                ' Contents are deleted before the folder itself, so the folder is empty when its
                ' own delete is sent.
                DeleteFolderContents(folder)
                _documentService.GetRequest().Delete(New Uri("" & folder.ResourceId), folder.ETag)
                ' The node is removed only after both server calls return without an exception.
                FileTree.SelectedNode.Remove()
                Me.Cursor = Cursors.Default
            End If

        End If

    End Sub

    ''' <summary>
    ''' Recursively deletes everything inside a folder, emptying each subfolder before deleting it.
    ''' For folder F holding d1 and subfolder S with d2, the order is d2, then S, with d1 in its
    ''' turn among F's entries. A new request is installed at every level, and each delete carries
    ''' the entry's ETag.
    ''' </summary>
    Private Sub DeleteFolderContents(ByVal folder As Google.Documents.Document)

        _documentService.SetRequest(New Google.Documents.DocumentsRequest(_documentService.GetRequestSettings()))
        _documentService.GetRequest().Proxy = _documentService.GetProxy()

        Dim contents As Google.GData.Client.Feed(Of Google.Documents.Document) = _documentService.GetRequest().GetFolderContent(folder)
        Dim child As Google.Documents.Document

        For Each child In contents.Entries
            If child.DocumentEntry.IsFolder Then
                DeleteFolderContents(child)
                ' DoEvents lets the UI repaint between subfolders. It also lets other handlers run
                ' in the middle of the deletion.
                Application.DoEvents()
            End If
            _documentService.GetRequest().Delete(New Uri("" & child.ResourceId), child.ETag)
        Next

    End Sub

    Private Sub OnRemoveFromCollectionClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles RemoveFromCollectionMenuItem.Click

        RemoveSelectedFromCollection()

    End Sub

    Private Sub OnExportCollectionClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExportCollectionMenuItem.Click

        ' Requires a selected tree node; the top-level node gives the dialog a Nothing folder.
        Dim folder As Google.Documents.Document = TryCast(FileTree.SelectedNode.Tag, Google.Documents.Document)
        Dim exportForm As New ExportOptionsForm(_documentService, folder)
        exportForm.ShowDialog()
        exportForm.Dispose()

    End Sub

    Private Sub OnNewFolderClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles NewCollectionMenuItem.Click

        ' With a selected node, the new collection goes under it, or under the top level for the
        ' untagged node. With no selection the dialog runs with Nothing, and the tree is not
        ' updated.
        If Not IsNothing(FileTree.SelectedNode) Then

            Dim dialog As CollectionNameDialog
            Dim parentFolder As Google.Documents.Document = TryCast(FileTree.SelectedNode.Tag, Google.Documents.Document)
            dialog = New CollectionNameDialog(_documentService, parentFolder)

            If dialog.ShowDialog() = DialogResult.OK Then

                ' The new collection is fetched by its resource id. The new node shows
                ' the entered name, not the fetched title.
                Dim newFolder As Google.Documents.Document = _documentService.GetDocument(dialog.GetCreatedResourceId())

                Dim newNode As New TreeNode(dialog.GetEnteredName())
                newNode.Tag = newFolder
                newNode.SelectedImageIndex = 7
                newNode.ImageIndex = 7

                FileTree.SelectedNode.Nodes.Add(newNode)
                ' Expands the parent so the new child is visible at once.
                FileTree.SelectedNode.Expand()

            End If
            dialog.Dispose()

        Else

            Dim rootDialog As New CollectionNameDialog(_documentService, Nothing)
            rootDialog.ShowDialog()
            rootDialog.Dispose()

        End If

    End Sub

    Private Sub OnRefreshClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles RefreshCollectionsMenuItem.Click

        LoadDocumentTree()

    End Sub

    Private Sub OnStarToggleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles StarredMenuItem.Click

        Dim doc As Google.Documents.Document
        Dim item As ListViewItem

        If ItemList.SelectedItems.Count > 0 Then

            ' Each selected item has its own Try block, so one failure is reported and the loop
            ' continues with the rest.
            For Each item In ItemList.SelectedItems

                doc = TryCast(item.Tag, Google.Documents.Document)

                Try
                    ' The star is flipped on the local entry first, then the whole AtomEntry is
                    ' sent with Update, and then the row is re-fetched to show the server's state.
                    doc.DocumentEntry.IsStarred = Not doc.DocumentEntry.IsStarred
                    _documentService.GetService().Update(doc.AtomEntry)
                    RefreshListItem(doc, item)
                Catch ex As Exception
                    Logger.WriteException(ex)
                    MsgBox("" & doc.Title & ".", MsgBoxStyle.Critical)
                End Try

            Next

        End If

    End Sub

End Class
