Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Public Class MailTests

    ''' <summary>
    ''' A local SMTP receiver (Debian's aiosmtpd) on a free port, set as the custom mail server.
    ''' </summary>
    Private Class Receiver
        Implements IDisposable

        ''' <summary>
        ''' Loopback port the receiver listens on; tests also type it into the settings form as
        ''' text.
        ''' </summary>
        Public ReadOnly Port As Integer
        Private ReadOnly proc As Diagnostics.Process
        ''' <summary>
        ''' Everything the receiver prints to standard output, appended line by line from the
        ''' process's output event. Every read and write locks on this builder because that event is
        ''' raised off the test thread.
        ''' </summary>
        Private ReadOnly output As New Text.StringBuilder()

        Public Sub New()
            ' The port is picked before the process starts because it has to be passed on the
            ' command line.
            Port = FreePort()
            ' Prefers the absolute interpreter path and falls back to a PATH lookup of python3
            ' when that file is absent.
            Dim python As String = If(File.Exists("/usr/bin/python3"), "/usr/bin/python3", "python3")
            proc = New Diagnostics.Process()
            ' -u keeps Python's output unbuffered, so each received message reaches the output
            ' event as it is printed rather than when a buffer fills. Output redirection needs
            ' shell execution off for BeginOutputReadLine to work.
            proc.StartInfo = New Diagnostics.ProcessStartInfo(python, "-u -m aiosmtpd -n -l 127.0.0.1:" & Port) With {.UseShellExecute = False, .RedirectStandardOutput = True}
            ' At end of stream e.Data is Nothing, and AppendLine then adds only a line break,
            ' which does not disturb the split in Messages.
            AddHandler proc.OutputDataReceived, Sub(s, e)
                                                    SyncLock output
                                                        output.AppendLine(e.Data)
                                                    End SyncLock
                                                End Sub
            proc.Start()
            ' Starts asynchronous reading. Without it OutputDataReceived never fires and Messages
            ' would never see a mail.
            proc.BeginOutputReadLine()
            ' The process is running well before it listens, so this polls until a TCP connect
            ' succeeds. A refused connect is retried every 100 ms, and the SocketException is
            ' rethrown once the 10-second deadline has passed.
            Dim until As Date = Now.AddSeconds(10)
            Do
                Try
                    ' The probe connection is closed at once; only whether it succeeded matters.
                    Using probe As New TcpClient("127.0.0.1", Port)
                    End Using
                    Exit Do
                Catch ex As SocketException
                    If Now > until Then Throw
                    Thread.Sleep(100)
                End Try
            Loop
            ' Only after the port answers are the app's mail settings pointed at it, so any send
            ' in the test goes to this receiver.
            SettingsStore.SetUseSMTPMail(True)
            SettingsStore.SetMailServer("127.0.0.1")
            SettingsStore.SetMailPort(CStr(Port))
        End Sub

        ''' <summary>
        ''' Asks the OS for an unused loopback port by binding port 0, then reads the assigned
        ''' number and releases it. EmailSaysWhenSendingFails relies on nothing listening on that
        ''' port afterwards.
        ''' </summary>
        Public Shared Function FreePort() As Integer
            Dim listener As New TcpListener(IPAddress.Loopback, 0)
            listener.Start()
            FreePort = CType(listener.LocalEndpoint, IPEndPoint).Port
            listener.Stop()
        End Function

        ''' <summary>The messages received, waiting up to 10 s for count of them.</summary>
        Public Function Messages(ByVal count As Integer) As List(Of String)
            Dim until As Date = Now.AddSeconds(10)
            Do
                Dim found As List(Of String)
                SyncLock output
                    ' Each printed message ends with the END MESSAGE line, so the split gives one
                    ' piece per finished message plus a trailing piece. The trailing piece is the
                    ' text after the last marker, or the whole output when there is none.
                    found = output.ToString().Split(New String() {"------------ END MESSAGE ------------"}, StringSplitOptions.None).ToList()
                End SyncLock
                ' Drops the trailing piece. Example: output with two marker lines splits into
                ' three pieces, leaving two messages.
                found.RemoveAt(found.Count - 1)
                ' After 10 s the list is returned even if it is short, so a caller's Single() or
                ' index fails instead of hanging.
                If found.Count >= count OrElse Now > until Then Return found
                Thread.Sleep(100)
            Loop
        End Function

        ''' <summary>
        ''' Kills the server and waits for it to exit before releasing the handle, so the process is
        ''' gone before the next test starts its own receiver.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            proc.Kill()
            proc.WaitForExit()
            proc.Dispose()
        End Sub
    End Class

    ''' <summary>The main window showing the first collection's files, the named ones selected.</summary>
    Private Function ShowFolder(ByVal ParamArray selected As String()) As MainForm
        Dim form As MainForm = OpenMainForm()
        Dim tree As TreeView = TestHost.Tree(form)
        ' Selecting the root's first child lists that collection's files. This has to happen
        ' before SelectFiles can find them by title.
        tree.SelectedNode = tree.Nodes(0).Nodes(0)
        SelectFiles(form, selected)
        Return form
    End Function

    Private Sub SelectFiles(ByVal form As MainForm, ByVal ParamArray selected As String())
        For Each item As ListViewItem In List(form).Items
            ' Sets every item's selection explicitly, so items not named are deselected; titles
            ' are matched exactly.
            item.Selected = selected.Contains(item.Text)
        Next
    End Sub

    Private Function MenuEnabled(ByVal form As MainForm, ByVal item As ToolStripMenuItem) As Boolean
        ' The item's Enabled state is computed by the context menu's opening handler, so that
        ' handler is raised before reading. Otherwise Enabled would show whatever the last opening
        ' left.
        Invoke(form, "OnContextMenuOpening", Nothing, New ComponentModel.CancelEventArgs())
        Return item.Enabled
    End Function

    ''' <summary>Fills in the e-mail form and clicks Send, then runs after.</summary>
    Private Sub Compose(ByVal f As Form, ByVal recipients As String, Optional ByVal after As Action = Nothing)
        ' The cast fails unless the dialog handed over is the send form.
        Dim send As SendDocumentForm = CType(f, SendDocumentForm)
        send.SendToTextBox.Text = recipients
        send.SubjectTextBox.Text = "Reports"
        send.MessageTextBox.Text = "Both files."
        ' Clicking OK runs the checks and the send while the form is still shown. Running after
        ' next lets a test see whether the form stayed open, and close it itself.
        send.OkButton.PerformClick()
        If after IsNot Nothing Then after()
    End Sub

    <Fact>
    Public Sub EmailSendsSelectedFilesAsAttachments()
        OnUi(Sub()
                 Dim store = NewStore()
                 Dim folder = AddFolder(store, "Work")
                 ' The slash in this title checks how attachment names are built; the assertion
                 ' below expects it dropped, giving mailnotes.txt.
                 AddFile(store, "mail/notes.txt", "notes", folder)
                 AddFile(store, "mail-plan.pdf", "plan", folder)
                 ' A third file is left unselected and must not be attached.
                 AddFile(store, "mail-other.txt", "other", folder)
                 Using smtp As New Receiver()
                     Dim form = ShowFolder("mail/notes.txt", "mail-plan.pdf")
                     Dim listed As New List(Of String)
                     ' The first handler answers the send form: it records the listed attachments,
                     ' then composes. Reply(OK) then dismisses the Email Sent message, the order
                     ' the Shown assertion checks.
                     Answer(Sub(f)
                                listed.AddRange(CType(f, SendDocumentForm).AttachmentsListBox.Items.Cast(Of String)())
                                ' Two recipients separated by a semicolon; both must appear in the
                                ' received mail.
                                Compose(f, "ann@example.com; bob@example.org")
                            End Sub, Reply(DialogResult.OK))
                     Assert.True(MenuEnabled(form, form.EmailFileMenuItem))
                     form.EmailFileMenuItem.PerformClick()
                     ' Sorted so the check does not depend on the list box's order.
                     Assert.Equal({"mail/notes.txt", "mail-plan.pdf"}, listed.OrderBy(Function(x) x).ToArray())
                     Assert.Equal({"Email Files", "Email Sent"}, Shown)
                     ' Single fails unless exactly one message arrived within the receiver's wait.
                     Dim mail As String = smtp.Messages(1).Single()
                     ' The sender is the signed-in user's name.
                     Assert.Contains("From: " & UserName, mail)
                     Assert.Contains("ann@example.com", mail)
                     Assert.Contains("bob@example.org", mail)
                     Assert.Contains("Subject: Reports", mail)
                     Assert.Contains("Both files.", mail)
                     Assert.Contains("name=mailnotes.txt", mail)
                     Assert.Contains("name=mail-plan.pdf", mail)
                     Assert.DoesNotContain("mail-other.txt", mail)
                     form.Close()
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub EmailRefusesInvalidRecipientsBeforeExport()
        OnUi(Sub()
                 Dim store = NewStore()
                 AddFile(store, "mail-refused.txt", "text", AddFolder(store, "Work"))
                 ' The path the single file would be exported to. It is deleted first so a
                 ' leftover from an earlier run cannot pass for an export.
                 Dim exported As String = Path.Combine(Path.GetTempPath(), "mail-refused.txt")
                 File.Delete(exported)
                 Dim form = ShowFolder("mail-refused.txt")
                 Dim stillOpen As Boolean
                 ' The first address is valid, but an invalid entry after a comma still refuses
                 ' the send. After OK the handler records whether the form is visible, then sets
                 ' Cancel to close it. Reply(OK) dismisses the refusal message.
                 Answer(Sub(f) Compose(f, "ann@example.com, not an address", Sub()
                                                                                 stillOpen = f.Visible
                                                                                 f.DialogResult = DialogResult.Cancel
                                                                             End Sub), Reply(DialogResult.OK))
                 form.EmailFileMenuItem.PerformClick()
                 Assert.Equal({"Email Files", "Give at least one valid email address to send to."}, Shown)
                 Assert.True(stillOpen)
                 ' No exported file shows the recipients are checked before any download starts.
                 Assert.False(File.Exists(exported))
                 form.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub EmailStopsWhenAFailedExportIsNotTriedAgainAndTriesItAgainOnYes()
        OnUi(Sub()
                 Dim store = NewStore()
                 ' A unique title keeps this test's export path apart from any other run.
                 Dim title As String = "retry-" & Guid.NewGuid().ToString("N") & ".txt"
                 AddFile(store, title, "text", AddFolder(store, "Work"))
                 Dim blocker As String = Path.Combine(Path.GetTempPath(), title)
                 ' A directory at the export path makes the export fail, since a file cannot be
                 ' written where a directory of that name exists.
                 Directory.CreateDirectory(blocker)
                 ' The expected sequence after one failed export: the dialog title, the download
                 ' error, then the retry question naming the document.
                 Dim failed As String() = {"Email Files", "Error while downloading document.", "Failed to export Document (" & title & ")" & vbNewLine & vbNewLine & "Try again?"}
                 Using smtp As New Receiver()
                     Dim form = ShowFolder(title)
                     ' First round: compose, OK the download error, then answer No to retrying;
                     ' the send form is cancelled afterwards.
                     Answer(Sub(f) Compose(f, "ann@example.com", Sub() CType(f, SendDocumentForm).CancelButton.PerformClick()),
                            Reply(DialogResult.OK),
                            Reply(DialogResult.No))
                     form.EmailFileMenuItem.PerformClick()
                     Assert.Equal(failed, Shown)
                     ' The failed download leaves no progress window open and no wait cursor.
                     Assert.Empty(Application.OpenForms.OfType(Of ProgressForm)())
                     Assert.Equal(Cursors.Default, form.Cursor)

                     ' The second round starts with an empty record of what was shown.
                     Shown.Clear()
                     Answer(Sub(f) Compose(f, "ann@example.com"),
                            Reply(DialogResult.OK),
                            Sub(f)
                                Directory.Delete(blocker)
                                f.DialogResult = DialogResult.Yes
                            End Sub,
                            Reply(DialogResult.OK))
                     form.EmailFileMenuItem.PerformClick()
                     Assert.Equal(failed.Concat({"Email Sent"}), Shown)
                     ' Only this round reached the server, so exactly one message arrived.
                     Assert.Contains("name=" & title, smtp.Messages(1).Single())
                     form.Close()
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub EmailSaysWhenSendingFails()
        OnUi(Sub()
                 Dim store = NewStore()
                 AddFile(store, "mail-unsent.txt", "text", AddFolder(store, "Work"))
                 Dim form = ShowFolder("mail-unsent.txt")
                 ' No receiver runs here. The settings point at a port FreePort has just released,
                 ' so the SMTP connection is refused and sending fails.
                 SettingsStore.SetUseSMTPMail(True)
                 SettingsStore.SetMailServer("127.0.0.1")
                 SettingsStore.SetMailPort(CStr(Receiver.FreePort()))
                 Dim stillOpen As Boolean
                 Answer(Sub(f) Compose(f, "ann@example.com", Sub()
                                                                 stillOpen = f.Visible
                                                                 f.DialogResult = DialogResult.Cancel
                                                             End Sub), Reply(DialogResult.OK))
                 form.EmailFileMenuItem.PerformClick()
                 Assert.Equal({"Email Files", "Sending Email Failed"}, Shown)
                 ' The send form stays open after the failure so the user can try again; the
                 ' handler then cancels it.
                 Assert.True(stillOpen)
                 form.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub KindleAsksForTheAddressThenSendsThePdfs()
        OnUi(Sub()
                 Dim store = NewStore()
                 Dim folder = AddFolder(store, "Books")
                 AddFile(store, "kindle-one.pdf", "one", folder)
                 AddFile(store, "kindle-two.pdf", "two", folder)
                 AddFile(store, "kindle-note.txt", "note", folder)
                 Using smtp As New Receiver()
                     Dim form = ShowFolder("kindle-one.pdf", "kindle-note.txt")
                     ' The .txt file in the selection leaves the item disabled, while the two PDFs
                     ' selected next enable it.
                     Assert.False(MenuEnabled(form, form.SendToKindleMenuItem))
                     SelectFiles(form, "kindle-one.pdf", "kindle-two.pdf")
                     Assert.True(MenuEnabled(form, form.SendToKindleMenuItem))
                     Dim tabShown As Boolean
                     ' With no saved address, sending first asks, answered Yes, and then opens
                     ' settings. That handler records whether the address tab is selected, types
                     ' just a name and saves. Reply(OK) dismisses the success message.
                     Answer(Reply(DialogResult.Yes),
                            Sub(f)
                                Dim settings As SettingsForm = CType(f, SettingsForm)
                                tabShown = settings.SettingsTabs.SelectedTab Is settings.KindleTab
                                settings.KindleEmailBox.Text = "reader"
                                settings.OkButton.PerformClick()
                            End Sub,
                            Reply(DialogResult.OK))
                     form.SendToKindleMenuItem.PerformClick()
                     Assert.True(tabShown)
                     Assert.Equal({"You are currently not sharing files with a gWiz gExplore group. Would you like to share your files?", "gExplore Settings",
                                   "The selected file(s) were successfully submitted for sharing with reader."}, Shown)
                     Dim mail As String = smtp.Messages(1).Single()
                     ' The saved name is turned into a full address on a fixed domain, as the To
                     ' header shows.
                     Assert.Contains("To: reader@kindle.com", mail)
                     Assert.Contains("name=kindle-one.pdf", mail)
                     Assert.Contains("name=kindle-two.pdf", mail)
                     ' Second send: the address is saved now, so only the success message appears.
                     Shown.Clear()
                     Answer(Reply(DialogResult.OK))
                     form.SendToKindleMenuItem.PerformClick()
                     Assert.Equal({"The selected file(s) were successfully submitted for sharing with reader."}, Shown)
                     ' Messages(2) waits for both mails; index 1 is the second one, from this
                     ' send.
                     Assert.Contains("name=kindle-two.pdf", smtp.Messages(2)(1))
                     form.Close()
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub MailSettingsAreKeptAndTestMailGoesToTheAccount()
        OnUi(Sub()
                 NewStore()
                 Using smtp As New Receiver()
                     ' Starts with SMTP off and no server, so the custom mail group begins
                     ' disabled.
                     SettingsStore.SetUseSMTPMail(False) : SettingsStore.SetMailServer(String.Empty)
                     Dim form = OpenMainForm()
                     Dim groupBefore, groupAfter As Boolean
                     ' First visit: ticking the SMTP option enables the group, which is then
                     ' filled in and saved.
                     Answer(Sub(f)
                                Dim settings As SettingsForm = CType(f, SettingsForm)
                                groupBefore = settings.CustomMailGroup.Enabled
                                settings.SmtpRadioButton.Checked = True
                                groupAfter = settings.CustomMailGroup.Enabled
                                settings.SmtpServerBox.Text = "127.0.0.1"
                                settings.PortBox.Text = CStr(smtp.Port)
                                settings.UseSslCheckBox.Checked = True
                                settings.RequiresAuthCheckBox.Checked = True
                                settings.UserNameBox.Text = "mailer"
                                settings.PasswordBox.Text = "pw"
                                settings.OkButton.PerformClick()
                            End Sub)
                     form.SettingsMenuItem.PerformClick()
                     Assert.False(groupBefore)
                     Assert.True(groupAfter)
                     Dim kept As New List(Of Object)
                     ' Second visit reads back every saved field, unticks SSL and authentication,
                     ' sends the test mail and cancels. Reply(Yes) confirms the test mail and
                     ' Reply(OK) dismisses its result.
                     Answer(Sub(f)
                                Dim settings As SettingsForm = CType(f, SettingsForm)
                                kept.AddRange({settings.SmtpRadioButton.Checked, settings.CustomMailGroup.Enabled, settings.SmtpServerBox.Text, settings.PortBox.Text,
                                               settings.UseSslCheckBox.Checked, settings.RequiresAuthCheckBox.Checked, settings.UserNameBox.Text, settings.PasswordBox.Text})
                                settings.UseSslCheckBox.Checked = False
                                settings.RequiresAuthCheckBox.Checked = False
                                ' The test button is used from the mail tab, as a user would.
                                settings.SettingsTabs.SelectedTab = settings.MailSettingsTab
                                settings.TestMailButton.PerformClick()
                                settings.DialogResult = DialogResult.Cancel
                            End Sub, Reply(DialogResult.Yes), Reply(DialogResult.OK))
                     form.OptionsMenuItem.PerformClick()
                     ' The comparison is element by element, booleans and strings in the order
                     ' gathered.
                     Assert.Equal(New Object() {True, True, "127.0.0.1", CStr(smtp.Port), True, True, "mailer", "pw"}, kept)
                     ' The settings title appears once for each of the two visits.
                     Assert.Equal({"gExplore Settings", "gExplore Settings", "Send a gExplore Test email to " & UserName & "?",
                                   "Test mail has been sent to " & UserName & ". If you do not receive the email please verify your mail settings and try again."}, Shown)
                     Dim mail As String = smtp.Messages(1).Single()
                     ' The test mail goes to the signed-in user.
                     Assert.Contains("To: " & UserName, mail)
                     Assert.Contains("Subject: gExplore Test Email", mail)
                     form.Close()
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub SettingsRefuseAKindleAddressAndABadPortOnTheirTabs()
        OnUi(Sub()
                 NewStore()
                 ' The form is opened directly with a client rather than from the main window;
                 ' only its checks on OK are exercised.
                 Dim settings As New SettingsForm(New DocumentsClient(UserName, "secret"))
                 settings.Show()
                 settings.KindleEmailBox.Text = "reader@kindle.com"
                 settings.PortBox.Text = "twenty-five"
                 ' One Reply(OK) for each refusal message.
                 Answer(Reply(DialogResult.OK), Reply(DialogResult.OK))
                 ' The full address is refused and the Kindle tab is brought forward. Only one
                 ' message is shown per click, so the bad port is not reported yet.
                 settings.OkButton.PerformClick()
                 Assert.Same(settings.KindleTab, settings.SettingsTabs.SelectedTab)
                 settings.KindleEmailBox.Text = "reader"
                 settings.OkButton.PerformClick()
                 ' With the address fixed, the next check fails on the port and switches to the
                 ' mail tab.
                 Assert.Same(settings.MailSettingsTab, settings.SettingsTabs.SelectedTab)
                 Assert.True(settings.Visible)
                 Assert.Equal({"Email address cannot be a number.", "Port must be a numeric value."}, Shown)
                 ' Nothing was saved: no address, and the port is still 25.
                 Assert.Equal(String.Empty, SettingsStore.GetKindleEmail())
                 Assert.Equal("25", SettingsStore.GetMailPort())
                 settings.Close()
             End Sub)
    End Sub

End Class
