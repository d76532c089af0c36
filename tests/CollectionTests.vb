Imports Google.Documents

Public Class CollectionTests

    ''' <summary>
    ''' Searches only the direct children of the node and matches the exact Text. It returns Nothing
    ''' when no child matches, and SingleOrDefault throws if two children share the text, so a
    ''' duplicate title fails the test loudly.
    ''' </summary>
    Private Shared Function Child(ByVal node As TreeNode, ByVal text As String) As TreeNode
        Return node.Nodes.Cast(Of TreeNode)().SingleOrDefault(Function(n) n.Text = text)
    End Function

    ''' <summary>Answers the FolderPicker by choosing the collection with the given title.</summary>
    Private Shared Function Pick(ByVal title As String) As Action(Of Form)
        ' The returned handler casts whatever form it receives to FolderPicker, so it throws
        ' InvalidCastException if a different dialog takes this reply. It looks only at the
        ' picker's top-level nodes, and Single requires exactly one of them to carry the title.
        Return Sub(f As Form)
                   Dim picker As FolderPicker = CType(f, FolderPicker)
                   picker.FoldersTreeView.SelectedNode = picker.FoldersTreeView.Nodes.Cast(Of TreeNode)().Single(Function(n) n.Text = title)
                   picker.OK_Button.PerformClick()
               End Sub
    End Function

    ''' <summary>
    ''' The test runs in two halves against one form: first with the Work node selected, then with
    ''' the top node selected, each driving the same menu item through the name dialog.
    ''' </summary>
    <Fact>
    Public Sub NewCollectionIsCreatedInsideTheSelectedOneOrAtTheTop()
        OnUi(Sub()
                 Dim store As DocumentsRequest = NewStore()
                 Dim work As Document = AddFolder(store, "Work")
                 Dim form As MainForm = OpenMainForm()
                 ' Nodes(0) is the top node, and stored collections appear as its children, which
                 ' is how Child(root, "Work") finds them.
                 Dim root As TreeNode = Tree(form).Nodes(0)

                 Tree(form).SelectedNode = Child(root, "Work")
                 ' This handler runs when the menu item opens the modal CollectionNameDialog. It
                 ' fills in the name and confirms it from inside that dialog.
                 Answer(Sub(f)
                            CType(f, CollectionNameDialog).NameBox.Text = "Plans"
                            CType(f, CollectionNameDialog).OkButton.PerformClick()
                        End Sub)
                 form.NewCollectionMenuItem.PerformClick()
                 ' Single also proves Work held nothing else, so the new collection went into Work
                 ' and not beside it.
                 Dim made As Document = store.GetFolderContent(work).Entries.Single()
                 Assert.Equal("Plans", made.Title)
                 Assert.Equal(Document.DocumentType.Folder, made.Type)
                 ' Comparing the node's Tag by ResourceId ties the tree node to the stored entry
                 ' itself, not merely to a matching label.
                 Assert.Equal(made.ResourceId, CType(Child(Child(root, "Work"), "Plans").Tag, Document).ResourceId)

                 Tree(form).SelectedNode = root
                 Answer(Sub(f)
                            CType(f, CollectionNameDialog).NameBox.Text = "Top"
                            CType(f, CollectionNameDialog).OkButton.PerformClick()
                        End Sub)
                 form.NewCollectionMenuItem.PerformClick()
                 ' GetFolders returns Work and Plans as well, so the entry is picked by title
                 ' rather than with a bare Single.
                 Dim top As Document = store.GetFolders().Entries.Single(Function(d) d.Title = "Top")
                 ' An empty ParentFolders list is how a collection at the top is recognised.
                 Assert.Empty(top.ParentFolders)
                 Assert.NotNull(Child(root, "Top"))
                 ' Any entry in Shown with the UNANSWERED prefix fails the test, so every dialog
                 ' opened in either half must have been met by a reply.
                 Assert.DoesNotContain(Shown, Function(s) s.StartsWith("UNANSWERED"))
                 form.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub EmptyCollectionNameIsRefused()
        OnUi(Sub()
                 Dim store As DocumentsRequest = NewStore()
                 Dim form As MainForm = OpenMainForm()
                 ' Replies are taken in order. This handler answers the name dialog, and
                 ' Reply(DialogResult.OK) answers the refusal message raised by its OK click.
                 ' Setting Cancel afterwards closes the name dialog without creating anything.
                 Answer(Sub(f)
                            CType(f, CollectionNameDialog).NameBox.Text = "   "
                            CType(f, CollectionNameDialog).OkButton.PerformClick()
                            f.DialogResult = DialogResult.Cancel
                        End Sub, Reply(DialogResult.OK))
                 form.NewCollectionMenuItem.PerformClick()
                 ' Shown holds the dialog title followed by the refusal text, in the order they
                 ' appeared.
                 Assert.Equal({"New collection", "Enter a name for the collection."}, Shown)
                 Assert.Empty(store.GetFolders().Entries)
                 ' The top node having no children confirms the tree was left unchanged along with
                 ' the store.
                 Assert.Equal(0, Tree(form).Nodes(0).Nodes.Count)
                 form.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub RenameCollectionRenamesStoreNodeAndPath()
        OnUi(Sub()
                 Dim store As DocumentsRequest = NewStore()
                 Dim work As Document = AddFolder(store, "Work")
                 Dim form As MainForm = OpenMainForm()
                 Tree(form).SelectedNode = Child(Tree(form).Nodes(0), "Work")
                 Answer(Sub(f)
                            CType(f, RenameDocumentForm).TitleBox.Text = "Jobs"
                            CType(f, RenameDocumentForm).OkButton.PerformClick()
                        End Sub)
                 form.RenameCollectionMenuItem.PerformClick()
                 Assert.Equal("Jobs", store.Retrieve(work.ResourceId).Title)
                 Assert.Equal("Jobs", Tree(form).SelectedNode.Text)
                 ' The current-directory label shows a path, so only its end is checked against
                 ' the new title.
                 Assert.EndsWith("Jobs", form.CurrentDirectoryLabel.Text)
                 ' Only the rename form appears; a successful rename raises no extra message.
                 Assert.Equal({"Rename collection"}, Shown)
                 form.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub DeleteCollectionRemovesItsSubcollectionsAndFiles()
        OnUi(Sub()
                 Dim store As DocumentsRequest = NewStore()
                 Dim work As Document = AddFolder(store, "Work")
                 ' The tree under Work has two levels: Old sits inside Work, b.txt sits inside
                 ' Old, and keep.txt sits at the top as a control.
                 Dim old As Document = AddFolder(store, "Old", work)
                 Dim a As Document = AddFile(store, "a.txt", "alpha", work)
                 Dim b As Document = AddFile(store, "b.txt", "beta", old)
                 Dim keep As Document = AddFile(store, "keep.txt", "kept")
                 Dim form As MainForm = OpenMainForm()
                 Tree(form).SelectedNode = Child(Tree(form).Nodes(0), "Work")
                 ' Yes answers the single confirmation, which is also the only entry Shown may
                 ' hold afterwards.
                 Answer(Reply(DialogResult.Yes))
                 form.DeleteCollectionMenuItem.PerformClick()
                 ' Every one of the four entries must be gone, so the delete has to reach the
                 ' nested collection and its file, not only Work's direct contents.
                 For Each gone As Document In {work, old, a, b}
                     Assert.Null(store.Retrieve(gone.ResourceId))
                 Next
                 Assert.NotNull(store.Retrieve(keep.ResourceId))
                 Assert.Null(Child(Tree(form).Nodes(0), "Work"))
                 Assert.Single(Shown)
                 form.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub ExportCollectionSavesEachDocumentAndSaysHowMany()
        OnUi(Sub()
                 Dim store As DocumentsRequest = NewStore()
                 Dim work As Document = AddFolder(store, "Work")
                 AddFolder(store, "Sub", work)
                 AddFile(store, "a.txt", "alpha", work)
                 AddFile(store, "b.txt", "beta", work)
                 ' A fresh GUID-named directory keeps each run's export apart from earlier runs.
                 Dim target As String = Path.Combine(Path.GetTempPath(), "gExplore-tests", Guid.NewGuid().ToString("N"))
                 Directory.CreateDirectory(target)
                 Dim form As MainForm = OpenMainForm()
                 Tree(form).SelectedNode = Child(Tree(form).Nodes(0), "Work")
                 Answer(Sub(f)
                            CType(f, ExportOptionsForm).FolderBox.Text = target
                            CType(f, ExportOptionsForm).ExportButton.PerformClick()
                        End Sub, Reply(DialogResult.OK))
                 form.ExportCollectionMenuItem.PerformClick()
                 Assert.Equal("alpha", File.ReadAllText(Path.Combine(target, "a.txt")))
                 Assert.Equal("beta", File.ReadAllText(Path.Combine(target, "b.txt")))
                 ' Exactly two entries means the subcollection Sub produced no file or directory,
                 ' and the count of 2 in the message below likewise covers only the files.
                 Assert.Equal(2, Directory.GetFileSystemEntries(target).Length)
                 Assert.Equal({"Export Work", "2 document(s) saved into " & target & "."}, Shown)
                 form.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub CollectionsOfAFileAreChangedAndTheListReloaded()
        OnUi(Sub()
                 Dim store As DocumentsRequest = NewStore()
                 Dim a As Document = AddFolder(store, "A")
                 Dim b As Document = AddFolder(store, "B")
                 Dim file As Document = AddFile(store, "f.txt", "text", a)
                 Dim form As MainForm = OpenMainForm()
                 Dim list As ListView = TestHost.List(form)
                 Tree(form).SelectedNode = Child(Tree(form).Nodes(0), "A")
                 list.Items(0).Selected = True
                 ' The handler runs while PerformClick is still inside the modal dialog, so the
                 ' list is captured into this variable for checking after the click returns.
                 Dim listed As String() = Nothing
                 Answer(Sub(f)
                            Dim d As DocumentPropertiesDialog = CType(f, DocumentPropertiesDialog)
                            listed = d.FoldersList.Items.Cast(Of Document)().Select(Function(x) x.Title).ToArray()
                            d.AddButton.PerformClick()
                            ' Index 0 is A, which was listed before B was added, so the remove
                            ' takes out the original collection and keeps the new one.
                            d.FoldersList.SelectedIndex = 0
                            d.RemoveButton.PerformClick()
                            d.OkButton.PerformClick()
                        End Sub, Pick("B"))
                 form.ViewFileCollectionsMenuItem.PerformClick()
                 Assert.Equal({"A"}, listed)
                 Assert.Equal({b.Self}, store.Retrieve(file.ResourceId).ParentFolders)
                 ' The list empties because A, the collection still on show, no longer holds the
                 ' file, which proves the list was reloaded.
                 Assert.Equal(0, list.Items.Count)
                 Assert.Equal({"Collections of f.txt", "Выбор папок"}, Shown)
                 form.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub ParentCollectionOfACollectionIsAddedAndTheTreeReloaded()
        OnUi(Sub()
                 Dim store As DocumentsRequest = NewStore()
                 Dim a As Document = AddFolder(store, "A")
                 Dim c As Document = AddFolder(store, "C")
                 Dim form As MainForm = OpenMainForm()
                 Tree(form).SelectedNode = Child(Tree(form).Nodes(0), "C")
                 ' The value -1 lets a never-run handler be told apart from an empty list of
                 ' parents.
                 Dim listed As Integer = -1
                 Answer(Sub(f)
                            Dim d As DocumentPropertiesDialog = CType(f, DocumentPropertiesDialog)
                            listed = d.FoldersList.Items.Count
                            d.AddButton.PerformClick()
                            d.OkButton.PerformClick()
                        End Sub, Pick("A"))
                 form.ViewParentCollectionsMenuItem.PerformClick()
                 Assert.Equal(0, listed)
                 Assert.Equal({a.Self}, store.Retrieve(c.ResourceId).ParentFolders)
                 Dim root As TreeNode = Tree(form).Nodes(0)
                 ' After the change, C must appear only under A and no longer at the top, so the
                 ' tree is rebuilt rather than simply extended.
                 Assert.Null(Child(root, "C"))
                 Assert.NotNull(Child(Child(root, "A"), "C"))
                 form.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub CollectionItemsAreDisabledOnTheTopNode()
        OnUi(Sub()
                 Dim store As DocumentsRequest = NewStore()
                 AddFolder(store, "Work")
                 Dim form As MainForm = OpenMainForm()
                 Dim items As ToolStripMenuItem() = {form.RenameCollectionMenuItem, form.DeleteCollectionMenuItem, form.ExportCollectionMenuItem, form.ShareCollectionMenuItem, form.ViewCollectionSharingMenuItem, form.ViewParentCollectionsMenuItem}
                 Tree(form).SelectedNode = Tree(form).Nodes(0)
                 ' Showing the menu runs its opening logic, which sets each item's Enabled state
                 ' for the selected node; the menu is closed at once because only those states are
                 ' checked.
                 form.FolderContextMenu.Show(Tree(form), New Drawing.Point(5, 5))
                 form.FolderContextMenu.Close()
                 Assert.All(items, Sub(i) Assert.False(i.Enabled, i.Name))
                 ' New collection stays enabled on the top node, because creating a collection
                 ' there puts it at the top.
                 Assert.True(form.NewCollectionMenuItem.Enabled)
                 Tree(form).SelectedNode = Child(Tree(form).Nodes(0), "Work")
                 form.FolderContextMenu.Show(Tree(form), New Drawing.Point(5, 5))
                 form.FolderContextMenu.Close()
                 Assert.All(items, Sub(i) Assert.True(i.Enabled, i.Name))
                 form.Close()
             End Sub)
    End Sub

End Class
