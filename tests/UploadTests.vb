Imports Google.Documents

''' <summary>
''' Tests uploading from the main window: chosen files into one or more collections, an empty
''' selection that is refused, a local folder uploaded as a new collection, and files dropped on the
''' list. Each test creates its store and local files under a unique temporary folder, opens the
''' main window, and selects a collection by name. It then queues the answers for every modal window
''' the command opens, triggers the command, and checks the store through GetFolderContent, the
''' window's tree and list, and the Shown log.
''' </summary>
Public Class UploadTests

    ''' <summary>
    ''' Searches depth first, checking each node before its children. It returns the first node
    ''' whose text matches, or Nothing, so names used with it must be unique in the tree.
    ''' </summary>
    Private Shared Function FindNode(ByVal nodes As TreeNodeCollection, ByVal text As String) As TreeNode
        For Each node As TreeNode In nodes
            If node.Text = text Then Return node
            Dim found As TreeNode = FindNode(node.Nodes, text)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' A new, uniquely named directory keeps one test's local files apart from another's.
    ''' </summary>
    Private Shared Function LocalFolder() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "gExplore-tests", Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>
    ''' Titles are sorted so assertions do not depend on the order the store returns entries in.
    ''' </summary>
    Private Shared Function Titles(ByVal store As DocumentsRequest, ByVal folder As Document) As String()
        Return store.GetFolderContent(folder).Entries.Select(Function(d) d.Title).OrderBy(Function(t) t).ToArray()
    End Function

    <Fact>
    Public Sub UploadFilesIntoShownAndChosenCollections()
        OnUi(Sub()
                 Dim store As DocumentsRequest = NewStore()
                 Dim work As Document = AddFolder(store, "Work")
                 Dim inner As Document = AddFolder(store, "Inner", work)
                 Dim other As Document = AddFolder(store, "Other")
                 Dim local As String = LocalFolder()
                 Dim notes As String = Path.Combine(local, "notes.txt")
                 Dim report As String = Path.Combine(local, "report.pdf")
                 File.WriteAllText(notes, "hello")
                 File.WriteAllText(report, "%PDF")
                 Dim form As MainForm = OpenMainForm()
                 Dim tree As TreeView = TestHost.Tree(form)
                 tree.SelectedNode = FindNode(tree.Nodes, "Work")

                 ' Three answers in order: the upload form, then the file dialog its Add button
                 ' opens, then the folder picker its Change button opens. Each answer runs after
                 ' the timer tick that found its window, so windows opened inside a handler are
                 ' answered on later ticks while that handler waits.
                 Answer(Sub(f)
                            Dim upload As DocumentUploadForm = CType(f, DocumentUploadForm)
                            upload.AddButton.PerformClick()
                            upload.ChangeButton.PerformClick()
                            upload.OkButton.PerformClick()
                        End Sub,
                        ChooseFile("""" & notes & """ """ & report & """"),
                        Sub(f)
                            Dim picker As FolderPicker = CType(f, FolderPicker)
                            ' Checking both Inner and Work sends a copy of each file into both
                            ' collections.
                            FindNode(picker.FoldersTreeView.Nodes, "Inner").Checked = True
                            FindNode(picker.FoldersTreeView.Nodes, "Work").Checked = True
                            picker.OK_Button.PerformClick()
                        End Sub)
                 form.UploadFileMenuItem.PerformClick()

                 Assert.DoesNotContain(Shown, Function(s) s.StartsWith("UNANSWERED"))
                 ' Reads through a separate request object, so the check does not reuse the one
                 ' that set up the store.
                 Dim fresh As New DocumentsRequest(New Google.GData.Client.RequestSettings("gExplore", UserName, "secret"))
                 Assert.Equal({"Inner", "notes.txt", "report.pdf"}, Titles(fresh, work))
                 Assert.Equal({"notes.txt", "report.pdf"}, Titles(fresh, inner))
                 ' Other was not checked, so it stays empty.
                 Assert.Empty(Titles(fresh, other))
                 Dim kinds As Document.DocumentType() = fresh.GetFolderContent(inner).Entries.OrderBy(Function(d) d.Title).Select(Function(d) d.Type).ToArray()
                 ' The text file is stored as Document type and the PDF as PDF type.
                 Assert.Equal({Document.DocumentType.Document, Document.DocumentType.PDF}, kinds)
                 Dim list As ListView = TestHost.List(form)
                 ' The list shows Work's two files but not its Inner collection.
                 Assert.Equal({"notes.txt", "report.pdf"}, list.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).OrderBy(Function(t) t).ToArray())
                 form.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub UploadWithNoFileIsRefused()
        OnUi(Sub()
                 Dim store As DocumentsRequest = NewStore()
                 Dim form As MainForm = OpenMainForm()

                 ' OK with no files opens a message box, which the second answer confirms. Cancel
                 ' then closes the upload form so the menu click returns.
                 Answer(Sub(f)
                            Dim upload As DocumentUploadForm = CType(f, DocumentUploadForm)
                            upload.OkButton.PerformClick()
                            upload.CancelButton.PerformClick()
                        End Sub,
                        Reply(DialogResult.OK))
                 form.UploadFileMenuItemAlt.PerformClick()

                 ' The log holds the upload form's title, then the message box's text.
                 Assert.Equal({"Upload files", "Choose the files to upload."}, Shown)
                 Assert.Empty(store.GetFolders().Entries)
                 ' No collection and no file was created.
                 Assert.Empty(store.Service.Query(New Google.GData.Documents.DocumentsListQuery()).Entries)
                 form.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub UploadFolderAsNewCollection()
        OnUi(Sub()
                 Dim store As DocumentsRequest = NewStore()
                 Dim work As Document = AddFolder(store, "Work")
                 Dim trip As String = Path.Combine(LocalFolder(), "Trip")
                 Directory.CreateDirectory(Path.Combine(trip, "Photos"))
                 File.WriteAllText(Path.Combine(trip, "plan.txt"), "day one")
                 File.WriteAllText(Path.Combine(trip, "Photos", "beach.jpg"), "jpg")
                 Dim form As MainForm = OpenMainForm()
                 Dim tree As TreeView = TestHost.Tree(form)
                 tree.SelectedNode = FindNode(tree.Nodes, "Work")

                 ' Only one window opens, so the log has a single title.
                 Answer(Sub(f)
                            Dim upload As FolderUploadForm = CType(f, FolderUploadForm)
                            upload.PathBox.Text = trip
                            upload.OkButton.PerformClick()
                        End Sub)
                 form.UploadFolderMenuItem.PerformClick()

                 Assert.Equal({"Upload folder"}, Shown)
                 ' Single fails unless Trip is the only entry under Work.
                 Dim tripDoc As Document = store.GetFolderContent(work).Entries.Single()
                 Assert.Equal("Trip", tripDoc.Title)
                 Assert.Equal(Document.DocumentType.Folder, tripDoc.Type)
                 Assert.Equal({"Photos", "plan.txt"}, Titles(store, tripDoc))
                 Dim photos As Document = store.GetFolderContent(tripDoc).Entries.Single(Function(d) d.Title = "Photos")
                 Dim beach As Document = store.GetFolderContent(photos).Entries.Single()
                 Assert.Equal("beach.jpg", beach.Title)
                 ' A .jpg file gets the Unknown type, while .csv below gets Spreadsheet.
                 Assert.Equal(Document.DocumentType.Unknown, beach.Type)
                 ' The tree gains Trip under Work, with Photos as its first child.
                 Dim tripNode As TreeNode = FindNode(tree.Nodes, "Trip")
                 Assert.Equal("Work", tripNode.Parent.Text)
                 Assert.Equal("Photos", tripNode.Nodes(0).Text)
                 form.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub DroppedFilesAreUploadedAndLogged()
        OnUi(Sub()
                 Dim store As DocumentsRequest = NewStore()
                 Dim work As Document = AddFolder(store, "Work")
                 Dim local As String = LocalFolder()
                 Dim sheet As String = Path.Combine(local, "budget.csv")
                 Dim missing As String = Path.Combine(local, "gone.txt")
                 File.WriteAllText(sheet, "a,b")
                 Dim form As MainForm = OpenMainForm()
                 Dim tree As TreeView = TestHost.Tree(form)
                 tree.SelectedNode = FindNode(tree.Nodes, "Work")
                 Dim list As ListView = TestHost.List(form)

                 ' Confirms the one message box the drop opens, which names the missing file.
                 Answer(Reply(DialogResult.OK))
                 ' Calls the list's OnDragDrop handler through reflection with a FileDrop of one
                 ' existing and one missing path, copy allowed and chosen. This drives the drop
                 ' handling without a real drag.
                 Invoke(list, "OnDragDrop", New DragEventArgs(New DataObject(DataFormats.FileDrop, New String() {sheet, missing}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))

                 ' Both paths are written to the visible log, whether or not their upload
                 ' succeeded.
                 Assert.True(form.LogPanel.Visible)
                 Dim uploaded As Document = store.GetFolderContent(work).Entries.Single()
                 Assert.Equal("budget.csv", uploaded.Title)
                 Assert.Equal(Document.DocumentType.Spreadsheet, uploaded.Type)
                 Assert.Contains(sheet, form.LogTextBox.Text)
                 Assert.Contains(missing, form.LogTextBox.Text)
                 ' The missing file produced exactly one window, and its text names that file.
                 Assert.Single(Shown)
                 Assert.Contains("gone.txt", Shown(0))
                 form.Close()
             End Sub)
    End Sub

End Class
