' Menu, context-menu, keyboard and drag handlers for the main window, all working through the
' shared _documentService. Three kinds of Tag are involved. Rows in ItemList carry a
' Google.Documents.Document, and FileTree nodes carry the folder's Document. Rows in the list view
' inside each later tab carry a raw DocumentEntry, so those handlers first re-fetch a Document by
' ResourceId. Most actions show a modal dialog, dispose it, and on an OK result refresh only the
' affected part: the list, one row, one node or the whole tree. Closing a tab from the context
' menu depends on OnTabRightClick having stored _currentTabPage first.
Imports System.ComponentModel
Imports System.IO
Imports Google.GData.Client
Imports Google.GData.Documents
Imports Google.Documents

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Private Sub OnRefreshListClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshDocumentsMenuItem.Click

        ' With no tree node selected, LoadFolderContents is given Nothing rather than a folder.
        If Not IsNothing(FileTree.SelectedNode) Then

            Dim folder As Google.Documents.Document = FileTree.SelectedNode.Tag

            Me.LoadFolderContents(folder)

        Else

            Me.LoadFolderContents(Nothing)

        End If

    End Sub

    Private Sub OnViewFileCollectionsClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewFileCollectionsMenuItem.Click

        If (ItemList.SelectedItems.Count > 0) Then

            Dim document As Google.Documents.Document = ItemList.SelectedItems(0).Tag
            ' True makes EditDocumentFolders reload only the current folder's list after a change,
            ' since a file's membership does not alter the tree.
            Me.EditDocumentFolders(document, True)

        End If

    End Sub

    ''' <summary>
    ''' Builds the document's current parent folder URIs and hands them to DocumentPropertiesDialog.
    ''' A refresh happens only when the dialog returns OK and also reports FoldersChanged.
    ''' refreshFolder picks the scope: True reloads the folder shown in the list, which suits a
    ''' file; False rebuilds the whole tree, which is needed when a collection's own parents have
    ''' changed.
    ''' </summary>
    Private Sub EditDocumentFolders(ByVal document As Google.Documents.Document, ByVal refreshFolder As Boolean)

        Dim list As New List(Of String)

        For Each link As Google.GData.Client.AtomLink In document.DocumentEntry.ParentFolders
            list.Add(link.AbsoluteUri)
        Next

        ' The currently shown folder, Nothing when no node is selected in the tree.
        Dim selectedFolder As Google.Documents.Document = FileTree.SelectedNode?.Tag
        ' selectedFolder is captured before the dialog opens, so the reload targets the folder
        ' that was shown when editing started.
        Dim dialog As New DocumentPropertiesDialog(Me._documentService, list, document, selectedFolder)
        If dialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If dialog.FoldersChanged Then
                If refreshFolder Then
                    Me.LoadFolderContents(selectedFolder)
                Else
                    Me.LoadDocumentTree()
                End If
            End If
        End If
        ' Disposed on every path, including Cancel, because a form shown with ShowDialog is not
        ' disposed on close.
        dialog.Dispose()


    End Sub


    Private Sub OnRenameCollectionClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RenameCollectionMenuItem.Click

        If Not IsNothing(FileTree.SelectedNode) Then

            Dim folder As Google.Documents.Document = FileTree.SelectedNode.Tag
            ' False tells RenameDocumentForm it is renaming a collection from the tree rather than
            ' a list item.
            Dim renameForm As New RenameDocumentForm(Me._documentService, folder, False)
            If (renameForm.ShowDialog() = Windows.Forms.DialogResult.OK) Then

                ' The node is refreshed from the server instead of from the dialog, and
                ' ShowNodePath then redraws the path display with the new title.
                Me.RefreshTreeNodeTitle(folder, FileTree.SelectedNode)
                Me.ShowNodePath(FileTree.SelectedNode)

            End If

            renameForm.Dispose()

        End If

    End Sub

    ''' <summary>
    ''' Re-fetches the document by ResourceId and stores the returned object in node.Tag, so later
    ''' handlers on this node work with the server's copy. When GetDocument returns Nothing, the
    ''' node is left unchanged.
    ''' </summary>
    Private Sub RefreshTreeNodeTitle(ByVal document As Google.Documents.Document, ByVal node As TreeNode)

        ' Set the Wait cursor
        Me.Cursor = Cursors.WaitCursor

        Dim refreshed As Google.Documents.Document = Me._documentService.GetDocument(document.ResourceId)
        If Not IsNothing(refreshed) Then
            node.Text = refreshed.Title
            node.Tag = refreshed
        End If


        ' Set the Arrow cursor
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub ShowDropStatus(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles FileTree.DragOver

        ' Only drags whose data is the list's selected-item collection update the status text. Any
        ' other drag data yields Nothing and is ignored.
        Dim items As Windows.Forms.ListView.SelectedListViewItemCollection = e.Data.GetData(GetType(ListView.SelectedListViewItemCollection))

        If Not IsNothing(items) Then

            ' Return the node at the tree view's client location.
            Dim targetNode As TreeNode = FileTree.GetNodeAt(FileTree.PointToClient(New Point(e.X, e.Y)))

            ' While the pointer is over empty space no node is found and the previous text stays;
            ' OnResetStatusText restores it when the drag leaves the tree.
            If Not IsNothing(targetNode) Then StatusStripLabel.Text = "Moving " + items.Count.ToString + " file(s) to " + targetNode.Text + "..."

        End If

    End Sub

    Private Sub CopySelectedNames(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyNamesMenuItem.Click

        Try

            If ItemList.SelectedItems.Count > 1 Then

                ' The user selected more than one subject, concatenate the subjects and put
                ' them in the clipboard.
                Dim text As String = String.Empty

                Dim item As ListViewItem
                ' Every name, including the last, is followed by a newline, so two selections "a"
                ' and "b" give "a" vbNewLine "b" vbNewLine.
                For Each item In ItemList.SelectedItems

                    text = text + item.Text + vbNewLine

                Next item

                ' The arguments keep the data on the clipboard after the program exits and retry
                ' up to 5 times, 200 ms apart, if the clipboard is busy.
                Windows.Forms.Clipboard.SetDataObject(text, True, 5, 200)

            ElseIf ItemList.SelectedItems.Count = 1 Then

                ' Only one subject is selected so just put it in the clipboard.
                Windows.Forms.Clipboard.SetDataObject(ItemList.SelectedItems(0).Text, True, 5, 200)

            End If

        Catch ex As Exception
            Logger.WriteException(ex)
            ' With no selection, nothing is copied and no message is shown.
            MsgBox("An error occured while copying the text to the clipboard", MsgBoxStyle.Critical)
        End Try

    End Sub

    Private Sub OnDeleteMenuClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteFileMenuItem.Click

        Call Me.DeleteSelectedDocuments()

    End Sub

    Private Sub DeleteSelectedDocuments()


        If ItemList.SelectedItems.Count > 0 Then
            ' Deletes are sent one at a time. Rows whose server delete succeeded are removed
            ' before any failure, and they stay removed even when the user stops at a later error.
            If MsgBox("Are you sure you want to permanently delete " + ItemList.SelectedItems.Count.ToString + " file(s)?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then

                For Each item As ListViewItem In ItemList.SelectedItems
                    Dim document As Google.Documents.Document = item.Tag
                    ' TryDeleteRemoteEntry reports failure as False instead of throwing, so this
                    ' loop decides whether to continue.
                    If (Me.TryDeleteRemoteEntry(document.DocumentEntry)) Then
                        item.Remove()
                    Else
                        If MsgBox("Error deleting " + document.Title + ". Continue with next file?", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical) = MsgBoxResult.No Then
                            Exit For
                        End If
                    End If
                Next

            End If
        End If

    End Sub

    Private Sub OnSearchTextKeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SearchTextBox.KeyDown

        If (e.KeyCode = Keys.Enter) Then

            Call Me.LoadSearchResultsTab()
            e.Handled = False
            ' In Windows Forms, setting SuppressKeyPress also sets Handled, so Enter never reaches
            ' KeyPress or the text box after the search has been started.
            e.SuppressKeyPress = True

        End If

    End Sub

    Private Sub OnTabRightClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TabControl.MouseUp

        If (e.Button = Windows.Forms.MouseButtons.Right) Then

            ' Each tab's header rectangle is hit-tested against the click point, which is in
            ' TabControl client coordinates.
            For index As Integer = 0 To TabControl.TabCount - 1

                Dim tabRect As Rectangle = TabControl.GetTabRect(index)

                If (tabRect.Contains(e.Location)) Then

                    ' Index 0 is excluded, so the first tab never gets the close menu; only later
                    ' tabs can be closed this way.
                    If (index > 0) Then
                        ' Stored for OnCloseTabClick, which runs after the menu closes and no
                        ' longer knows which tab was clicked.
                        _currentTabPage = TabControl.TabPages(index)
                        SearchTabContextMenu.Show(TabControl.TabPages(index), e.Location, ToolStripDropDownDirection.Default)
                    End If

                End If

            Next index

        End If

    End Sub

    Private Sub OnCloseTabClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseTabMenuItem.Click

        ' Disposing a TabPage also removes it from the TabControl.
        _currentTabPage.Dispose()

    End Sub

    Private Sub OnCloseAllTabs(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseAllTabsMenuItem.Click

        ' Each disposal removes the page at index 1, so the next page moves into that slot. With 4
        ' tabs the loop runs for 1 to 3, disposing three pages and leaving tab 0.
        For index As Integer = 1 To TabControl.TabPages.Count - 1
            TabControl.TabPages(1).Dispose()
        Next index

    End Sub

    Private Sub OnOpenSelectedItem(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchResultOpenInBrowserMenuItem.Click

        ' The tab's first control is treated as the ListView holding the results, so every
        ' search-tab handler depends on that layout.
        Dim listView As ListView = TabControl.SelectedTab.Controls(0)

        If listView.SelectedItems.Count > 0 Then

            Try

                Dim item As ListViewItem = listView.SelectedItems(0)
                ' Search rows carry a DocumentEntry, not a Document, so the entry is passed on
                ' directly.
                Dim entry As Google.GData.Documents.DocumentEntry = item.Tag

                Me.OpenDocumentLink(entry)

            Catch ex As Exception
                Logger.WriteException(ex)
                MsgBox("An error occurred while opening the file", MsgBoxStyle.Critical)
            End Try

        End If

    End Sub

    Private Sub OnChangeSharing(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShareMenuItem.Click

        If ItemList.SelectedItems.Count > 0 Then

            Dim document As Google.Documents.Document = ItemList.SelectedItems(0).Tag
            ' Only an OK from the sharing dialog triggers RefreshListItem; the row is the same
            ' selected item the document came from.
            If Me.ShowSharingDialog(document, True) Then
                Me.RefreshListItem(document, ItemList.SelectedItems(0))
            End If

        End If

    End Sub

    ''' <summary>
    ''' Returns True only when the dialog closed with OK. New Boolean starts as False, so Cancel or
    ''' close returns False. isItem is passed through to ShareDialog to separate files from
    ''' collections.
    ''' </summary>
    Private Function ShowSharingDialog(ByVal document As Google.Documents.Document, ByVal isItem As Boolean) As Boolean

        Dim result As New Boolean

        Dim dialog As New ShareDialog(Me._documentService, document, isItem)
        If dialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            result = True
        End If
        dialog.Dispose()

        Return result

    End Function

    Private Sub OnChangeFolderSharing(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShareCollectionMenuItem.Click

        If Not IsNothing(FileTree.SelectedNode) Then

            Dim folder As Google.Documents.Document = FileTree.SelectedNode.Tag
            If Me.ShowSharingDialog(folder, False) Then

                ' A collection's node is refreshed through RefreshTreeNode, while a file uses
                ' RefreshListItem.
                Me.RefreshTreeNode(folder, FileTree.SelectedNode)

            End If

        End If

    End Sub

    Private Sub OnViewItemPermissions(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewSharingMenuItem.Click

        If ItemList.SelectedItems.Count > 0 Then

            Dim document As Google.Documents.Document = ItemList.SelectedItems(0).Tag
            ' True marks a list item and False a collection, matching the flag given to
            ' ShareDialog.
            Dim permissionsForm As New PermissionsForm(Me._documentService, document, True)
            permissionsForm.ShowDialog()
            permissionsForm.Dispose()

        End If

    End Sub

    Private Sub OnViewFolderPermissions(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewCollectionSharingMenuItem.Click

        If (Not IsNothing(FileTree.SelectedNode)) Then

            Dim folder As Google.Documents.Document = FileTree.SelectedNode.Tag
            Dim permissionsForm As New PermissionsForm(Me._documentService, folder, False)
            permissionsForm.ShowDialog()
            permissionsForm.Dispose()

        End If

    End Sub

    Private Sub OnOptionsClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionsMenuItem.Click

        Call Me.ShowOptionsDialog()

    End Sub

    ''' <summary>
    ''' Opens the same SettingsForm as ShowOptionsDialog, with no tab preselected.
    ''' </summary>
    Private Sub ShowAccountDialog()

        Dim dialog As New SettingsForm(Me._documentService)
        dialog.ShowDialog()
        dialog.Dispose()

    End Sub

    Private Sub ShowOptionsDialog()

        Dim dialog As New SettingsForm(Me._documentService)
        dialog.ShowDialog()
        dialog.Dispose()

    End Sub

    Private Sub OnCheckForUpdatesClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckForNewerVersionMenuItem.Click
        UpdateChecker.CheckForUpdates(Me, False, Me._documentService)
    End Sub

    Private Sub OnDecryptFileClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DecryptFileMenuItem.Click
        Dim decryptForm As New gExplore.DecryptFile
        decryptForm.ShowDialog()
        decryptForm.Dispose()
    End Sub

    Private Sub OnToggleLogPane(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewLogMenuItem.Click

        ' Both lines read Checked before it is flipped, so Visible takes the new state and the
        ' check mark then follows. Pane and menu therefore always agree after the click.
        LogPanel.Visible = (Not ViewLogMenuItem.Checked)
        ViewLogMenuItem.Checked = (Not ViewLogMenuItem.Checked)

    End Sub

    ''' <summary>
    ''' Sets both together so the pane and the menu check mark cannot drift apart when the pane is
    ''' closed from its own picture box.
    ''' </summary>
    Private Sub SetLogPaneVisible(ByVal visible As Boolean)

        LogPanel.Visible = visible
        ViewLogMenuItem.Checked = visible

    End Sub

    Private Sub OnToggleGroups(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewByFileTypeMenuItem.Click

        ' Same read-then-flip pattern as the log toggle, keeping ShowGroups and the check mark
        ' equal.
        ItemList.ShowGroups = Not ViewByFileTypeMenuItem.Checked
        ViewByFileTypeMenuItem.Checked = (Not ViewByFileTypeMenuItem.Checked)

    End Sub

    Private Sub OnSelectAll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllMenuItem.Click

        For Each item As ListViewItem In ItemList.Items
            item.Selected = True
        Next item

    End Sub

    Private Sub OnDeselectAll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NoneMenuItem.Click

        For Each item As ListViewItem In ItemList.Items
            item.Selected = False
        Next item

    End Sub

    Private Sub OnHideLogPane(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseLogPanelPictureBox.Click
        Me.SetLogPaneVisible(False)
    End Sub

    Private Sub OnResetStatusText(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileTree.DragLeave

        ' Restores the idle text after ShowDropStatus changed it during a drag over the tree.
        StatusStripLabel.Text = Application.ProductName

    End Sub

    Private Sub OnSearchResultsMenuOpening(ByVal sender As System.Object, ByVal e As CancelEventArgs) Handles SearchResultsContextMenu.Opening

        Dim listView As ListView = TabControl.SelectedTab.Controls(0)

        ' If the user clicked on a right-click and the listview has things selected...

        If listView.SelectedItems.Count > 0 Then
            ' The same six items are enabled or disabled together, so every action in this menu
            ' needs at least one selected result.
            SearchResultOpenInBrowserMenuItem.Enabled = True
            DownloadMenuItem.Enabled = True
            SearchShareMenuItem.Enabled = True
            SearchViewSharingMenuItem.Enabled = True
            ViewCollectionsMenuItem.Enabled = True
            SearchDeleteFileMenuItem.Enabled = True
        Else
            SearchResultOpenInBrowserMenuItem.Enabled = False
            DownloadMenuItem.Enabled = False
            SearchShareMenuItem.Enabled = False
            SearchViewSharingMenuItem.Enabled = False
            ViewCollectionsMenuItem.Enabled = False
            SearchDeleteFileMenuItem.Enabled = False
        End If

    End Sub

    Private Sub OnDownloadSelectedDocument(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DownloadMenuItem.Click

        ' Get the currently selected tab
        Dim listView As ListView = TabControl.SelectedTab.Controls(0)

        If listView.SelectedItems.Count > 0 Then

            ' Get a handle to the selected listviewitem
            Dim item As ListViewItem = listView.SelectedItems(0)

            ' Now get a handle to the selected listviewitem's document.
            Dim entry As Google.GData.Documents.DocumentEntry = item.Tag
            ' The entry is re-fetched as a Document because SaveDocumentAs takes that type.
            Dim document As Google.Documents.Document = Me._documentService.GetDocument(entry.ResourceId)

            Me.SaveDocumentAs(document)

        End If

    End Sub

    Private Sub OnShareSelectedDocument(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchShareMenuItem.Click

        ' Get the currently selected tab
        Dim listView As ListView = TabControl.SelectedTab.Controls(0)


        If listView.SelectedItems.Count > 0 Then

            ' Get a handle to the selected listviewitem
            Dim item As ListViewItem = listView.SelectedItems(0)

            ' Now get a handle to the selected listviewitem's document.
            Dim entry As Google.GData.Documents.DocumentEntry = item.Tag
            Dim document As Google.Documents.Document = Me._documentService.GetDocument(entry.ResourceId)
            ' The dialog's result is ignored, so search rows are not refreshed after sharing
            ' changes.
            Me.ShowSharingDialog(document, True)

        End If

    End Sub

    Private Sub OnPermissionsForSelected(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchViewSharingMenuItem.Click

        ' Get the currently selected tab
        Dim listView As ListView = TabControl.SelectedTab.Controls(0)


        If listView.SelectedItems.Count > 0 Then

            ' Get a handle to the selected listviewitem
            Dim item As ListViewItem = listView.SelectedItems(0)

            ' Now get a handle to the selected listviewitem's document.
            Dim entry As Google.GData.Documents.DocumentEntry = item.Tag
            Dim document As Google.Documents.Document = Me._documentService.GetDocument(entry.ResourceId)

            Dim permissionsForm As New PermissionsForm(Me._documentService, document, True)
            permissionsForm.ShowDialog()
            permissionsForm.Dispose()

        End If

    End Sub

    Private Sub OnViewSelectedDocumentCollections(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewCollectionsMenuItem.Click

        ' Get the currently selected tab
        Dim listView As ListView = TabControl.SelectedTab.Controls(0)

        If listView.SelectedItems.Count > 0 Then

            ' Get a handle to the selected listviewitem
            Dim item As ListViewItem = listView.SelectedItems(0)

            ' Now get a handle to the selected listviewitem's document.
            Dim entry As Google.GData.Documents.DocumentEntry = item.Tag
            Dim document As Google.Documents.Document = Me._documentService.GetDocument(entry.ResourceId)

            ' True selects the list reload, so a change of folders refreshes the folder shown in
            ' the main list.
            Me.EditDocumentFolders(document, True)

        End If

    End Sub

    ''' <summary>
    ''' Re-fetches the document to get its current ETag, then installs a fresh DocumentsRequest
    ''' built from the service's settings and proxy. This replaces the request object that later
    ''' GetRequest calls receive. The delete is sent to the entry's feed URI, with the ResourceId
    ''' escaped, along with that ETag. Any exception is logged and turned into False so callers can
    ''' ask whether to continue.
    ''' </summary>
    Private Function TryDeleteRemoteEntry(ByVal entry As Google.GData.Documents.DocumentEntry) As Boolean

        Try

            Dim document As Google.Documents.Document = Me._documentService.GetDocument(entry.ResourceId)

            Me._documentService.SetRequest(New DocumentsRequest(Me._documentService.GetRequestSettings()))
            Me._documentService.GetRequest().Proxy = Me._documentService.GetProxy()
            ' Passing the ETag makes the delete depend on the version just fetched.
            Me._documentService.GetRequest().Service.Delete(New Uri(String.Format("https://docs.google.com/feeds/default/private/full/{0}", Uri.EscapeDataString(document.ResourceId))), document.ETag)

            Return True

        Catch ex As Exception
            Logger.WriteException(ex)
            Return False
        End Try

    End Function

    Private Sub OnDeleteListSelected(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchDeleteFileMenuItem.Click

        ' Get the currently selected tab
        Dim listView As ListView = TabControl.SelectedTab.Controls(0)

        If listView.SelectedItems.Count > 0 Then

            If MsgBox("Are you sure you want to permanently delete " + listView.SelectedItems.Count.ToString + " file(s)?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then

                ' Search rows hold a DocumentEntry, so this loop passes the entry directly and
                ' reads its title through Title.Text.
                For Each item As ListViewItem In listView.SelectedItems
                    Dim entry As Google.GData.Documents.DocumentEntry = item.Tag

                    If (Me.TryDeleteRemoteEntry(entry)) Then
                        item.Remove()
                    Else
                        If MsgBox("Error deleting " + entry.Title.Text + ". Continue with next file?", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical) = MsgBoxResult.No Then
                            Exit For
                        End If
                    End If
                Next
            End If

        End If

    End Sub

    ''' <summary>
    ''' Collects the Documents tagged on every selected row and hands them to SendDocumentsToKindle
    ''' as one batch.
    ''' </summary>
    Private Sub OnSendToKindleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SendToKindleMenuItem.Click

        If ItemList.SelectedItems.Count > 0 Then

            Dim documents As New List(Of Google.Documents.Document)

            Dim item As ListViewItem
            For Each item In ItemList.SelectedItems

                Dim document As Google.Documents.Document = item.Tag
                documents.Add(document)

            Next item

            Me.SendDocumentsToKindle(documents)

        End If

    End Sub

    ''' <summary>
    ''' Requires a stored address from SettingsStore.GetKindleEmail. Each document is downloaded to
    ''' a local file through DownloadDocument, which returns an empty string on failure. The
    ''' resulting paths are sent in one MailSender call. Answering No to any failure prompt returns
    ''' before anything is sent.
    ''' </summary>
    Private Sub SendDocumentsToKindle(ByVal documents As List(Of Google.Documents.Document))

        If SettingsStore.GetKindleEmail() <> String.Empty Then


            Dim list As New List(Of String)

            For Each document As Google.Documents.Document In documents
                Dim downloaded As String = Me.DownloadDocument(document, String.Empty)
                If (downloaded <> String.Empty) Then
                    list.Add(downloaded)
                Else
                    If MsgBox("Document " + document.Title + " not found in database. It may need to be indexed. Continue with next file?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        ' Returning here abandons the files already downloaded for this batch; no
                        ' partial send happens.
                        Return
                    End If
                End If

            Next

            Try
                MailSender.SendToKindle(Me._documentService, list)
                MsgBox("The selected file(s) were successfully submitted for sharing with " & SettingsStore.GetKindleEmail() & ".", MsgBoxStyle.Information)
            Catch ex As Exception
                Logger.WriteException(ex)
                MsgBox("An error occurred while sharing the file(s)", MsgBoxStyle.Critical)
            End Try

        Else

            If MsgBox("You are currently not sharing files with a gWiz gExplore group. Would you like to share your files?", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical) = MsgBoxResult.Yes Then

                Dim optionsForm As New SettingsForm(Me._documentService)
                ' Tab index 1 of SettingsTabs is opened directly so the address can be entered.
                optionsForm.SettingsTabs.SelectedIndex = 1

                If (optionsForm.ShowDialog = Windows.Forms.DialogResult.OK) Then

                    ' Share files. 
                    SendDocumentsToKindle(documents)

                End If

                ' Disposed whether or not the dialog was confirmed.
                optionsForm.Dispose()

            End If

        End If

    End Sub

    Private Sub OnUploadNewVersionClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UploadNewVersionMenuItem.Click

        If ItemList.SelectedItems.Count > 0 Then

            Dim document As Google.Documents.Document = ItemList.SelectedItems(0).Tag

            ' The server-side title is suggested as the file name; CheckFileExists requires the
            ' chosen file to exist.
            OpenFileDialog.FileName = document.DocumentEntry.Title.Text
            OpenFileDialog.CheckFileExists = True
            OpenFileDialog.CheckPathExists = True
            OpenFileDialog.ShowReadOnly = False
            OpenFileDialog.Title = "Choose File"
            OpenFileDialog.Filter = "All Files|*.*"

            If OpenFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then

                ' Exceptions from the upload are not caught here, so the success message appears
                ' only when UpdateDocumentContent returns.
                Me.UpdateDocumentContent(document.DocumentEntry, OpenFileDialog.FileName)
                MsgBox("File successfully uploaded to the server", MsgBoxStyle.Information)

            End If

        End If

    End Sub

    ''' <summary>
    ''' Replaces the stored content of entry with a local file's bytes. The MIME type comes from
    ''' DocumentsService.DocumentTypes keyed by the file's extension, and an unknown extension
    ''' throws ArgumentException before anything is sent. The upload is a media Update at
    ''' entry.MediaUri, keeping the current title. It returns the updated entry, or Nothing when the
    ''' response is not a DocumentEntry.
    ''' </summary>
    Public Function UpdateDocumentContent(ByVal entry As Google.GData.Documents.DocumentEntry, ByVal fileName As String) As Google.GData.Documents.DocumentEntry

        Dim fileInfo As New FileInfo(fileName)
        ' FileShare.ReadWrite lets the file be uploaded while another program still has it open
        ' for writing.
        Dim stream As FileStream = fileInfo.Open(FileMode.Open, FileAccess.Read, FileShare.ReadWrite)

        Dim updatedEntry As Google.GData.Documents.DocumentEntry
        updatedEntry = Nothing
        Dim factory As Google.GData.Client.GDataRequestFactory = Me._documentService.GetService().RequestFactory

        Try
            ' The extension is upper-cased and its dot is dropped, so "report.pdf" gives "PDF". A
            ' file name with no extension gives "", which the table below lacks.
            Dim extension As String = fileInfo.Extension.ToUpper.TrimStart("."c)

            ' An extension missing from DocumentTypes yields Nothing, which the next check turns
            ' into an exception.
            Dim contentType As String = DirectCast(Google.GData.Documents.DocumentsService.DocumentTypes(extension), String)
            If (contentType Is Nothing) Then
                Throw New ArgumentException((("Unhandled document extension '" + extension) & "'"))
            End If

            ' The request factory belongs to the service and is shared by later requests. Headers
            ' are cleared before this upload and again afterwards, even when it fails, so that the
            ' If-Match and Content-Length values apply to this upload only.
            factory.CustomHeaders.Clear()
            ' If-Match carries the entry's ETag, so the server accepts the new content only for
            ' the version this entry describes.
            factory.CustomHeaders.Add(("If-Match: " + entry.Etag))
            factory.CustomHeaders.Add(("Content-Length: " & stream.Length))
            updatedEntry = TryCast(Me._documentService.GetService().Update(New Uri(entry.MediaUri.ToString), stream, contentType, entry.Title.Text), Google.GData.Documents.DocumentEntry)

        Finally
            factory.CustomHeaders.Clear()
            ' The stream is closed in Finally so the local file is released even when the upload
            ' fails.
            stream.Close()
        End Try

        Return updatedEntry
    End Function

    Private Sub OnViewParentCollectionsClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewParentCollectionsMenuItem.Click

        If Not IsNothing(FileTree.SelectedNode) Then

            Dim folder As Google.Documents.Document = FileTree.SelectedNode.Tag
            ' False means a change of a collection's parents rebuilds the whole tree instead of
            ' reloading the list.
            Me.EditDocumentFolders(folder, False)

        End If

    End Sub

    Private Sub OnOpenWebsite(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Opens the trash page of the documents web site in the default browser.
        System.Diagnostics.Process.Start("https://docs.google.com/TrashBin")

    End Sub

    Private Sub OnContactUsClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContactUsMenuItem.Click, EmailPictureBox.Click

        Try

            ' The contact address is requested from a web service at click time, using the same
            ' proxy as the documents requests.
            Dim webService As New gExplore.com.velnemex.www.gExplore
            webService.Proxy = Me._documentService.GetRequest().Proxy

            Dim contactUrl As String = webService.GetContactUsURL()
            System.Diagnostics.Process.Start(contactUrl)

        Catch ex As Exception
            ' Any failure, whether from the service call or from starting the browser, is shown to
            ' the user but not written to the log.
            MsgBox("An error occured while redirecting to the Contact Us page", MsgBoxStyle.Critical)
        End Try

    End Sub

    Private Sub OnEmailFileClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmailFileMenuItem.Click

        If ItemList.SelectedItems.Count > 0 Then

            Dim documents As New List(Of Google.Documents.Document)
            Dim document As Google.Documents.Document

            Dim item As ListViewItem
            For Each item In ItemList.SelectedItems
                document = item.Tag
                ' Rows with no Document in Tag are skipped, so the form may receive fewer
                ' documents than were selected.
                If (Not IsNothing(document)) Then documents.Add(document)
            Next

            ' The main form is passed in as Me.
            Dim sendForm As New SendDocumentForm(Me._documentService, documents, Me)
            sendForm.ShowDialog()
            sendForm.Dispose()

        End If

    End Sub

    Private Sub OnExportFolderListing(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DownloadDirectoryListingMenuItem.Click

        ' Used only as a fallback; the dialog is shown only when a folder node with a Document in
        ' Tag is selected.
        Dim defaultName As String = "Google_Docs_Files"

        If (Not IsNothing(FileTree.SelectedNode)) Then
            Dim folder As Google.Documents.Document = FileTree.SelectedNode.Tag
            If (Not IsNothing(folder)) Then

                ' Set the default filename to the name of the selected folder.
                defaultName = folder.Title

                ExportDialog.Title = "Save As..."
                ExportDialog.OverwritePrompt = True
                ExportDialog.FileName = defaultName + ".txt"
                ' Whichever filter is chosen, the content is the same: one title per line, with no
                ' CSV quoting or columns.
                ExportDialog.Filter = "Text Files|*.txt|CSV Files|*.csv"
                ExportDialog.FilterIndex = 1

                If ExportDialog.ShowDialog = Windows.Forms.DialogResult.OK Then

                    ' Fetches the folder's direct contents from the server at export time, not
                    ' from the rows currently in the list.
                    Dim feed As Google.GData.Client.Feed(Of Google.Documents.Document) = Me._documentService.GetRequest().GetFolderContent(folder)
                    Dim writer As New StreamWriter(ExportDialog.FileName)
                    For Each entry As Google.Documents.Document In feed.Entries
                        writer.WriteLine(entry.Title)
                    Next
                    writer.Dispose()
                    writer.Close()

                    MsgBox("Directory list successfully written to " + ExportDialog.FileName + StringResolver.DecodeString(-1514390149), MsgBoxStyle.Information)

                End If

            End If
        End If

    End Sub

    Private Sub OnAccountClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Shows the same settings dialog as the Options menu.
        Me.ShowAccountDialog()
    End Sub

    Private Sub OnAboutClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutMenuItem.Click
        Dim aboutForm As New About
        aboutForm.ShowDialog()
        aboutForm.Dispose()
    End Sub

End Class
