Imports Google.Documents
Imports Google.GData.Client
Imports Google.GData.Documents
Imports System.ComponentModel
Imports System.Net
Imports System.IO

Partial Public NotInheritable Class MainForm
    Inherits System.Windows.Forms.Form

#Region "Members"


#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Refreshes the treeview with what is on Google Docs
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub LoadDocumentTree()
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        FileTree.Nodes.Clear()

        Dim doc As Document
        Dim node As TreeNode


        Dim rootnode = New TreeNode(My.Resources.Form1_OnlineStorage)
        rootnode.SelectedImageIndex = 7
        rootnode.ImageIndex = 7
        FileTree.Nodes.Add(rootnode)
        FileTree.SelectedNode = rootnode

        ' A new request is built from the username each time the tree is loaded.
        _documentService.SetRequest(New DocumentsRequest(_documentService.GetRequestSettings))


        ' The proxy is set on the request made just above, so this line must come after
        ' SetRequest.
        _documentService.GetRequest.Proxy = _documentService.GetProxy

        'request the feed
        Dim feed As Feed(Of Document) = _documentService.GetRequest.GetFolders()


        Dim fldrs As List(Of Document) = New List(Of Document)
        fldrs.AddRange(feed.Entries)

        ' Only entries with no parent folder go directly under the root. Nested ones are reached
        ' through AddChildNodes.
        For Each doc In fldrs
            If doc.ParentFolders.Count = 0 Then

                If doc.Type <> Document.DocumentType.Folder Then
                    node = AddTreeNode(rootnode.Nodes, doc)
                Else
                    node = AddTreeNode(rootnode.Nodes, doc)
                    'add child folders
                    AddChildNodes(node.Nodes, doc, fldrs)

                End If
            End If
        Next


        rootnode.Expand()

        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub


    ''' <summary>
    ''' Refreshes the listview of documents in the selected folder
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadFolderContents(ByVal node As Document)
        Me.Cursor = Cursors.WaitCursor

        ItemList.Items.Clear()

        Try

            ' The request and proxy are set up again only when there is no service yet.
            If IsNothing(_documentService.GetRequest) Then
                _documentService.SetRequest(New DocumentsRequest(_documentService.GetRequestSettings))
                _documentService.GetRequest.Proxy = _documentService.GetProxy
            End If

            Dim feed As Feed(Of Document) = Nothing
            ' When node is Nothing the feed stays Nothing, the list stays empty and the status
            ' shows 0.
            If Not IsNothing(node) Then
                feed = _documentService.GetRequest.GetFolderContent(node)
            End If

            ' iterate through all of the documents returned 
            If Not IsNothing(feed) Then
                For Each entry As Document In feed.Entries
                    If entry.DocumentEntry.IsFolder = False Then

                        If (IsNothing(node) = False) Then
                            AddDocumentItem(entry)
                        Else
                            ' Is not in another folder
                            If entry.DocumentEntry.ParentFolders.Count = 0 Then
                                AddDocumentItem(entry)
                            End If
                        End If
                    End If
                Next
            End If

            ' Columns are resized only when there are items, so an empty folder keeps the current
            ' widths.
            If Me.ItemList.Items.Count > 0 Then
                For Each col As ColumnHeader In ItemList.Columns
                    col.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
                Next
            End If

            StatusStripLabel.Text = Me.ItemList.Items.Count.ToString() & My.Resources.Form1_UpdateFileListing_14

        Catch ex As Exception
            ' The cursor is reset before the message box so the dialog does not appear under a
            ' wait cursor.
            Me.Cursor = Cursors.Default
            Logger.WriteException(ex)
            MessageBox.Show(My.Resources.Form1_UpdateFileListing_32 & ex.Message, My.Resources.Form1_UpdateFileListing_41, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Removes the selected documents from the shown collection
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub RemoveSelectedFromCollection()

        If Me.ItemList.SelectedItems.Count > 0 Then

            Dim MsgboxText As String = My.Resources.Form1_Delete_1 & Me.ItemList.SelectedItems.Count.ToString() & My.Resources.Form1_Delete_2 & Me.FileTree.SelectedNode.Text & My.Resources.Form1_Delete_3

            Dim dr As Integer = MessageBox.Show(MsgboxText, My.Resources.Form1_Delete_4, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)

            If dr = Windows.Forms.DialogResult.Yes Then

                Dim item As ListViewItem
                For Each item In Me.ItemList.SelectedItems
                    Try
                        Dim doc As Document = item.Tag
                        Cursor = System.Windows.Forms.Cursors.WaitCursor

                        'delete object
                        _documentService.GetService.Delete(doc.AtomEntry, False)
                        item.Remove()
                    Catch ex As Exception
                        Cursor = System.Windows.Forms.Cursors.Default
                        Logger.WriteException(ex)

                        ' With several items selected, answering No stops the remaining deletes.
                        ' Items already deleted stay removed.
                        If Me.ItemList.SelectedItems.Count > 1 Then
                            If MsgBox(My.Resources.Form1_Delete_5 & item.Text & My.Resources.Form1_Delete_6, MsgBoxStyle.Critical Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit For
                        Else
                            MsgBox(My.Resources.Form1_Delete_5 & item.Text & My.Resources.Form1_Delete_7, MsgBoxStyle.Critical)

                        End If

                    Finally
                        Cursor = Cursors.Default

                    End Try
                Next

            End If
        End If
    End Sub

    ''' <summary>
    ''' Views the selected Document in the default browser
    ''' </summary>
    ''' <param name="entry"></param>
    ''' <remarks></remarks>
    Private Sub OpenDocumentLink(ByVal entry As Global.Google.GData.Documents.DocumentEntry)
        Cursor = Cursors.WaitCursor
        Try
            ' If the default handler fails with a Win32Exception, the URL is passed to the program
            ' named in the resource. Other exceptions go to the caller.
            Process.Start(entry.AlternateUri.ToString)
        Catch ex As Win32Exception
            Logger.WriteException(ex)
            Process.Start(My.Resources.Form1_ViewInBrowser_5, entry.AlternateUri.ToString)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Adds the passed nodes as child nodes to an already existing node
    ''' </summary>
    ''' <param name="nodes">The nodes of the parent node</param>
    ''' <param name="parent">The parent Document</param>
    ''' <param name="documents">The list of Documents</param>
    ''' <remarks></remarks>
    Private Sub AddChildNodes(ByVal nodes As TreeNodeCollection, ByVal parent As Document, ByVal documents As List(Of Document))

        ' Children are matched on the parent's Self link. An entry with several parent folders
        ' gets a node under each of them.
        For Each child As Document In documents
            If child.ParentFolders.Contains(parent.Self) Then
                Dim node = AddTreeNode(nodes, child)
                AddChildNodes(node.Nodes, child, documents)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Finds the node that holds a given document
    ''' </summary>
    ''' <param name="nodes"></param>
    ''' <param name="doc"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function FindTreeNode(ByVal nodes As TreeNodeCollection, ByVal doc As Document) As TreeNode
        Dim node As TreeNode
        ' Depth-first search by Id that returns the first match, or Nothing when no node holds the
        ' document.
        For Each node In nodes
            Dim nodeDoc As Document = TryCast(node.Tag, Document)
            If Not IsNothing(nodeDoc) AndAlso nodeDoc.Id = doc.Id Then
                Return node
            Else
                Dim found = FindTreeNode(node.Nodes, doc)
                If Not found Is Nothing Then Return found
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Adds a Document to a TreeNodeCollection
    ''' </summary>
    ''' <param name="nodes"></param>
    ''' <param name="doc"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function AddTreeNode(ByVal nodes As TreeNodeCollection, ByVal doc As Document) As TreeNode
        Dim node As TreeNode = New TreeNode(doc.Title)
        node.Tag = doc

        ' Icon indices used here: folder 7 (same as the root), document 2, spreadsheet 3,
        ' presentation 4, PDF 5, and any other type 2.
        If doc.Type = Document.DocumentType.Folder Then
            node.ImageIndex = 7
            node.SelectedImageIndex = 7
        ElseIf doc.Type = Document.DocumentType.Document Then
            node.ImageIndex = 2
            node.SelectedImageIndex = 2
        ElseIf doc.Type = Document.DocumentType.Spreadsheet Then
            node.ImageIndex = 3
            node.SelectedImageIndex = 3
        ElseIf doc.Type = Document.DocumentType.Presentation Then
            node.ImageIndex = 4
            node.SelectedImageIndex = 4
        ElseIf doc.Type = Document.DocumentType.PDF Then
            node.ImageIndex = 5
            node.SelectedImageIndex = 5
        Else
            node.ImageIndex = 2
            node.SelectedImageIndex = 2
        End If

        nodes.Add(node)
        Return node
    End Function

    ''' <summary>
    ''' Finds the nodes of the parent folder of a given document
    ''' </summary>
    ''' <param name="nodes"></param>
    ''' <param name="doc"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function FindParentNodeCollection(ByVal nodes As TreeNodeCollection, ByVal doc As Document) As TreeNodeCollection
        ' Depth-first search that returns the child collection of the first node whose document is
        ' a parent of doc. Untagged nodes such as the root are not matched, but their children are
        ' still searched.
        Dim node As TreeNode
        For Each node In nodes
            Dim nodeDoc As Document = TryCast(node.Tag, Document)
            If nodeDoc IsNot Nothing AndAlso doc.ParentFolders.Contains(nodeDoc.Self) Then
                Return node.Nodes
            Else
                Dim found = FindParentNodeCollection(node.Nodes, doc)
                If Not found Is Nothing Then Return found
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Adds the folder of a given document to the tree and returns its nodes
    ''' </summary>
    ''' <param name="doc"></param>
    ''' <param name="folders"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function FindFolderNodes(ByVal doc As Document, ByVal folders As List(Of Document)) As TreeNodeCollection
        ' Each call adds a new node for the first listed folder that holds doc, so calling it
        ' twice adds a duplicate. When no folder matches, it adds nothing and returns the
        ' top-level nodes.
        Dim node As TreeNode = Nothing
        For Each folder As Document In folders
            If doc.ParentFolders.Contains(folder.Self) Then
                Dim parentNodes As TreeNodeCollection = Nothing
                If folder.ParentFolders.Count <> 0 Then
                    parentNodes = FindParentNodeCollection(FileTree.Nodes, folder)
                End If
                ' A folder whose own parent is not yet in the tree is placed at the top level.
                node = AddTreeNode(If(parentNodes Is Nothing, FileTree.Nodes, parentNodes), folder)
                Return node.Nodes
            End If
        Next
        Return FileTree.Nodes
    End Function

    ''' <summary>
    ''' Shows the folder icon on folder nodes that have children
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub UpdateFolderIcon(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles FileTree.AfterExpand
        Dim node As TreeNode = e.Node
        Dim doc As Document = TryCast(node.Tag, Document)
        ' An untagged node such as the root counts as a folder, so it gets the folder icon once it
        ' has children.
        Dim docType As Document.DocumentType = If(doc Is Nothing, Document.DocumentType.Folder, doc.Type)
        If node.Nodes.Count > 0 AndAlso docType = Document.DocumentType.Folder Then
            node.SelectedImageIndex = 7
            node.ImageIndex = 7
        End If
    End Sub

    ''' <summary>
    ''' Loads the tree and shows the startup windows
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub OnFormLoad(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' The tray menu shares IconList with the tree.
        TrayMenu.ImageList = IconList
        LoadDocumentTree()

        ' DateDiff with DateInterval.Day counts day boundaries. A last check 8 days ago runs the
        ' check; one 7 days ago does not.
        If DateDiff(DateInterval.Day, SettingsStore.GetLastCheckDate(), Now) > 7 AndAlso SettingsStore.GetEnableWeeklyUpdateChecks() Then
            UpdateChecker.CheckForUpdates(Me, True, _documentService)
        End If

        If SettingsStore.ShowWelcome() Then
            Dim frm As gExplore.Welcome = New gExplore.Welcome()
            frm.TopMost = True
            frm.Show()
        End If
    End Sub


    ''' <summary>
    ''' Shuts down gExplore
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub OnExitClicked(ByVal sender As Object, ByVal e As EventArgs) Handles ExitMenuItemAlt.Click
        Application.Exit()
    End Sub


    ''' <summary>
    ''' Opens the document upload dialog for the selected folder
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ShowDocumentUploadDialog()

        Dim selectedFolder As Document = Nothing
        If Not IsNothing(FileTree.SelectedNode) Then
            selectedFolder = TryCast(FileTree.SelectedNode.Tag, Document)
        End If

        Dim uploadForm As DocumentUploadForm = New DocumentUploadForm(_documentService, selectedFolder)
        Dim result As DialogResult = uploadForm.ShowDialog()

        ' the folder listing is refreshed when the selected folder was changed
        If result = Windows.Forms.DialogResult.OK Then

            Dim doc As Document
            If Not IsNothing(selectedFolder) Then

                ' The dialog must return at least one document when it closes with OK. The listing
                ' is reloaded only when the first returned document is the selected folder.
                doc = uploadForm.GetDocuments()(0)
                If doc.ResourceId = selectedFolder.ResourceId Then

                    LoadFolderContents(selectedFolder)

                End If
            End If
        End If

        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
        uploadForm.Dispose()
    End Sub

    ''' <summary>
    ''' Opens the document upload dialog
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub OnUploadFileClick(ByVal sender As Object, ByVal e As EventArgs) Handles UploadFileMenuItem.Click
        ShowDocumentUploadDialog()
    End Sub

    ''' <summary>
    ''' Displays the Change Permissions dialog
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub OnPermissionsClicked(ByVal sender As Object, ByVal e As EventArgs)
        My.Forms.PermissionsForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the seletected file in the web browser
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub OnOpenDocumentClicked(ByVal sender As Object, ByVal e As EventArgs) Handles OpenInBrowserMenuItem.Click


        If ItemList.SelectedItems.Count > 0 Then
            Try
                Dim doc As Document = ItemList.SelectedItems(0).Tag
                OpenDocumentLink(doc.DocumentEntry)
            Catch ex As Exception
                Logger.WriteException(ex)
                MsgBox(My.Resources.Form1_OpenToolStripMenuItem_Click_1, MsgBoxStyle.Critical)
            End Try
        End If


    End Sub


    ''' <summary>
    ''' Sets the state of the toolbar options.  Right now it enables or disables the options of
    ''' the context menu.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub OnContextMenuOpening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ItemContextMenu.Opening

        ' With no item selected, every item action is disabled, including the PDF and local-edit
        ' entries.
        If Me.ItemList.SelectedItems.Count = 0 Then

            FindMenuItem.Enabled = False
            RemoveFromCollectionMenuItem.Enabled = False
            DownloadFileMenuItem.Enabled = False
            RenameFileMenuItem.Enabled = False
            StarredMenuItem.Enabled = False
            CopyNamesMenuItem.Enabled = False
            ViewFileCollectionsMenuItem.Enabled = False
            AdvancedPropertiesMenuItem.Enabled = False
            DeleteFileMenuItem.Enabled = False
            ShareMenuItem.Enabled = False
            ViewSharingMenuItem.Enabled = False
            SelectMenuItem.Enabled = False
            SendToKindleMenuItem.Enabled = False
            UploadNewVersionMenuItem.Enabled = False
            EmailFileMenuItem.Enabled = False
            EditLocallyMenuItem.Enabled = False

        Else

            FindMenuItem.Enabled = True
            DownloadFileMenuItem.Enabled = True
            RenameFileMenuItem.Enabled = True
            StarredMenuItem.Enabled = True
            CopyNamesMenuItem.Enabled = True
            ViewFileCollectionsMenuItem.Enabled = True
            AdvancedPropertiesMenuItem.Enabled = True
            ShareMenuItem.Enabled = True
            ViewSharingMenuItem.Enabled = True
            DeleteFileMenuItem.Enabled = True
            SelectMenuItem.Enabled = True
            EmailFileMenuItem.Enabled = True

            Dim doc As Google.Documents.Document
            doc = TryCast(Me.ItemList.SelectedItems(0).Tag, Google.Documents.Document)

            'disabled remove from folder on the root folder
            If doc.DocumentEntry.ParentFolders.Count > 0 Then
                RemoveFromCollectionMenuItem.Enabled = True
            Else
                RemoveFromCollectionMenuItem.Enabled = False
            End If


            If doc.DocumentEntry.IsStarred Then
                StarredMenuItem.Text = My.Resources.Form1_MenuToolStrip_Opening_1
            Else
                StarredMenuItem.Text = My.Resources.Form1_MenuToolStrip_Opening_14

            End If

            ' The star text and the document and local-edit states follow the first selected item
            ' only.
            If doc.DocumentEntry.IsDocument Then
                UploadNewVersionMenuItem.Enabled = True
                EditLocallyMenuItem.Enabled = False
            Else
                UploadNewVersionMenuItem.Enabled = False
                EditLocallyMenuItem.Enabled = True
            End If

            ' Stays True only if every selected item is a PDF and none is a document. The first
            ' item that fails the test ends the loop.
            Dim onlyPdfs As Boolean = True

            Dim item As ListViewItem
            For Each item In ItemList.SelectedItems
                doc = item.Tag

                'only enabled the PDF menu item if there are only PDF files highlighted
                If doc.DocumentEntry.IsDocument Or doc.DocumentEntry.IsPDF = False Then
                    onlyPdfs = False
                    Exit For

                End If
            Next

            SendToKindleMenuItem.Enabled = (onlyPdfs)

        End If

        ' Listing download needs a tree node tagged with a Document, so it is disabled on the
        ' untagged root.
        Dim nodeTag As Google.Documents.Document = TryCast(FileTree.SelectedNode.Tag, Google.Documents.Document)
        If IsNothing(nodeTag) Then
            DownloadDirectoryListingMenuItem.Enabled = False

        Else
            DownloadDirectoryListingMenuItem.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' Saves the selected document to a file.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub OnSaveFileClicked(ByVal sender As Object, ByVal e As EventArgs) Handles DownloadFileMenuItem.Click


        If ItemList.SelectedItems.Count > 0 Then

            Dim doc As Document = TryCast(ItemList.SelectedItems(0).Tag, Document)
            SaveDocumentAs(doc)
        End If


    End Sub


    ''' <summary>
    ''' Exports the document to a file
    ''' </summary>
    ''' <param name="doc"></param>
    ''' <remarks></remarks>
    Private Sub SaveDocumentAs(ByVal doc As Document)
        ' Presentation is tested first, then spreadsheet, then document, and all other types use
        ' the last filter.
        If doc.DocumentEntry.IsPresentation Then
            SaveDialog.Filter = My.Resources.Form1_ExportDocument_1
        ElseIf doc.DocumentEntry.IsSpreadsheet Then
            SaveDialog.Filter = My.Resources.Form1_ExportDocument_2
        ElseIf doc.DocumentEntry.IsDocument Then
            SaveDialog.Filter = My.Resources.Form1_ExportDocument_3
        Else
            SaveDialog.Filter = My.Resources.Form1_ExportDocument_4
        End If

        SaveDialog.FileName = doc.Title
        SaveDialog.Title = My.Resources.Form1_ExportDocument_5
        SaveDialog.CheckFileExists = False
        SaveDialog.CheckPathExists = True
        SaveDialog.OverwritePrompt = True
        SaveDialog.ShowHelp = False

        If SaveDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            'write the stream
            Dim outputFile As String = DownloadDocument(doc, SaveDialog.FileName)
            ' Only a non-empty path returned by DownloadDocument counts as saved. Otherwise
            ' neither the decrypt offer nor the success message appears.
            If outputFile <> String.Empty Then

                ' Decryption is offered before the success message, and only for titles ending
                ' with the crypto extension from resources.
                If doc.Title.EndsWith(My.Resources.Form1_OpenToolStripMenuItem_Click_CryptoExtension) Then
                    If MsgBox(My.Resources.Form1_ExportDocument_6, MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                        Dim frm As gExplore.DecryptFile = New gExplore.DecryptFile(SaveDialog.FileName)
                        frm.ShowDialog()
                    End If
                End If

                MsgBox(My.Resources.Form1_ExportDocument_7 & SaveDialog.FileName & My.Resources.Form1_ExportDocument_8, MsgBoxStyle.Information)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Writes the stream to a file
    ''' </summary>
    ''' <param name="content"></param>
    ''' <remarks></remarks>
    Private Sub DownloadToFile(ByVal content As Stream, ByVal fileName As String, ByVal doc As Document)
        Cursor = Cursors.WaitCursor

        Dim progress As ProgressForm = Nothing
        ' With a size of zero there is no progress window and no percentage. The same check in the loop
        ' keeps the percent step from dividing by zero.
        If doc.QuotaBytesUsed > 0 Then
            ' The progress maximum comes from QuotaBytesUsed. Sizes above Int32.MaxValue make
            ' Convert.ToInt32 throw an OverflowException.
            progress = New ProgressForm(My.Resources.Form1_WriteStream_1 & doc.Title & My.Resources.Form1_WriteStream_2, Convert.ToInt32(doc.QuotaBytesUsed))
            progress.Show()
        End If


        StatusStripLabel.Text = My.Resources.Form1_WriteStream_1 & doc.Title & My.Resources.Form1_WriteStream_3

        Dim fs As FileStream = Nothing
        Dim bufferSize As Integer = 2048
        Dim bytesread As Integer = 0
        Dim buffer As Byte() = New Byte(bufferSize - 1) {}
        Dim bytesWritten As Long = 0

        ' A failed read or write still closes the streams and the progress window.
        Try
            ' FileMode.Create truncates an existing file. The save dialog has already asked before
            ' overwriting.
            fs = New FileStream(fileName, FileMode.Create)

            ' write the file to disk
            Do
                ' Read can return fewer than bufferSize bytes, so only bytesread bytes are written. A
                ' return of 0 marks the end of the stream; that pass writes nothing and the loop ends.
                bytesread = content.Read(buffer, 0, bufferSize)
                fs.Write(buffer, 0, bytesread)
                ' allow the UI to update itself so that is doesn't look hung to the user
                Application.DoEvents()

                ' DoEvents lets other event handlers of this form run while the download loop is still
                ' going.
                If IsNothing(progress) = False Then
                    progress.AdvanceProgress(bytesread)
                    progress.Refresh()
                End If

                bytesWritten += bytesread
                If doc.QuotaBytesUsed > 0 Then
                    ' Example: 3,072 of 4,096 bytes gives 75. Math.Round with 0 digits rounds halves
                    ' to even, so 2.5 shows as 2. The value is not capped, so a stream longer than
                    ' QuotaBytesUsed shows more than 100.
                    Dim percent As Integer = Convert.ToInt32(Math.Round(bytesWritten / doc.QuotaBytesUsed * 100, 0))
                    StatusStripLabel.Text = My.Resources.Form1_WriteStream_1 & doc.Title & My.Resources.Form1_WriteStream_6 & percent.ToString() & My.Resources.Form1_WriteStream_7
                End If

            Loop While bytesread > 0
            fs.Flush()
        Finally
            If Not IsNothing(fs) Then fs.Close()
            Cursor = Cursors.Default
            content.Close()

            If IsNothing(progress) = False Then
                progress.Close()
                progress.Dispose()
            End If
        End Try

        ' Resets the status text that the percent updates kept rewriting.
        StatusStripLabel.Text = Application.ProductName

    End Sub


#End Region

End Class
