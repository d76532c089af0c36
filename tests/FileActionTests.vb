Imports System.ComponentModel
Imports System.Drawing
Imports System.Threading
Imports Google.Documents

''' <summary>
''' The file actions of the main window's list, each fired through its own control.
''' </summary>
Public Class FileActionTests

    ''' <summary>
    ''' This is a depth-first, preorder search of the whole tree that matches a node's Tag Document
    ''' by ResourceId. Nodes whose Tag is not a Document are not matched, but their children are
    ''' still searched. It returns the first match found, or Nothing when the collection has no
    ''' node.
    ''' </summary>
    Private Shared Function NodeOf(ByVal nodes As TreeNodeCollection, ByVal folder As Document) As TreeNode
        For Each node As TreeNode In nodes
            Dim doc As Document = TryCast(node.Tag, Document)
            If doc IsNot Nothing AndAlso doc.ResourceId = folder.ResourceId Then Return node
            Dim inner As TreeNode = NodeOf(node.Nodes, folder)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    ''' <summary>Selects the collection's node, which lists its files.</summary>
    Private Shared Sub ShowFolder(ByVal form As MainForm, ByVal folder As Document)
        ' If NodeOf finds no node, Nothing is assigned and the tree is left with no selection.
        Tree(form).SelectedNode = NodeOf(Tree(form).Nodes, folder)
    End Sub

    ''' <summary>Selects the listed files with these titles and opens the list's menu.</summary>
    Private Shared Sub SelectFiles(ByVal form As MainForm, ByVal ParamArray titles As String())
        For Each item As ListViewItem In List(form).Items
            ' Every item is set, so files not named here are deselected and an earlier selection
            ' does not carry over; calling it with no titles clears the selection.
            item.Selected = titles.Contains(item.Text)
        Next
        ' Running the item menu's opening handler with an uncanceled CancelEventArgs updates the
        ' Enabled and Text states of the menu items for the new selection without showing the
        ' menu; later assertions on those states rely on it.
        Invoke(form, "OnContextMenuOpening", form.ItemContextMenu, New CancelEventArgs())
    End Sub

    Private Shared Function Listed(ByVal form As MainForm) As String()
        ' The titles come back in the list's display order, which the listing and rename tests
        ' compare against directly.
        Return List(form).Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray()
    End Function

    Private Shared Function Item(ByVal form As MainForm, ByVal title As String) As ListViewItem
        ' Single throws if the title is missing or listed twice.
        Return List(form).Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = title)
    End Function

    Private Shared Function Content(ByVal store As DocumentsRequest, ByVal doc As Document) As String
        ' The stream returned by Download is read as text to its end. Disposing the reader ends
        ' the read, so Content can be called repeatedly within one test.
        Using reader As New StreamReader(store.Download(doc, ""))
            Return reader.ReadToEnd()
        End Using
    End Function

    Private Shared Function LocalPath(ByVal name As String) As String
        ' The GUID prefix gives each call a distinct path in the shared gExplore-tests folder. The
        ' given name stays as the suffix, so its extension survives, which the upload tests depend
        ' on. Nothing is created on disk here.
        Return Path.Combine(Path.GetTempPath(), "gExplore-tests", Guid.NewGuid().ToString("N") & "-" & name)
    End Function

    Private Shared Sub MakeExecutable(ByVal file As String)
        ' Runs chmod directly, without the shell, and quotes the path in case it contains spaces.
        ' It waits for chmod to exit so the file is executable before it is launched.
        Using p As Process = Process.Start(New ProcessStartInfo("chmod", "+x """ & file & """") With {.UseShellExecute = False})
            p.WaitForExit()
        End Using
    End Sub

    ''' <summary>A folder whose "firefox" writes each address it is given to the file "opened" beside it.</summary>
    Private Shared Function FakeBrowserFolder() As String
        Dim bin As String = LocalPath("bin")
        Directory.CreateDirectory(bin)
        ' The script appends its first argument as one line to the opened file in the same folder,
        ' so each launch adds exactly one line.
        File.WriteAllText(Path.Combine(bin, "firefox"), "#!/bin/sh" & vbLf & "echo ""$1"" >> """ & Path.Combine(bin, "opened") & """" & vbLf)
        ' Without the execute bit, the fake firefox could not be started from PATH.
        MakeExecutable(Path.Combine(bin, "firefox"))
        Return bin
    End Function

    ''' <summary>
    ''' The browser runs as a separate process, so the file is polled every 50 ms for up to 10
    ''' seconds until it has at least count lines. On timeout it returns an empty array, which makes
    ''' the caller's equality check fail instead of hanging.
    ''' </summary>
    Private Shared Function WaitForLines(ByVal file As String, ByVal count As Integer) As String()
        Dim deadline As Date = Now.AddSeconds(10)
        Do While Now < deadline
            If IO.File.Exists(file) AndAlso IO.File.ReadAllLines(file).Length >= count Then Return IO.File.ReadAllLines(file)
            Thread.Sleep(50)
        Loop
        Return New String() {}
    End Function

    <Fact>
    Public Sub DownloadWritesTheStoredBytesAndNamesThePath()
        OnUi(Sub()
                 Dim store = NewStore()
                 Dim folder = AddFolder(store, "Work")
                 AddFile(store, "notes.txt", "hello notes", folder)
                 Dim form = OpenMainForm()
                 ShowFolder(form, folder)
                 SelectFiles(form, "notes.txt")
                 Dim target = LocalPath("saved.txt")
                 Dim proposed As String = Nothing
                 Answer(Sub(f)
                            ' The save dialog's proposed file name is read through its private
                            ' owner field and that object's fileNameComboBox. The handler then
                            ' applies ChooseFile itself, because only one reply can be given per
                            ' dialog.
                            proposed = Field(Of ComboBox)(Field(Of Object)(f, "owner"), "fileNameComboBox").Text
                            ChooseFile(target)(f)
                        End Sub, Reply(DialogResult.OK))
                 Assert.True(form.DownloadFileMenuItem.Enabled)
                 form.DownloadFileMenuItem.PerformClick()
                 Assert.Equal("notes.txt", proposed)
                 Assert.Equal("hello notes", File.ReadAllText(target))
                 Assert.Equal("The file was saved to " & target & ".", Shown.Last())
                 form.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub DownloadOfAnEncryptedTitleOffersToDecryptIt()
        OnUi(Sub()
                 Dim store = NewStore()
                 Dim folder = AddFolder(store, "Work")
                 AddFile(store, "secret.txt.encrypted", "cipher", folder)
                 Dim form = OpenMainForm()
                 ShowFolder(form, folder)
                 SelectFiles(form, "secret.txt.encrypted")
                 Dim target = LocalPath("secret.txt.encrypted")
                 ' The three replies go, in order, to the save dialog, the decrypt question
                 ' (declined with No) and the saved message.
                 Answer(ChooseFile(target), Reply(DialogResult.No), Reply(DialogResult.OK))
                 Assert.True(form.DownloadButton.Enabled)
                 form.DownloadButton.PerformClick()
                 ' Declining decryption leaves the stored bytes written exactly as they are.
                 Assert.Equal("cipher", File.ReadAllText(target))
                 ' Skip(1) drops the save dialog's entry, leaving the decrypt question and the
                 ' saved message in order.
                 Assert.Equal(New String() {"This file is encrypted. Decrypt it now?", "The file was saved to " & target & "."}, Shown.Skip(1).ToArray())
                 form.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub OpenInBrowserFallsBackToTheNamedBrowser()
        OnUi(Sub()
                 Dim store = NewStore()
                 Dim folder = AddFolder(store, "Work")
                 Dim doc = AddFile(store, "page.html", "<p>hi</p>", folder)
                 Dim form = OpenMainForm()
                 ShowFolder(form, folder)
                 SelectFiles(form, "page.html")
                 Dim bin = FakeBrowserFolder()
                 Dim oldPath = Environment.GetEnvironmentVariable("PATH")
                 ' The fake browser folder is put first on PATH, using the ":" separator of
                 ' Unix-like systems.
                 Environment.SetEnvironmentVariable("PATH", bin & ":" & oldPath)
                 Try
                     form.OpenInBrowserMenuItem.PerformClick()
                     Dim center = Item(form, "page.html").Bounds.Location + New Size(5, 5)
                     ' A left-button MouseEventArgs with a click count of 2, placed 5 pixels
                     ' inside the item's bounds, drives the list's double-click path as the second
                     ' way of opening the file.
                     Invoke(form, "OnListMouseDown", List(form), New MouseEventArgs(MouseButtons.Left, 2, center.X, center.Y, 0))
                     Dim address = doc.DocumentEntry.AlternateUri.ToString()
                     ' Both the menu item and the double-click must hand the entry's AlternateUri
                     ' to the browser, giving two identical lines.
                     Assert.Equal(New String() {address, address}, WaitForLines(Path.Combine(bin, "opened"), 2))
                 Finally
                     ' PATH is restored in Finally so a failed assertion cannot leak the fake
                     ' browser into later tests.
                     Environment.SetEnvironmentVariable("PATH", oldPath)
                 End Try
                 ' Nothing is shown when the browser starts.
                 Assert.Empty(Shown)
                 form.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub OpenInBrowserWithNoBrowserShowsTheMessage()
        OnUi(Sub()
                 Dim store = NewStore()
                 Dim folder = AddFolder(store, "Work")
                 AddFile(store, "page.html", "<p>hi</p>", folder)
                 Dim form = OpenMainForm()
                 ShowFolder(form, folder)
                 SelectFiles(form, "page.html")
                 Dim empty = LocalPath("bin")
                 Directory.CreateDirectory(empty)
                 Dim oldPath = Environment.GetEnvironmentVariable("PATH")
                 ' PATH is replaced by a single empty directory, so no browser can be found at
                 ' all.
                 Environment.SetEnvironmentVariable("PATH", empty)
                 Answer(Reply(DialogResult.OK))
                 Try
                     form.OpenInBrowserMenuItem.PerformClick()
                 Finally
                     Environment.SetEnvironmentVariable("PATH", oldPath)
                 End Try
                 Assert.Equal(New String() {"Could not open the file in the browser."}, Shown.ToArray())
                 form.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub StarFlipsEachSelectedFile()
        OnUi(Sub()
                 Dim store = NewStore()
                 Dim folder = AddFolder(store, "Work")
                 Dim plain = AddFile(store, "a.txt", "a", folder)
                 Dim starred = AddFile(store, "b.txt", "b", folder)
                 ' b.txt is starred in the store before the form opens, so the two selected files
                 ' start in opposite states.
                 starred.DocumentEntry.IsStarred = True
                 store.Service.Update(starred.AtomEntry)
                 Dim form = OpenMainForm()
                 ShowFolder(form, folder)
                 SelectFiles(form, "a.txt", "b.txt")
                 ' With a mixed selection, the menu offers Star.
                 Assert.Equal("Star", form.StarredMenuItem.Text)
                 ' A single click flips each file on its own: a.txt becomes starred and b.txt
                 ' becomes unstarred, rather than both being set to one state.
                 form.StarredMenuItem.PerformClick()
                 Assert.True(store.Retrieve(plain.ResourceId).DocumentEntry.IsStarred)
                 Assert.False(store.Retrieve(starred.ResourceId).DocumentEntry.IsStarred)
                 ' The list items are redrawn after the click, and only the newly starred a.txt
                 ' carries image index 6.
                 Assert.Equal(6, Item(form, "a.txt").ImageIndex)
                 Assert.NotEqual(6, Item(form, "b.txt").ImageIndex)
                 SelectFiles(form, "a.txt")
                 ' Once a.txt alone is selected and starred, the opening handler relabels the item
                 ' Unstar.
                 Assert.Equal("Unstar", form.StarredMenuItem.Text)
                 form.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub RenameStoresTheNewTitle()
        OnUi(Sub()
                 Dim store = NewStore()
                 Dim folder = AddFolder(store, "Work")
                 Dim doc = AddFile(store, "old.txt", "x", folder)
                 Dim form = OpenMainForm()
                 ShowFolder(form, folder)
                 SelectFiles(form, "old.txt")
                 Answer(Sub(f)
                            CType(f, RenameDocumentForm).TitleBox.Text = "new.txt"
                            CType(f, RenameDocumentForm).OkButton.PerformClick()
                        End Sub)
                 form.RenameFileMenuItem.PerformClick()
                 Assert.Equal("new.txt", store.Retrieve(doc.ResourceId).Title)
                 Assert.Equal(New String() {"new.txt"}, Listed(form))
                 form.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub RenameRefusesAnEmptyTitle()
        OnUi(Sub()
                 Dim store = NewStore()
                 Dim folder = AddFolder(store, "Work")
                 Dim doc = AddFile(store, "old.txt", "x", folder)
                 Dim form = OpenMainForm()
                 ShowFolder(form, folder)
                 SelectFiles(form, "old.txt")
                 Answer(Sub(f)
                            ' A title made only of spaces counts as empty. The second reply
                            ' answers the refusal message, and setting Cancel then closes the
                            ' rename form.
                            CType(f, RenameDocumentForm).TitleBox.Text = "  "
                            CType(f, RenameDocumentForm).OkButton.PerformClick()
                            f.DialogResult = DialogResult.Cancel
                        End Sub, Reply(DialogResult.OK))
                 form.RenameFileMenuItem.PerformClick()
                 Assert.Equal("The title cannot be empty.", Shown.Last())
                 Assert.Equal("old.txt", store.Retrieve(doc.ResourceId).Title)
                 Assert.Equal(New String() {"old.txt"}, Listed(form))
                 form.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheFilesFromStoreAndList()
        OnUi(Sub()
                 Dim store = NewStore()
                 Dim folder = AddFolder(store, "Work")
                 Dim a = AddFile(store, "a.txt", "a", folder)
                 Dim b = AddFile(store, "b.txt", "b", folder)
                 AddFile(store, "c.txt", "c", folder)
                 Dim form = OpenMainForm()
                 ShowFolder(form, folder)
                 SelectFiles(form, "a.txt", "b.txt")
                 Answer(Reply(DialogResult.Yes))
                 form.DeleteFileMenuItem.PerformClick()
                 ' The confirmation counts the selected files, and it is the only message shown.
                 Assert.Equal("Are you sure you want to permanently delete 2 file(s)?", Shown.Single())
                 Assert.Null(store.Retrieve(a.ResourceId))
                 Assert.Null(store.Retrieve(b.ResourceId))
                 Assert.Equal(New String() {"c.txt"}, Listed(form))
                 form.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub DeleteAsksWhetherToGoOnAfterAFailure()
        OnUi(Sub()
                 Dim store = NewStore()
                 Dim folder = AddFolder(store, "Work")
                 AddFile(store, "a.txt", "a", folder)
                 Dim gone = AddFile(store, "b.txt", "b", folder)
                 Dim c = AddFile(store, "c.txt", "c", folder)
                 Dim form = OpenMainForm()
                 ShowFolder(form, folder)
                 ' b.txt is deleted in the store after the list was loaded, so it is still listed
                 ' and its delete will fail.
                 store.Service.Delete(New Uri("store:" & gone.ResourceId), gone.ETag)
                 SelectFiles(form, "a.txt", "b.txt", "c.txt")
                 ' The first Yes confirms the delete, and the second answers the question raised
                 ' after the b.txt failure.
                 Answer(Reply(DialogResult.Yes), Reply(DialogResult.Yes))
                 form.DeleteFileMenuItem.PerformClick()
                 Assert.Equal("Error deleting b.txt. Continue with next file?", Shown.Last())
                 ' c.txt being gone proves the delete went on after the failure.
                 Assert.Null(store.Retrieve(c.ResourceId))
                 ' Only the file whose delete failed stays in the list.
                 Assert.Equal(New String() {"b.txt"}, Listed(form))
                 form.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub RemoveFromCollectionKeepsTheFileInTheStore()
        OnUi(Sub()
                 Dim store = NewStore()
                 Dim folder = AddFolder(store, "Work")
                 Dim doc = AddFile(store, "a.txt", "a", folder)
                 Dim form = OpenMainForm()
                 ShowFolder(form, folder)
                 SelectFiles(form, "a.txt")
                 Assert.True(form.RemoveFromCollectionMenuItem.Enabled)
                 Answer(Reply(DialogResult.Yes))
                 form.RemoveFromCollectionMenuItem.PerformClick()
                 ' The question names the collection on show and counts the selected files.
                 Assert.Equal("Remove 1 file(s) from Work?", Shown.Single())
                 ' The entry still exists but has no parent collection left.
                 Assert.Empty(store.Retrieve(doc.ResourceId).ParentFolders)
                 Assert.Empty(Listed(form))
                 form.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub CopyNamesPutsOneTitleALineOnTheClipboard()
        OnUi(Sub()
                 Dim store = NewStore()
                 Dim folder = AddFolder(store, "Work")
                 AddFile(store, "a.txt", "a", folder)
                 AddFile(store, "b.txt", "b", folder)
                 Dim form = OpenMainForm()
                 ShowFolder(form, folder)
                 SelectFiles(form, "a.txt", "b.txt")
                 Assert.Equal(Keys.Control Or Keys.C, form.CopyNamesMenuItem.ShortcutKeys)
                 form.CopyNamesMenuItem.PerformClick()
                 ' Each title is followed by vbNewLine, the last one included, in list order.
                 Assert.Equal("a.txt" & vbNewLine & "b.txt" & vbNewLine, Clipboard.GetText())
                 form.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub DragOntoACollectionAddsItAndOntoTheTopRemovesAll()
        OnUi(Sub()
                 Dim store = NewStore()
                 Dim work = AddFolder(store, "Work")
                 Dim home = AddFolder(store, "Home")
                 Dim doc = AddFile(store, "a.txt", "a", work)
                 Dim form = OpenMainForm()
                 ShowFolder(form, work)
                 SelectFiles(form, "a.txt")
                 Dim fileTree = Tree(form)
                 ' DragEventArgs carries screen coordinates, so a point 3 pixels inside the node's
                 ' bounds is converted from tree coordinates. The list's selected items are the
                 ' dragged data, Move is the only allowed effect, and the effect starts as None.
                 Dim dropOn = Function(node As TreeNode) As DragEventArgs
                                  Dim p = fileTree.PointToScreen(node.Bounds.Location + New Size(3, 3))
                                  Return New DragEventArgs(New DataObject(List(form).SelectedItems), 0, p.X, p.Y, DragDropEffects.Move, DragDropEffects.None)
                              End Function
                 Dim over = dropOn(NodeOf(fileTree.Nodes, home))
                 Invoke(fileTree, "OnDragOver", over)
                 ' Hovering over a collection must raise the effect to Move and describe the
                 ' pending drop in the status bar.
                 Assert.Equal(DragDropEffects.Move, over.Effect)
                 Assert.Equal("Moving 1 file(s) to Home...", form.StatusStripLabel.Text)
                 Answer(Reply(DialogResult.Yes))
                 Invoke(fileTree, "OnDragDrop", dropOn(NodeOf(fileTree.Nodes, home)))
                 ' Despite the wording "Moving", dropping onto Home adds Home as a second parent
                 ' and keeps Work, in that order.
                 Assert.Equal(New String() {"store:" & work.ResourceId, "store:" & home.ResourceId}, store.Retrieve(doc.ResourceId).ParentFolders.ToArray())
                 ' Work is still on show and still holds the file, so the list keeps it.
                 Assert.Equal(New String() {"a.txt"}, Listed(form))
                 Answer(Reply(DialogResult.Yes))
                 ' Dropping onto the top node removes every parent collection, after a second
                 ' confirmation.
                 Invoke(fileTree, "OnDragDrop", dropOn(fileTree.Nodes(0)))
                 Assert.Empty(store.Retrieve(doc.ResourceId).ParentFolders)
                 Assert.Empty(Listed(form))
                 ' The two confirmations are the only messages shown.
                 Assert.Equal(2, Shown.Count)
                 Dim below = fileTree.PointToScreen(New Point(3, fileTree.ClientSize.Height - 3))
                 ' This point lies near the bottom of the tree, below the nodes; the call only has
                 ' to run without throwing, and no assertion follows.
                 Invoke(fileTree, "OnDragOver", New DragEventArgs(New DataObject(List(form).SelectedItems), 0, below.X, below.Y, DragDropEffects.Move, DragDropEffects.None))
                 form.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub UploadNewVersionReplacesTheContent()
        OnUi(Sub()
                 Dim store = NewStore()
                 Dim folder = AddFolder(store, "Work")
                 Dim doc = AddFile(store, "report.txt", "version 1", folder)
                 Dim form = OpenMainForm()
                 ShowFolder(form, folder)
                 SelectFiles(form, "report.txt")
                 Assert.True(form.UploadNewVersionMenuItem.Enabled)
                 Dim local = LocalPath("report.txt")
                 File.WriteAllText(local, "version 2")
                 ' ChooseFile answers the open dialog, and Reply(DialogResult.OK) answers the
                 ' success message.
                 Answer(ChooseFile(local), Reply(DialogResult.OK))
                 form.UploadNewVersionMenuItem.PerformClick()
                 Assert.Equal("File successfully uploaded to the server", Shown.Last())
                 Assert.Equal("version 2", Content(store, store.Retrieve(doc.ResourceId)))
                 form.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub UploadNewVersionRefusesAnUnknownExtensionAndClearsItsHeadersAfterAFailure()
        OnUi(Sub()
                 Dim store = NewStore()
                 Dim folder = AddFolder(store, "Work")
                 Dim doc = AddFile(store, "report.txt", "version 1", folder)
                 Dim form = OpenMainForm()
                 ShowFolder(form, folder)
                 SelectFiles(form, "report.txt")
                 ' Each pair holds a local file name and the extension expected in the message:
                 ' ".xyz" is reported as XYZ, and a name without an extension is reported as
                 ' empty.
                 For Each nameAndExtension As String() In {New String() {"report.xyz", "XYZ"}, New String() {"report", ""}}
                     Dim local = LocalPath(nameAndExtension(0))
                     File.WriteAllText(local, "version 2")
                     Answer(ChooseFile(local))
                     ' The ArgumentException escapes PerformClick itself, and the stored content
                     ' must stay at version 1.
                     Dim refusal = Assert.Throws(Of ArgumentException)(Sub() form.UploadNewVersionMenuItem.PerformClick())
                     Assert.Equal("Unhandled document extension '" & nameAndExtension(1) & "'", refusal.Message)
                 Next
                 Assert.Equal("version 1", Content(store, store.Retrieve(doc.ResourceId)))

                 ' The file is deleted elsewhere, so the upload itself fails.
                 store.Service.Delete(New Uri("store:" & doc.ResourceId), doc.ETag)
                 Dim again = LocalPath("report.txt")
                 File.WriteAllText(again, "version 2")
                 Answer(ChooseFile(again))
                 Assert.Throws(Of InvalidOperationException)(Sub() form.UploadNewVersionMenuItem.PerformClick())
                 ' Even after the failed upload, the service's request factory must have no custom
                 ' headers left from it, read through the form's private _documentService field.
                 Assert.Empty(Field(Of DocumentsClient)(form, "_documentService").GetService().RequestFactory.CustomHeaders)
                 form.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub EditLocallyUploadsTheChangedFileAndDeletesTheOldEntryOnlyAfterASuccess()
        OnUi(Sub()
                 Dim store = NewStore()
                 Dim folder = AddFolder(store, "Work")
                 ' The file is its own program here: a script that appends to the file it is given.
                 Dim title = "edit-" & Guid.NewGuid().ToString("N") & ".sh"
                 ' A fresh GUID in the title makes the temp-folder path below unique to this run.
                 Dim old = AddFile(store, title, "#!/bin/sh" & vbLf & "echo edited >> ""$1""" & vbLf & "exit 0" & vbLf, folder)
                 Dim local = Path.Combine(Path.GetTempPath(), title)
                 Dim form = OpenMainForm()
                 ShowFolder(form, folder)
                 ' Before each run, edit writes an empty executable file at the local path. It
                 ' removes that file in Finally even if the click throws, so the next run starts
                 ' clean.
                 Dim edit = Sub(replies As Action(Of Form)())
                                File.WriteAllText(local, "")
                                MakeExecutable(local)
                                SelectFiles(form, title)
                                Assert.True(form.EditLocallyMenuItem.Enabled)
                                Answer(replies)
                                Try
                                    form.EditLocallyMenuItem.PerformClick()
                                Finally
                                    File.Delete(local)
                                End Try
                            End Sub
                 edit({Reply(DialogResult.Yes)})
                 ' After a successful edit, the upload question is the only message.
                 Assert.Equal("Do you want to upload this file?", Shown.Single())
                 ' The old entry is deleted once the upload succeeds, and the folder then holds a
                 ' single new entry with the same title.
                 Assert.Null(store.Retrieve(old.ResourceId))
                 Dim uploaded = store.GetFolderContent(folder).Entries.Single()
                 Assert.Equal(title, uploaded.Title)
                 ' The content must end with the line the script appended, showing that the
                 ' uploaded file is the edited one.
                 Assert.EndsWith("edited" & vbLf, Content(store, uploaded))
                 Assert.Equal(New String() {title}, Listed(form))

                 ' The collection is deleted elsewhere, so the next upload into it fails.
                 store.Service.Delete(New Uri("store:" & folder.ResourceId), folder.ETag)
                 ' The second reply answers the error message for the failed upload into the
                 ' deleted collection.
                 edit({Reply(DialogResult.Yes), Reply(DialogResult.OK)})
                 ' The entry from the first run survives because the old entry is deleted only
                 ' after a successful upload.
                 Assert.NotNull(store.Retrieve(uploaded.ResourceId))
                 ' The three entries are the first run's question, then the second run's question
                 ' and its error message.
                 Assert.Equal(3, Shown.Count)
                 form.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub PropertiesShowTheDocument()
        OnUi(Sub()
                 Dim store = NewStore()
                 Dim folder = AddFolder(store, "Work")
                 AddFile(store, "a.txt", "12345", folder)
                 Dim form = OpenMainForm()
                 ShowFolder(form, folder)
                 SelectFiles(form, "a.txt")
                 form.AdvancedPropertiesMenuItem.PerformClick()
                 ' The viewer is found among the open forms, not through a reply, so the menu item
                 ' opens it without blocking.
                 Dim viewer = Application.OpenForms.OfType(Of DocumentViewerForm)().Single()
                 ' Each row maps its first column to its second, so properties are looked up by
                 ' name.
                 Dim rows = viewer.PropertyList.Items.Cast(Of ListViewItem)().ToDictionary(Function(i) i.Text, Function(i) i.SubItems(1).Text)
                 Assert.Equal("a.txt", rows("Title"))
                 Assert.Equal("Document", rows("Type"))
                 ' The content "12345" is 5 bytes long.
                 Assert.Equal("5 B", rows("Size"))
                 Assert.Equal("1", rows("Collections"))
                 viewer.Close()
                 form.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub DirectoryListingWritesOneTitleALine()
        OnUi(Sub()
                 Dim store = NewStore()
                 Dim folder = AddFolder(store, "Work")
                 AddFile(store, "a.txt", "a", folder)
                 AddFile(store, "b.txt", "b", folder)
                 Dim form = OpenMainForm()
                 ' With nothing selected and no collection on show, the listing item must stay
                 ' disabled.
                 SelectFiles(form)
                 Assert.False(form.DownloadDirectoryListingMenuItem.Enabled)
                 ShowFolder(form, folder)
                 SelectFiles(form)
                 Assert.True(form.DownloadDirectoryListingMenuItem.Enabled)
                 Dim target = LocalPath("Work.txt")
                 Answer(ChooseFile(target), Reply(DialogResult.OK))
                 form.DownloadDirectoryListingMenuItem.PerformClick()
                 ' The file holds one title per line, in list order.
                 Assert.Equal(New String() {"a.txt", "b.txt"}, File.ReadAllLines(target))
                 Assert.StartsWith("Directory list successfully written to " & target, Shown.Last())
                 form.Close()
             End Sub)
    End Sub

End Class
