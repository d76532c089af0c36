Imports Google.Documents

''' <summary>
''' Tests the main window's sharing commands against a new store for each test. Each test runs on
''' the UI thread through OnUi. It builds a Team collection holding plan.txt and opens the main
''' window with that file selected. It then queues answers for the modal windows a menu click opens,
''' clicks the item, and checks the store's access list and the Shown log. Answers must be queued
''' before the click: the dialog opens modally inside the click, and TestHost's timer answers
''' windows in queue order.
''' </summary>
Public Class SharingTests

    ' The main window showing folder's files, with the item titled title selected.
    Private Shared Function ShowFolder(ByVal folder As String, Optional ByVal title As String = Nothing) As MainForm
        ' Looks only among the first root node's direct children, and selects the list item titled
        ' title. First throws if the folder or the item is not there by then.
        Dim form As MainForm = OpenMainForm()
        Dim tree As TreeView = TestHost.Tree(form)
        tree.SelectedNode = tree.Nodes(0).Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = folder)
        If title IsNot Nothing Then
            List(form).Items.Cast(Of ListViewItem)().First(Function(i) i.Text = title).Selected = True
        End If
        Return form
    End Function

    ''' <summary>
    ''' Builds an answer that fills the share dialog and confirms it. Writer True gives each address
    ''' the writer role, and False gives reader, as the first test's second share shows.
    ''' </summary>
    Private Shared Function Share(ByVal addresses As String, ByVal writer As Boolean) As Action(Of Form)
        Return Sub(f As Form)
                   Dim dialog As ShareDialog = CType(f, ShareDialog)
                   dialog.AddressBox.Text = addresses
                   dialog.WriterButton.Checked = writer
                   dialog.OkButton.PerformClick()
               End Sub
    End Function

    ''' <summary>
    ''' Retrieves the document again by ResourceId so the access list reflects the store as it is
    ''' now. Each entry becomes "scope role" in the service's order. The assertions compare whole
    ''' arrays, so that order matters and the owner comes first.
    ''' </summary>
    Private Shared Function AclOf(ByVal store As DocumentsRequest, ByVal doc As Document) As String()
        Return store.Service.GetAcl(store.Retrieve(doc.ResourceId).DocumentEntry).Select(Function(a) a.Scope & " " & a.Role).ToArray()
    End Function

    <Fact>
    Public Sub ShareGivesAccessFromTheListAndTheCollectionsMenu()
        OnUi(Sub()
                 Dim store = NewStore()
                 Dim team = AddFolder(store, "Team")
                 Dim plan = AddFile(store, "plan.txt", "the plan", team)
                 Dim form = ShowFolder("Team", "plan.txt")
                 Dim item = List(form).SelectedItems(0)
                 ' Kept so the NotSame check below can show the selected item's Tag was replaced
                 ' after sharing.
                 Dim listed = item.Tag

                 ' Two addresses separated by a semicolon, both as writers, give one entry each
                 ' after the owner.
                 Answer(Share("ann@example.com; bob@example.org", True))
                 form.ShareMenuItem.PerformClick()
                 Assert.Equal({UserName & " owner", "ann@example.com writer", "bob@example.org writer"}, AclOf(store, plan))
                 Assert.NotSame(listed, item.Tag)

                 ' The tree's selected node is Team, chosen by ShowFolder, so the collection share
                 ' applies to it.
                 Dim node = Tree(form).SelectedNode
                 Dim treeTag = node.Tag
                 Answer(Share("cy@example.net", False))
                 form.ShareCollectionMenuItem.PerformClick()
                 Assert.Equal({UserName & " owner", "cy@example.net reader"}, AclOf(store, team))
                 Assert.NotSame(treeTag, node.Tag)
                 ' Only the two dialog titles were logged, so no message box opened.
                 Assert.Equal({"Share file plan.txt", "Share collection Team"}, Shown)
                 form.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub ShareRefusesAnInvalidAddress()
        OnUi(Sub()
                 Dim store = NewStore()
                 Dim team = AddFolder(store, "Team")
                 Dim plan = AddFile(store, "plan.txt", "the plan", team)
                 Dim form = ShowFolder("Team", "plan.txt")
                 Dim stayedOpen As Boolean
                 ' Calls Share's answer directly so it can read the dialog's visibility after OK.
                 ' The invalid list keeps the dialog open, and then it is cancelled.
                 Answer(Sub(f As Form)
                            ' "bob" has no domain, which makes the whole entry invalid.
                            Share("ann@example.com, bob", False)(f)
                            stayedOpen = f.Visible
                            CType(f, ShareDialog).CancelButton.PerformClick()
                        End Sub, Reply(DialogResult.OK))
                 form.ShareMenuItem.PerformClick()
                 Assert.True(stayedOpen)
                 Assert.Equal({"Share file plan.txt", "Enter one or more valid e-mail addresses, separated by commas."}, Shown)
                 ' Nothing was shared, so only the owner remains.
                 Assert.Equal({UserName & " owner"}, AclOf(store, plan))
                 form.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub ViewSharingListsOwnerAndSharedWithTheirRoles()
        OnUi(Sub()
                 Dim store = NewStore()
                 Dim team = AddFolder(store, "Team")
                 Dim plan = AddFile(store, "plan.txt", "the plan", team)
                 ' Adds access entries through the service directly, so only the viewing windows
                 ' are under test.
                 store.Service.AddAcl(plan.DocumentEntry, New Google.GData.AccessControl.AclEntry("ann@example.com", "writer"))
                 store.Service.AddAcl(team.DocumentEntry, New Google.GData.AccessControl.AclEntry("bob@example.org", "reader"))
                 Dim form = ShowFolder("Team", "plan.txt")
                 Dim rows As New List(Of String)
                 ' Records each row as name plus the second column, then closes the window so the
                 ' click returns.
                 Dim listRows = Sub(f As Form)
                                    For Each row As ListViewItem In CType(f, PermissionsForm).AccessList.Items
                                        rows.Add(row.Text & " " & row.SubItems(1).Text)
                                    Next
                                    f.Close()
                                End Sub
                 ' The same handler answers both sharing windows, one per menu click.
                 Answer(listRows, listRows)
                 form.ViewSharingMenuItem.PerformClick()
                 form.ViewCollectionSharingMenuItem.PerformClick()
                 Assert.Equal({UserName & " owner", "ann@example.com writer", UserName & " owner", "bob@example.org reader"}, rows)
                 Assert.Equal({"Sharing of file plan.txt", "Sharing of collection Team"}, Shown)
                 form.Close()
             End Sub)
    End Sub

End Class
