Imports System.Net

''' <summary>
''' Settings, update checks, help, Decrypt file, Welcome, About, the tray and the log pane.
''' </summary>
Public Class SettingsTests

    ''' <summary>
    ''' Text shown when an update check fails.
    ''' </summary>
    Private Const Failed As String = "Could not check for updates"

    ''' <summary>
    ''' Xlib calls SetMinimized uses to change window-manager state on the form's X window.
    ''' </summary>
    Private Declare Function XInternAtom Lib "libX11" (ByVal display As IntPtr, ByVal name As String, ByVal onlyIfExists As Boolean) As IntPtr
    Private Declare Function XChangeProperty Lib "libX11" (ByVal display As IntPtr, ByVal window As IntPtr, ByVal prop As IntPtr, ByVal type As IntPtr, ByVal format As Integer, ByVal mode As Integer, ByRef data As IntPtr, ByVal count As Integer) As Integer
    Private Declare Function XDeleteProperty Lib "libX11" (ByVal display As IntPtr, ByVal window As IntPtr, ByVal prop As IntPtr) As Integer

    ''' <summary>
    ''' Minimizes or restores the window as a window manager does, by its _NET_WM_STATE;
    ''' Xvfb has no window manager to do it for WindowState.
    ''' </summary>
    Private Shared Sub SetMinimized(ByVal form As Form, ByVal minimized As Boolean)
        ' The X display and window behind the form are reached through non-public members of the
        ' WinForms assembly, found by reflection. This fails if those member names differ.
        Const flags As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Static Or Reflection.BindingFlags.Instance
        Dim winforms As Reflection.Assembly = GetType(Form).Assembly
        Dim display As IntPtr = CType(winforms.GetType("System.Windows.Forms.XplatUIX11").GetField("DisplayHandle", flags).GetValue(Nothing), IntPtr)
        Dim hwndType As Type = winforms.GetType("System.Windows.Forms.Hwnd")
        ' Maps the form's handle to its Hwnd object, whose whole_window field holds the X window
        ' id.
        Dim hwnd As Object = hwndType.GetMethod("ObjectFromHandle", flags).Invoke(Nothing, {form.Handle})
        Dim window As IntPtr = CType(hwndType.GetField("whole_window", flags).GetValue(hwnd), IntPtr)
        Dim state As IntPtr = XInternAtom(display, "_NET_WM_STATE", False)
        If minimized Then
            ' Replaces _NET_WM_STATE with the single atom _NET_WM_STATE_HIDDEN: type 4 is XA_ATOM,
            ' format 32 means 32-bit items, mode 0 means replace, and the count is 1.
            XChangeProperty(display, window, state, New IntPtr(4), 32, 0, XInternAtom(display, "_NET_WM_STATE_HIDDEN", False), 1)
        Else
            ' Deleting the property clears every state, which the form reads as no longer
            ' minimized.
            XDeleteProperty(display, window, state)
        End If
        ' Pumps messages for about 200 ms so the form can see the property change and react before
        ' the caller asserts.
        For i As Integer = 1 To 10
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Next
    End Sub

    <Fact>
    Public Sub SettingsAreKeptAndClearedCredentialsAskAgain()
        OnUi(Sub()
                 NewStore()
                 SettingsStore.SetGoogleUsername(UserName)
                 SettingsStore.SetGooglePassword("secret")
                 Dim form As MainForm = OpenMainForm()
                 ' Turns send-to-tray on and weekly checks off, and saves with OK.
                 Answer(Sub(f)
                            Dim s As SettingsForm = CType(f, SettingsForm)
                            s.SendToTrayCheckBox.Checked = True
                            s.EnableWeeklyChecksCheckBox.Checked = False
                            s.OkButton.PerformClick()
                        End Sub)
                 form.SettingsMenuItem.PerformClick()
                 Assert.True(SettingsStore.GetSendToTray())
                 Assert.False(SettingsStore.GetEnableWeeklyUpdateChecks())

                 Dim shownAgain As Boolean() = Nothing
                 ' Second visit records the saved boxes, clears credentials and cancels; the
                 ' clearing holds despite Cancel. Reply(OK) dismisses the cleared message.
                 Answer(Sub(f)
                            Dim s As SettingsForm = CType(f, SettingsForm)
                            shownAgain = {s.SendToTrayCheckBox.Checked, s.EnableWeeklyChecksCheckBox.Checked}
                            s.ClearCredentialsButton.PerformClick()
                            s.CancelButton.PerformClick()
                        End Sub,
                        Reply(DialogResult.OK))
                 form.OptionsMenuItem.PerformClick()
                 Assert.Equal({True, False}, shownAgain)
                 Assert.Equal("", SettingsStore.GetGoogleUsername())
                 ' Shown(2) comes after the two settings titles.
                 Assert.StartsWith("The saved credentials have been cleared", Shown(2))
                 form.Close()

                 ' With no credentials, creating a client shows the sign-in form, and answering
                 ' Cancel makes CreateClient return Nothing.
                 Answer(Reply(DialogResult.Cancel))
                 Assert.Null(SignInForm.CreateClient())
                 Assert.Equal("Sign in", Shown.Last())
             End Sub)
    End Sub

    <Fact>
    Public Sub ProxyAddressIsUsedAtTheNextStart()
        OnUi(Sub()
                 NewStore()
                 Dim form As MainForm = OpenMainForm()
                 ' The settings handler opens the proxy dialog and, once it returns, cancels
                 ' settings. The proxy handler enters an address and saves, and Reply(OK)
                 ' dismisses the restart notice.
                 Answer(Sub(f)
                            CType(f, SettingsForm).ProxyButton.PerformClick()
                            CType(f, SettingsForm).CancelButton.PerformClick()
                        End Sub,
                        Sub(f)
                            CType(f, Proxy).AddressBox.Text = "http://127.0.0.1:3128"
                            CType(f, Proxy).OkButton.PerformClick()
                        End Sub,
                        Reply(DialogResult.OK))
                 form.SettingsMenuItem.PerformClick()
                 form.Close()
                 ' Setting a My.Forms entry to Nothing disposes its default instance, so the Proxy
                 ' form opened from settings is not reused.
                 Global.gExplore.My.MyProject.Forms.Proxy = Nothing
                 Assert.Equal({"gExplore Settings", "HTTP Proxy", "Proxy settings saved. gExplore must be restarted to use the new settings."}, Shown)

                 SettingsStore.SetGoogleUsername(UserName)
                 ' The saved proxy takes effect when a client is created, as at the next start;
                 ' parsing the Uri adds the trailing slash.
                 Dim client As DocumentsClient = SignInForm.CreateClient()
                 Assert.Equal(New Uri("http://127.0.0.1:3128/"), CType(client.GetProxy(), WebProxy).Address)
             End Sub)
    End Sub

    <Fact>
    Public Sub ProxyRefusesAnAddressTheStartCannotUse()
        OnUi(Sub()
                 NewStore()
                 Dim stillOpen As Boolean = False
                 Answer(Sub(f)
                            ' The spaces make the address unusable: OK shows a refusal and the
                            ' dialog stays open.
                            CType(f, Proxy).AddressBox.Text = "http://no such host"
                            CType(f, Proxy).OkButton.PerformClick()
                            stillOpen = f.Visible
                            CType(f, Proxy).CancelButton.PerformClick()
                        End Sub,
                        Reply(DialogResult.OK))
                 Using dialog As New Proxy
                     ' Cancel ends the dialog, and the empty proxy setting shows nothing was
                     ' stored.
                     Assert.Equal(DialogResult.Cancel, dialog.ShowDialog())
                 End Using
                 Assert.True(stillOpen)
                 Assert.Equal("""http://no such host"" is not a proxy address.", Shown(1))
                 Assert.Equal("", SettingsStore.GetProxyAddress())
             End Sub)
    End Sub

    <Fact>
    Public Sub UpdateCheckFailureIsReportedFromMenusAndOnlyLoggedAtStart()
        OnUi(Sub()
                 NewStore()
                 Dim form As MainForm = OpenMainForm()
                 ' Reply(OK) dismisses the menu check's failure. The settings handler runs its own
                 ' check, whose failure the last Reply(OK) dismisses, then cancels.
                 Answer(Reply(DialogResult.OK),
                        Sub(f)
                            CType(f, SettingsForm).CheckForUpdatesButton.PerformClick()
                            CType(f, SettingsForm).CancelButton.PerformClick()
                        End Sub,
                        Reply(DialogResult.OK))
                 form.CheckForNewerVersionMenuItem.PerformClick()
                 form.SettingsMenuItem.PerformClick()
                 form.Close()
                 Assert.Equal({Failed, "gExplore Settings", Failed}, Shown)

                 ' The log is removed so the assertion below reads only what this start writes.
                 If File.Exists(Logger.GetLogFilePath()) Then File.Delete(Logger.GetLogFilePath())
                 ' With the last check eight days ago, startup checks again. Its failure must be
                 ' logged without any message box.
                 SettingsStore.SetLastCheckDate(Now.AddDays(-8))
                 Shown.Clear()
                 form = OpenMainForm()
                 Assert.True(form.Visible)
                 Assert.Empty(Shown)
                 Assert.Contains("UriFormatException", File.ReadAllText(Logger.GetLogFilePath()))
                 form.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub HelpContactAndKindleHelpFailAndTheProgramGoesOn()
        OnUi(Sub()
                 NewStore()
                 Dim form As MainForm = OpenMainForm()
                 ' The help item's UriFormatException is not caught by the form and escapes
                 ' PerformClick.
                 Dim helpError As Exception = Assert.Throws(Of UriFormatException)(Sub() form.HelpAndSupportMenuItem.PerformClick())
                 ' Handing it to the application's unhandled-exception handler shows one message,
                 ' answered OK. ExitApplication must then be False, so the program keeps running.
                 Dim unhandled As New Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs(True, helpError)
                 Answer(Reply(DialogResult.OK))
                 Invoke(New Global.gExplore.My.MyApplication(), "MyApplication_UnhandledException", Nothing, unhandled)
                 Assert.False(unhandled.ExitApplication)

                 ' Contact Us from the menu and from the e-mail picture each show the same error.
                 ' The settings handler clicks the help link, which shows its own error, then
                 ' cancels.
                 Answer(Reply(DialogResult.OK), Reply(DialogResult.OK),
                        Sub(f)
                            Dim link As LinkLabel = CType(f, SettingsForm).KindleHelpLinkLabel
                            Invoke(link, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(link.Links(0)))
                            CType(f, SettingsForm).CancelButton.PerformClick()
                        End Sub,
                        Reply(DialogResult.OK))
                 form.ContactUsMenuItem.PerformClick()
                 Invoke(form.EmailPictureBox, "OnClick", EventArgs.Empty)
                 form.SettingsMenuItem.PerformClick()
                 Dim contact As String = "An error occured while redirecting to the Contact Us page"
                 Assert.Equal({helpError.Message, contact, contact, "gExplore Settings", "Could not retrieve the Kindle Help URL."}, Shown)
                 Assert.True(form.Visible)
                 form.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub DecryptFileWritesTheTextBesideAndLeavesPlainFiles()
        OnUi(Sub()
                 NewStore()
                 Dim folder As String = Path.Combine(Path.GetTempPath(), "gExplore-tests", Guid.NewGuid().ToString("N"))
                 Directory.CreateDirectory(folder)
                 Dim encrypted As String = Path.Combine(folder, "notes.txt.encrypted")
                 Dim plain As String = Path.Combine(folder, "plain.txt")
                 Dim broken As String = Path.Combine(folder, "broken.txt.encrypted")
                 ' The accented letter and the # check that the text survives encryption and
                 ' decryption unchanged.
                 File.WriteAllText(encrypted, CryptoHelper.Encrypt("Meeting #2 at the café"))
                 File.WriteAllText(plain, "just text, not encrypted")
                 ' Content not produced by CryptoHelper.Encrypt, under an .encrypted name, to
                 ' reach the failure message.
                 File.WriteAllText(broken, "bm90IGEgY2lwaGVy")
                 Dim said As New List(Of String)
                 Dim form As MainForm = OpenMainForm()
                 ' Browse is answered by ChooseFile(encrypted), the second handler. The result
                 ' text of each Decrypt click is collected for the three inputs in turn.
                 Answer(Sub(f)
                            Dim d As DecryptFile = CType(f, DecryptFile)
                            d.BrowseButton.PerformClick()
                            d.DecryptButton.PerformClick()
                            said.Add(d.ResultLabel.Text)
                            d.PathBox.Text = plain
                            d.DecryptButton.PerformClick()
                            said.Add(d.ResultLabel.Text)
                            d.PathBox.Text = broken
                            d.DecryptButton.PerformClick()
                            said.Add(d.ResultLabel.Text)
                            d.CloseButton.PerformClick()
                        End Sub,
                        ChooseFile(encrypted))
                 form.DecryptFileMenuItem.PerformClick()
                 form.Close()

                 ' The output sits beside the input: the name before .txt.encrypted, with
                 ' -decrypted.txt added.
                 Dim target As String = Path.Combine(folder, "notes-decrypted.txt")
                 Assert.Equal({"The decrypted file was saved to " & target, "The file is not encrypted; it was left as it is."}, said.Take(2))
                 Assert.StartsWith("Could not decrypt the file: ", said(2))
                 Assert.Equal("Meeting #2 at the café", File.ReadAllText(target))
                 Assert.Equal("just text, not encrypted", File.ReadAllText(plain))
                 ' Three inputs plus one output: nothing was written for the plain file or the
                 ' broken one.
                 Assert.Equal(4, Directory.GetFiles(folder).Length)
             End Sub)
    End Sub

    <Fact>
    Public Sub WelcomeShowsAtStartUntilItsBoxIsUnticked()
        OnUi(Sub()
                 NewStore()
                 SettingsStore.SetShowWelcome(True)
                 Dim form As MainForm = OpenMainForm()
                 Dim welcome As Welcome = Application.OpenForms.OfType(Of Welcome)().Single()
                 Assert.True(welcome.TopMost)
                 Assert.True(welcome.ShowAtStartupCheckBox.Checked)
                 ' Clicking the box unticks it, and the setting is saved by the time the main form
                 ' has closed.
                 Invoke(welcome.ShowAtStartupCheckBox, "OnClick", EventArgs.Empty)
                 welcome.CloseButton.PerformClick()
                 form.Close()
                 Assert.False(SettingsStore.ShowWelcome())

                 ' The next start shows no Welcome form.
                 form = OpenMainForm()
                 Assert.Empty(Application.OpenForms.OfType(Of Welcome)())
                 form.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsTheVersionAndOkClosesIt()
        OnUi(Sub()
                 NewStore()
                 Dim form As MainForm = OpenMainForm()
                 Dim version As String = Nothing
                 Answer(Sub(f)
                            version = CType(f, About).VersionLabel.Text
                            CType(f, About).OkButton.PerformClick()
                        End Sub)
                 form.AboutMenuItem.PerformClick()
                 ' Reads the assembly's informational version, so the label is compared with the
                 ' value built into the program.
                 Dim info As String = GetType(About).Assembly.GetCustomAttributes(GetType(Reflection.AssemblyInformationalVersionAttribute), False).Cast(Of Reflection.AssemblyInformationalVersionAttribute)().Single().InformationalVersion
                 Assert.Equal("gExplore - Version " & info, version)
                 Assert.Empty(Application.OpenForms.OfType(Of About)())
                 form.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub LogPaneFollowsItsMenuItemAndCloseBox()
        OnUi(Sub()
                 NewStore()
                 Dim form As MainForm = OpenMainForm()
                 Assert.False(form.LogPanel.Visible)
                 form.ViewLogMenuItem.PerformClick()
                 Assert.True(form.LogPanel.Visible)
                 Assert.True(form.ViewLogMenuItem.Checked)
                 form.ViewLogMenuItem.PerformClick()
                 Assert.False(form.LogPanel.Visible)
                 Assert.False(form.ViewLogMenuItem.Checked)
                 ' Shown again so the close box is tested from the visible state; it must clear
                 ' the menu check too.
                 form.ViewLogMenuItem.PerformClick()
                 Invoke(form.CloseLogPanelPictureBox, "OnClick", EventArgs.Empty)
                 Assert.False(form.LogPanel.Visible)
                 Assert.False(form.ViewLogMenuItem.Checked)
                 form.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub TrayMinimizeRestoreAndExit()
        Dim form As MainForm = Nothing
        OnUi(Sub()
                 NewStore()
                 SettingsStore.SetSendToTray(True)
                 form = OpenMainForm()
                 ' With send-to-tray on, minimizing hides the form and its taskbar entry and shows
                 ' the tray icon.
                 SetMinimized(form, True)
                 Assert.False(form.Visible)
                 Assert.False(form.ShowInTaskbar)
                 Assert.True(form.TrayIcon.Visible)
                 ' The hidden state is removed from the window before each restore.
                 SetMinimized(form, False)
                 form.RestoreMenuItem.PerformClick()
                 Assert.True(form.Visible)
                 Assert.Equal(FormWindowState.Normal, form.WindowState)
                 Assert.True(form.ShowInTaskbar)

                 SetMinimized(form, True)
                 Assert.False(form.Visible)
                 SetMinimized(form, False)
                 Invoke(form.TrayIcon, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
                 Assert.True(form.Visible)
                 Assert.True(form.ShowInTaskbar)

                 ' The tray menu's exit disposes the form.
                 form.ExitMenuItemAlt.PerformClick()
                 Assert.True(form.IsDisposed)
             End Sub)
        ' A second UI run checks the main menu's exit the same way.
        OnUi(Sub()
                 form = OpenMainForm()
                 form.ExitMenuItem.PerformClick()
                 Assert.True(form.IsDisposed)
             End Sub)
        OnUi(Sub()
                 Answer(Reply(DialogResult.OK))
                 ' A message box still works after both exits, so closing the main form did not
                 ' end the UI.
                 MsgBox("still running")
                 Assert.Equal("still running", Shown.Last())
             End Sub)
    End Sub

End Class
