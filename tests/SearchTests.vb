Imports System.ComponentModel

Public Class SearchTests

    ' Runs a search for text as the user would: Find, type, then the Search button.
    Private Shared Function Search(ByVal form As MainForm, ByVal text As String) As ListView
        form.FindMenuItem.PerformClick()
        form.SearchTextBox.Text = text
        form.SearchButton.PerformClick()
        ' The search leaves its new results tab selected, and that tab's first control is the
        ' results list.
        Return CType(form.TabControl.SelectedTab.Controls(0), ListView)
    End Function

    Private Shared Function Titles(ByVal list As ListView) As String()
        ' Sorted so assertions do not depend on result order.
        Return list.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).OrderBy(Function(t) t).ToArray()
    End Function

    Private Shared Sub SelectResult(ByVal list As ListView, ByVal title As String)
        ' First throws when no item has the title, so the test fails at the selection.
        list.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = title).Selected = True
    End Sub

    <Fact>
    Public Sub FindShowsThePanelWithFocusAndItsCloseBoxHidesIt()
        OnUi(Sub()
                 NewStore()
                 Dim form = OpenMainForm()
                 form.FindMenuItem.PerformClick()
                 Assert.True(form.SearchPanel.Visible)
                 ' Opening the panel moves focus to the search box.
                 Assert.Same(form.SearchTextBox, form.ActiveControl)
                 Invoke(form.CloseSearchPictureBox, "OnClick", EventArgs.Empty)
                 Assert.False(form.SearchPanel.Visible)
                 form.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub SearchOpensATabOfMatchesByTitleOrContent()
        OnUi(Sub()
                 Dim store = NewStore()
                 AddFile(store, "Budget 2024.xls", "numbers")
                 AddFile(store, "notes.txt", "the budget plan")
                 AddFile(store, "other.doc", "nothing")
                 Dim form = OpenMainForm()
                 ' Title matching ignores case, so "budget" finds "Budget 2024.xls". notes.txt,
                 ' whose content holds the word, is found only once contents are searched.
                 Dim byTitle = Search(form, "budget")
                 Assert.Equal("budget", form.TabControl.SelectedTab.Text)
                 Assert.Equal({"Budget 2024.xls"}, Titles(byTitle))
                 Assert.Equal(3, byTitle.Items(0).ImageIndex)

                 ' Enter in the search box runs the search again, now over contents too, and opens
                 ' another tab.
                 form.SearchContentsCheckBox.Checked = True
                 Invoke(form, "OnSearchTextKeyDown", form.SearchTextBox, New KeyEventArgs(Keys.Enter))
                 Dim byContent = CType(form.TabControl.SelectedTab.Controls(0), ListView)
                 Assert.Equal({"Budget 2024.xls", "notes.txt"}, Titles(byContent))
                 Assert.Equal(2, byContent.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = "notes.txt").ImageIndex)
                 ' Three tabs: the first page plus one tab per search.
                 Assert.Equal(3, form.TabControl.TabCount)
                 form.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub ResultsMenuIsEnabledOnlyWithASelection()
        OnUi(Sub()
                 Dim store = NewStore()
                 AddFile(store, "plan.txt", "x")
                 Dim form = OpenMainForm()
                 Dim list = Search(form, "plan")
                 ' The results menu's items are set by its opening handler, so it is raised before
                 ' each check. With no row selected every item must be off; with one row selected
                 ' every item must be on.
                 Invoke(form, "OnSearchResultsMenuOpening", Nothing, New CancelEventArgs())
                 Assert.False(form.SearchResultOpenInBrowserMenuItem.Enabled Or form.DownloadMenuItem.Enabled Or form.SearchShareMenuItem.Enabled Or form.SearchViewSharingMenuItem.Enabled Or form.ViewCollectionsMenuItem.Enabled Or form.SearchDeleteFileMenuItem.Enabled)
                 list.Items(0).Selected = True
                 Invoke(form, "OnSearchResultsMenuOpening", Nothing, New CancelEventArgs())
                 Assert.True(form.SearchResultOpenInBrowserMenuItem.Enabled And form.DownloadMenuItem.Enabled And form.SearchShareMenuItem.Enabled And form.SearchViewSharingMenuItem.Enabled And form.ViewCollectionsMenuItem.Enabled And form.SearchDeleteFileMenuItem.Enabled)
                 form.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub DownloadFromResultsSavesTheFile()
        OnUi(Sub()
                 Dim store = NewStore()
                 AddFile(store, "plan.txt", "the plan")
                 Dim form = OpenMainForm()
                 Dim list = Search(form, "plan")
                 SelectResult(list, "plan.txt")
                 Dim target = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".txt")
                 ' ChooseFile answers the save dialog with a unique temp path, and Reply(OK)
                 ' dismisses the saved message.
                 Answer(ChooseFile(target), Reply(DialogResult.OK))
                 form.DownloadMenuItem.PerformClick()
                 Assert.Equal("the plan", File.ReadAllText(target))
                 Assert.Equal("The file was saved to " & target & ".", Shown.Last())
                 form.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub ShareAndViewSharingFromResults()
        OnUi(Sub()
                 Dim store = NewStore()
                 Dim plan = AddFile(store, "plan.txt", "the plan")
                 Dim form = OpenMainForm()
                 Dim list = Search(form, "plan")
                 SelectResult(list, "plan.txt")
                 Dim rows As New List(Of String)
                 ' The share handler adds ann as a reader. The permissions handler copies each row
                 ' as name plus role, then closes the form.
                 Answer(Sub(f As Form)
                            Dim dialog As ShareDialog = CType(f, ShareDialog)
                            dialog.AddressBox.Text = "ann@example.com"
                            dialog.OkButton.PerformClick()
                        End Sub,
                        Sub(f As Form)
                            For Each row As ListViewItem In CType(f, PermissionsForm).AccessList.Items
                                rows.Add(row.Text & " " & row.SubItems(1).Text)
                            Next
                            f.Close()
                        End Sub)
                 form.SearchShareMenuItem.PerformClick()
                 form.SearchViewSharingMenuItem.PerformClick()
                 ' The owner row comes first, then the new reader.
                 Assert.Equal({UserName & " owner", "ann@example.com reader"}, rows)
                 Assert.Equal({"Share file plan.txt", "Sharing of file plan.txt"}, Shown)
                 form.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub OpenInBrowserFromResultsHandsTheAddressToTheBrowser()
        OnUi(Sub()
                 Dim store = NewStore()
                 Dim plan = AddFile(store, "plan.txt", "the plan")
                 ' No browser here: stand-ins for the system's opener and for the fallback browser note what they get.
                 Dim bin = Path.Combine(Path.GetTempPath(), "gExplore-tests", Guid.NewGuid().ToString("N"))
                 Dim opened = Path.Combine(bin, "opened")
                 Directory.CreateDirectory(bin)
                 For Each name In {"xdg-open", "firefox"}
                     ' Each script writes its first argument to opened.tmp, then renames it to
                     ' opened, so the poll below never reads a half-written file.
                     File.WriteAllText(Path.Combine(bin, name), "#!/bin/sh" & vbLf & "printf '%s' ""$1"" > " & opened & ".tmp && mv " & opened & ".tmp " & opened & vbLf)
                     ' The scripts cannot run until chmod marks them executable; WaitForExit
                     ' ensures that before PATH changes.
                     Diagnostics.Process.Start("chmod", "+x " & Path.Combine(bin, name)).WaitForExit()
                 Next
                 Dim oldPath = Environment.GetEnvironmentVariable("PATH")
                 ' Prepending the directory makes these scripts win over any others of the same
                 ' name. The Finally restores PATH for later tests.
                 Environment.SetEnvironmentVariable("PATH", bin & ":" & oldPath)
                 Try
                     Dim form = OpenMainForm()
                     SelectResult(Search(form, "plan"), "plan.txt")
                     form.SearchResultOpenInBrowserMenuItem.PerformClick()
                     Dim until = Now.AddSeconds(10)
                     ' The opener runs as a separate process, so its file is polled for up to 10
                     ' s.
                     While Not File.Exists(opened) AndAlso Now < until
                         Threading.Thread.Sleep(50)
                     End While
                     ' The script received the document's AlternateUri, and no message box was
                     ' shown.
                     Assert.Equal(plan.DocumentEntry.AlternateUri.ToString(), File.ReadAllText(opened))
                     Assert.Empty(Shown)
                     form.Close()
                 Finally
                     Environment.SetEnvironmentVariable("PATH", oldPath)
                 End Try
             End Sub)
    End Sub

    <Fact>
    Public Sub CollectionsFromResultsOpensTheDialogEvenWithNoCollectionSelected()
        OnUi(Sub()
                 Dim store = NewStore()
                 AddFile(store, "plan.txt", "the plan")
                 AddFolder(store, "Old")
                 Dim form = OpenMainForm()
                 ' Deleting the selected collection leaves no node selected.
                 Tree(form).SelectedNode = Tree(form).Nodes(0).Nodes(0)
                 ' Yes confirms deleting the collection.
                 Answer(Reply(DialogResult.Yes))
                 form.DeleteCollectionMenuItem.PerformClick()
                 Assert.Null(Tree(form).SelectedNode)
                 Dim list = Search(form, "plan")
                 SelectResult(list, "plan.txt")
                 Dim opened As Form = Nothing
                 Answer(Sub(f As Form)
                            opened = f
                            ' The handler records which dialog opened and cancels it.
                            f.DialogResult = DialogResult.Cancel
                        End Sub)
                 form.ViewCollectionsMenuItem.PerformClick()
                 ' The collections dialog opens for the selected result even though no collection
                 ' is selected.
                 Assert.IsType(Of DocumentPropertiesDialog)(opened)
                 form.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub DeleteFromResultsAsksAndGoesOnPastAFailure()
        OnUi(Sub()
                 Dim store = NewStore()
                 Dim first = AddFile(store, "plan a.txt", "a")
                 Dim gone = AddFile(store, "plan b.txt", "b")
                 Dim last = AddFile(store, "plan c.xls", "c")
                 Dim form = OpenMainForm()
                 Dim list = Search(form, "plan")
                 For Each item As ListViewItem In list.Items
                     item.Selected = True
                 Next
                 ' Deleting plan b directly through the service makes the app's own delete of it
                 ' fail.
                 store.Service.Delete(gone.DocumentEntry, True)
                 ' Yes confirms deleting all three; the second Yes continues after the failure.
                 Answer(Reply(DialogResult.Yes), Reply(DialogResult.Yes))
                 form.SearchDeleteFileMenuItem.PerformClick()
                 Assert.Equal({"Are you sure you want to permanently delete 3 file(s)?", "Error deleting plan b.txt. Continue with next file?"}, Shown)
                 Assert.Null(store.Retrieve(first.ResourceId))
                 Assert.Null(store.Retrieve(last.ResourceId))
                 ' Deleted rows leave the result list; the one that failed stays.
                 Assert.Equal({"plan b.txt"}, Titles(list))
                 form.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub ResultTabMenuClosesOneTabOrAllButTheFirst()
        OnUi(Sub()
                 NewStore()
                 Dim form = OpenMainForm()
                 ' Three searches give tabs a, b and c after the first page, at indexes 1 to 3.
                 Search(form, "a")
                 Search(form, "b")
                 Search(form, "c")
                 Dim tabs = form.TabControl
                 ' Index 2 is the tab for "b"; the click point lies 2 px inside its rectangle.
                 Dim where = tabs.GetTabRect(2)
                 ' The right-click handler opens the tab menu for the tab under the pointer, so
                 ' the close item acts on "b".
                 Invoke(form, "OnTabRightClick", tabs, New MouseEventArgs(MouseButtons.Right, 1, where.X + 2, where.Y + 2, 0))
                 Assert.True(form.SearchTabContextMenu.Visible)
                 form.CloseTabMenuItem.PerformClick()
                 form.SearchTabContextMenu.Close()
                 Assert.Equal({"a", "c"}, tabs.TabPages.Cast(Of TabPage)().Skip(1).Select(Function(p) p.Text).ToArray())
                 ' Close all removes every tab except the first.
                 form.CloseAllTabsMenuItem.PerformClick()
                 Assert.Equal(1, tabs.TabCount)
                 form.Close()
             End Sub)
    End Sub

End Class
