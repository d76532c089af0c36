Imports Google.Documents

''' <summary>
''' Signing in, and browsing the account's collections and files.
''' </summary>
Public Class BrowseTests

    <Fact>
    Public Sub SignInRefusesAnEmptyAddressThenRemembersTheAccount()
        OnUi(Sub()
                 NewStore()
                 Answer(Sub(f)
                            Dim dialog As SignInForm = CType(f, SignInForm)
                            ' The first click comes while the e-mail box is still empty, so it
                            ' must be refused with the single message asserted below and leave the
                            ' dialog open for the second click.
                            dialog.OkButton.PerformClick()
                            dialog.EmailBox.Text = "new@example.com"
                            dialog.RememberCheckBox.Checked = True
                            dialog.OkButton.PerformClick()
                        End Sub,
                        Reply(DialogResult.OK))
                 ' The returned client must carry the address typed before the second OK, and the
                 ' shown captions prove that the empty address was refused exactly once.
                 Dim client As DocumentsClient = SignInForm.CreateClient()
                 Assert.Equal("new@example.com", client.GetUserName())
                 Assert.Equal({"Sign in", "Enter the account's e-mail address."}, Shown.ToArray())

                 ' Shown is cleared first, so the empty check below proves that the second
                 ' CreateClient takes the remembered account without opening the dialog or any
                 ' message.
                 Shown.Clear()
                 Assert.Equal("new@example.com", SignInForm.CreateClient().GetUserName())
                 Assert.Empty(Shown)
             End Sub)
    End Sub

    <Fact>
    Public Sub SignInCancelGivesNoClientAndRemembersNothing()
        OnUi(Sub()
                 NewStore()
                 Answer(Sub(f)
                            CType(f, SignInForm).EmailBox.Text = "new@example.com"
                            ' The address is typed before Cancel, so the asserts below check that
                            ' Cancel neither returns a client nor saves the text that was in the
                            ' box.
                            CType(f, SignInForm).CancelButton.PerformClick()
                        End Sub)
                 Assert.Null(SignInForm.CreateClient())
                 Assert.Equal(String.Empty, SettingsStore.GetGoogleUsername())
             End Sub)
    End Sub

    <Fact>
    Public Sub TreeShowsNestedCollectionsUnderTheTopNode()
        OnUi(Sub()
                 Dim store = NewStore()
                 Dim work = AddFolder(store, "Work")
                 AddFolder(store, "Reports", work)
                 AddFolder(store, "Home")
                 ' A plain file at the top level must not appear in the tree, which the count of
                 ' exactly two top-level collection nodes below relies on.
                 AddFile(store, "loose.txt", "not a collection")
                 Dim form = OpenMainForm()

                 Dim top As TreeNode = Tree(form).Nodes(0)
                 ' The tree has a single root node, and every collection hangs beneath it rather
                 ' than at tree level.
                 Assert.Equal(1, Tree(form).Nodes.Count)
                 ' The names are sorted before comparing, so the test does not depend on the order
                 ' in which the store lists the collections.
                 Dim names = top.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text).OrderBy(Function(t) t).ToArray()
                 Assert.Equal({"Home", "Work"}, names)
                 Dim workNode = top.Nodes.Cast(Of TreeNode)().Single(Function(n) n.Text = "Work")
                 Assert.Equal("Reports", workNode.Nodes.Cast(Of TreeNode)().Single().Text)

                 ' Setting the image to 0 first means that the 7 read after Expand can only come
                 ' from the form reacting to the expansion.
                 workNode.ImageIndex = 0
                 workNode.Expand()
                 Assert.Equal(7, workNode.ImageIndex)
                 form.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub SelectingACollectionListsItsFilesByTypeWithPath()
        OnUi(Sub()
                 Dim store = NewStore()
                 Dim work = AddFolder(store, "Work")
                 Dim reports = AddFolder(store, "Reports", work)
                 AddFile(store, "plan.doc", "the plan", reports)
                 ' 1536 characters of "x" make a 1536-byte file, and 1536 / 1024 = 1.5, which the
                 ' size column must show as "1.5 KB"; "the plan" is 8 bytes and stays in bytes as
                 ' "8 B".
                 AddFile(store, "sums.xls", New String("x"c, 1536), reports)
                 ' This file sits in Work, not in Reports, so its absence from the list shows that
                 ' only the selected collection's direct files are listed.
                 AddFile(store, "elsewhere.txt", "other", work)
                 Dim form = OpenMainForm()

                 Dim reportsNode = Tree(form).Nodes(0).Nodes.Cast(Of TreeNode)().Single(Function(n) n.Text = "Work").Nodes(0)
                 Tree(form).SelectedNode = reportsNode
                 Dim items = List(form).Items.Cast(Of ListViewItem)().OrderBy(Function(i) i.Text).ToArray()
                 Assert.Equal({"plan.doc", "sums.xls"}, items.Select(Function(i) i.Text).ToArray())
                 Assert.Equal("1.5 KB", items(1).SubItems(2).Text)
                 Assert.Equal("8 B", items(0).SubItems(2).Text)
                 ' The document lands in the first group and the spreadsheet in the second, which
                 ' pins the order of the file-type groups.
                 Assert.Same(List(form).Groups(0), items(0).Group)
                 Assert.Same(List(form).Groups(1), items(1).Group)
                 ' The path label is the storage caption followed by the collection names from the
                 ' top down, with no separator between "Work" and "Reports".
                 Assert.Equal(form.CurrentDirectoryLabel.Text, Global.gExplore.My.Resources.Form1_OnlineStorage & "WorkReports")
                 ' The status text is the item count followed by a resource string, so two listed
                 ' files give "2" and that text.
                 Assert.Equal("2" & Global.gExplore.My.Resources.Form1_UpdateFileListing_14, form.StatusStripLabel.Text)

                 ' Selecting the root node must empty the list, since no file in this store has
                 ' the root as its parent.
                 Tree(form).SelectedNode = Tree(form).Nodes(0)
                 Assert.Equal(0, List(form).Items.Count)
                 form.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub ColumnClickSortsAndSecondClickReverses()
        OnUi(Sub()
                 Dim store = NewStore()
                 Dim work = AddFolder(store, "Work")
                 ' The files are added out of order, so an ascending result after the first click
                 ' can only come from the column sort.
                 AddFile(store, "b.txt", "b", work)
                 AddFile(store, "a.txt", "a", work)
                 AddFile(store, "c.txt", "c", work)
                 Dim form = OpenMainForm()
                 Tree(form).SelectedNode = Tree(form).Nodes(0).Nodes(0)

                 Dim names = Function() List(form).Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray()
                 Invoke(form, "OnColumnClick", List(form), New ColumnClickEventArgs(0))
                 Assert.Equal({"a.txt", "b.txt", "c.txt"}, names())
                 ' A second click on the same column must flip the order instead of sorting
                 ' ascending again.
                 Invoke(form, "OnColumnClick", List(form), New ColumnClickEventArgs(0))
                 Assert.Equal({"c.txt", "b.txt", "a.txt"}, names())
                 form.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub RefreshReloadsTheTreeAndTheList()
        OnUi(Sub()
                 Dim store = NewStore()
                 Dim work = AddFolder(store, "Work")
                 Dim form = OpenMainForm()
                 Tree(form).SelectedNode = Tree(form).Nodes(0).Nodes(0)

                 ' The file is added after the form has loaded, so it shows up only if the
                 ' Documents refresh rereads the store.
                 AddFile(store, "late.txt", "added after the start", work)
                 form.RefreshDocumentsMenuItem.PerformClick()
                 Assert.Equal("late.txt", List(form).Items(0).Text)

                 AddFile(store, "later.txt", "and another", work)
                 ' The toolbar button must reload the list just as the menu item does, giving both
                 ' late files.
                 form.RefreshButton.PerformClick()
                 Assert.Equal(2, List(form).Items.Count)

                 ' The new collection sits at the top level, so after refreshing the collections
                 ' the root must hold both Work and New.
                 AddFolder(store, "New")
                 form.RefreshCollectionsMenuItem.PerformClick()
                 Assert.Equal(2, Tree(form).Nodes(0).Nodes.Count)
                 form.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub GroupsToggleAndSelectAllOrNone()
        OnUi(Sub()
                 Dim store = NewStore()
                 Dim work = AddFolder(store, "Work")
                 AddFile(store, "a.txt", "a", work)
                 AddFile(store, "b.pdf", "b", work)
                 Dim form = OpenMainForm()
                 Tree(form).SelectedNode = Tree(form).Nodes(0).Nodes(0)

                 ' The starting state is read rather than assumed, so the test checks only that
                 ' each click flips ShowGroups, whatever its default.
                 Dim groupsShown As Boolean = List(form).ShowGroups
                 form.ViewByFileTypeMenuItem.PerformClick()
                 Assert.NotEqual(groupsShown, List(form).ShowGroups)
                 form.ViewByFileTypeMenuItem.PerformClick()
                 Assert.Equal(groupsShown, List(form).ShowGroups)

                 ' All must select every listed item, here the two files, and None must clear the
                 ' selection.
                 form.AllMenuItem.PerformClick()
                 Assert.Equal(2, List(form).SelectedItems.Count)
                 form.NoneMenuItem.PerformClick()
                 Assert.Equal(0, List(form).SelectedItems.Count)
                 form.Close()
             End Sub)
    End Sub

End Class
