<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SettingsForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SettingsForm))
        Me.ButtonPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.OkButton = New System.Windows.Forms.Button()
        Me.CancelButton = New System.Windows.Forms.Button()
        Me.CredentialsGroup = New System.Windows.Forms.GroupBox()
        Me.ClearCredentialsButton = New System.Windows.Forms.Button()
        Me.TrayGroup = New System.Windows.Forms.GroupBox()
        Me.SendToTrayCheckBox = New System.Windows.Forms.CheckBox()
        Me.UpdatesGroup = New System.Windows.Forms.GroupBox()
        Me.EnableWeeklyChecksCheckBox = New System.Windows.Forms.CheckBox()
        Me.CheckForUpdatesButton = New System.Windows.Forms.Button()
        Me.SettingsTabs = New System.Windows.Forms.TabControl()
        Me.GeneralTab = New System.Windows.Forms.TabPage()
        Me.ProxyGroup = New System.Windows.Forms.GroupBox()
        Me.ProxyButton = New System.Windows.Forms.Button()
        Me.LogGroup = New System.Windows.Forms.GroupBox()
        Me.ViewLogButton = New System.Windows.Forms.Button()
        Me.KindleTab = New System.Windows.Forms.TabPage()
        Me.KindleGroup = New System.Windows.Forms.GroupBox()
        Me.KindleHelpLinkLabel = New System.Windows.Forms.LinkLabel()
        Me.KindleNoteLabel = New System.Windows.Forms.Label()
        Me.KindleEmailBox = New System.Windows.Forms.TextBox()
        Me.KindleEmailLabel = New System.Windows.Forms.Label()
        Me.MailSettingsTab = New System.Windows.Forms.TabPage()
        Me.TestMailButton = New System.Windows.Forms.Button()
        Me.CustomMailGroup = New System.Windows.Forms.GroupBox()
        Me.PasswordBox = New System.Windows.Forms.TextBox()
        Me.PasswordLabel = New System.Windows.Forms.Label()
        Me.UserNameBox = New System.Windows.Forms.TextBox()
        Me.UserNameLabel = New System.Windows.Forms.Label()
        Me.RequiresAuthCheckBox = New System.Windows.Forms.CheckBox()
        Me.UseSslCheckBox = New System.Windows.Forms.CheckBox()
        Me.PortBox = New System.Windows.Forms.TextBox()
        Me.PortLabel = New System.Windows.Forms.Label()
        Me.SmtpServerBox = New System.Windows.Forms.TextBox()
        Me.SmtpServerLabel = New System.Windows.Forms.Label()
        Me.SmtpRadioButton = New System.Windows.Forms.RadioButton()
        Me.GmailRadioButton = New System.Windows.Forms.RadioButton()
        Me.FileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.ButtonPanel.SuspendLayout()
        Me.CredentialsGroup.SuspendLayout()
        Me.TrayGroup.SuspendLayout()
        Me.UpdatesGroup.SuspendLayout()
        Me.SettingsTabs.SuspendLayout()
        Me.GeneralTab.SuspendLayout()
        Me.ProxyGroup.SuspendLayout()
        Me.LogGroup.SuspendLayout()
        Me.KindleTab.SuspendLayout()
        Me.KindleGroup.SuspendLayout()
        Me.MailSettingsTab.SuspendLayout()
        Me.CustomMailGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonPanel
        '
        Me.ButtonPanel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPanel.ColumnCount = 2
        Me.ButtonPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.ButtonPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.ButtonPanel.Controls.Add(Me.OkButton, 0, 0)
        Me.ButtonPanel.Controls.Add(Me.CancelButton, 1, 0)
        Me.ButtonPanel.Location = New System.Drawing.Point(309, 325)
        Me.ButtonPanel.Name = "TableLayoutPanel1"
        Me.ButtonPanel.RowCount = 1
        Me.ButtonPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.ButtonPanel.Size = New System.Drawing.Size(146, 29)
        Me.ButtonPanel.TabIndex = 0
        '
        'OkButton
        '
        Me.OkButton.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OkButton.Location = New System.Drawing.Point(3, 3)
        Me.OkButton.Name = "OK_Button"
        Me.OkButton.Size = New System.Drawing.Size(67, 23)
        Me.OkButton.TabIndex = 0
        Me.OkButton.Text = "OK"
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelButton.Location = New System.Drawing.Point(76, 3)
        Me.CancelButton.Name = "Cancel_Button"
        Me.CancelButton.Size = New System.Drawing.Size(67, 23)
        Me.CancelButton.TabIndex = 1
        Me.CancelButton.Text = "Cancel"
        '
        'CredentialsGroup
        '
        Me.CredentialsGroup.Controls.Add(Me.ClearCredentialsButton)
        Me.CredentialsGroup.Location = New System.Drawing.Point(11, 95)
        Me.CredentialsGroup.Name = "GroupBox1"
        Me.CredentialsGroup.Size = New System.Drawing.Size(210, 72)
        Me.CredentialsGroup.TabIndex = 1
        Me.CredentialsGroup.TabStop = False
        Me.CredentialsGroup.Text = "Credentials"
        '
        'ClearCredentialsButton
        '
        Me.ClearCredentialsButton.Location = New System.Drawing.Point(21, 29)
        Me.ClearCredentialsButton.Name = "ClearSavedCredentialsButton"
        Me.ClearCredentialsButton.Size = New System.Drawing.Size(156, 23)
        Me.ClearCredentialsButton.TabIndex = 0
        Me.ClearCredentialsButton.Text = "Clear Saved Credentials"
        Me.ClearCredentialsButton.UseVisualStyleBackColor = True
        '
        'TrayGroup
        '
        Me.TrayGroup.Controls.Add(Me.SendToTrayCheckBox)
        Me.TrayGroup.Location = New System.Drawing.Point(11, 17)
        Me.TrayGroup.Name = "GroupBox2"
        Me.TrayGroup.Size = New System.Drawing.Size(408, 72)
        Me.TrayGroup.TabIndex = 2
        Me.TrayGroup.TabStop = False
        Me.TrayGroup.Text = "General"
        '
        'SendToTrayCheckBox
        '
        Me.SendToTrayCheckBox.AutoSize = True
        Me.SendToTrayCheckBox.Location = New System.Drawing.Point(18, 31)
        Me.SendToTrayCheckBox.Name = "SendToTrayCheckBox"
        Me.SendToTrayCheckBox.Size = New System.Drawing.Size(273, 17)
        Me.SendToTrayCheckBox.TabIndex = 0
        Me.SendToTrayCheckBox.Text = "Send gExplore to the System Tray when minimized"
        Me.SendToTrayCheckBox.UseVisualStyleBackColor = True
        '
        'UpdatesGroup
        '
        Me.UpdatesGroup.Controls.Add(Me.EnableWeeklyChecksCheckBox)
        Me.UpdatesGroup.Controls.Add(Me.CheckForUpdatesButton)
        Me.UpdatesGroup.Location = New System.Drawing.Point(14, 173)
        Me.UpdatesGroup.Name = "GroupBox3"
        Me.UpdatesGroup.Size = New System.Drawing.Size(207, 84)
        Me.UpdatesGroup.TabIndex = 2
        Me.UpdatesGroup.TabStop = False
        Me.UpdatesGroup.Text = "Updates"
        '
        'EnableWeeklyChecksCheckBox
        '
        Me.EnableWeeklyChecksCheckBox.Location = New System.Drawing.Point(21, 55)
        Me.EnableWeeklyChecksCheckBox.Name = "EnableWeeklyUpdateChecksCheckBox"
        Me.EnableWeeklyChecksCheckBox.Size = New System.Drawing.Size(154, 17)
        Me.EnableWeeklyChecksCheckBox.TabIndex = 4
        Me.EnableWeeklyChecksCheckBox.Text = "Enable weekly update checks"
        Me.EnableWeeklyChecksCheckBox.UseVisualStyleBackColor = True
        '
        'CheckForUpdatesButton
        '
        Me.CheckForUpdatesButton.Location = New System.Drawing.Point(21, 29)
        Me.CheckForUpdatesButton.Name = "CheckForUpdatesButton"
        Me.CheckForUpdatesButton.Size = New System.Drawing.Size(156, 23)
        Me.CheckForUpdatesButton.TabIndex = 0
        Me.CheckForUpdatesButton.Text = "Check For Updates Now"
        Me.CheckForUpdatesButton.UseVisualStyleBackColor = True
        '
        'SettingsTabs
        '
        Me.SettingsTabs.Controls.Add(Me.GeneralTab)
        Me.SettingsTabs.Controls.Add(Me.KindleTab)
        Me.SettingsTabs.Controls.Add(Me.MailSettingsTab)
        Me.SettingsTabs.Location = New System.Drawing.Point(12, 12)
        Me.SettingsTabs.Name = "TabControl1"
        Me.SettingsTabs.SelectedIndex = 0
        Me.SettingsTabs.Size = New System.Drawing.Size(444, 303)
        Me.SettingsTabs.TabIndex = 3
        '
        'GeneralTab
        '
        Me.GeneralTab.Controls.Add(Me.ProxyGroup)
        Me.GeneralTab.Controls.Add(Me.LogGroup)
        Me.GeneralTab.Controls.Add(Me.TrayGroup)
        Me.GeneralTab.Controls.Add(Me.UpdatesGroup)
        Me.GeneralTab.Controls.Add(Me.CredentialsGroup)
        Me.GeneralTab.Location = New System.Drawing.Point(4, 22)
        Me.GeneralTab.Name = "TabPage1"
        Me.GeneralTab.Padding = New System.Windows.Forms.Padding(3)
        Me.GeneralTab.Size = New System.Drawing.Size(436, 277)
        Me.GeneralTab.TabIndex = 0
        Me.GeneralTab.Text = "General"
        Me.GeneralTab.UseVisualStyleBackColor = True
        '
        'ProxyGroup
        '
        Me.ProxyGroup.Controls.Add(Me.ProxyButton)
        Me.ProxyGroup.Location = New System.Drawing.Point(227, 95)
        Me.ProxyGroup.Name = "GroupBox6"
        Me.ProxyGroup.Size = New System.Drawing.Size(192, 72)
        Me.ProxyGroup.TabIndex = 4
        Me.ProxyGroup.TabStop = False
        Me.ProxyGroup.Text = "Network"
        '
        'ProxyButton
        '
        Me.ProxyButton.Location = New System.Drawing.Point(38, 29)
        Me.ProxyButton.Name = "ProxyButton"
        Me.ProxyButton.Size = New System.Drawing.Size(118, 23)
        Me.ProxyButton.TabIndex = 0
        Me.ProxyButton.Text = "HTTP Proxy..."
        Me.ProxyButton.UseVisualStyleBackColor = True
        '
        'LogGroup
        '
        Me.LogGroup.Controls.Add(Me.ViewLogButton)
        Me.LogGroup.Location = New System.Drawing.Point(227, 173)
        Me.LogGroup.Name = "GroupBox5"
        Me.LogGroup.Size = New System.Drawing.Size(192, 84)
        Me.LogGroup.TabIndex = 3
        Me.LogGroup.TabStop = False
        Me.LogGroup.Text = "Log"
        '
        'ViewLogButton
        '
        Me.ViewLogButton.Location = New System.Drawing.Point(38, 29)
        Me.ViewLogButton.Name = "ViewLogButton"
        Me.ViewLogButton.Size = New System.Drawing.Size(118, 23)
        Me.ViewLogButton.TabIndex = 0
        Me.ViewLogButton.Text = "View Log"
        Me.ViewLogButton.UseVisualStyleBackColor = True
        '
        'KindleTab
        '
        Me.KindleTab.Controls.Add(Me.KindleGroup)
        Me.KindleTab.Location = New System.Drawing.Point(4, 22)
        Me.KindleTab.Name = "TabPage2"
        Me.KindleTab.Padding = New System.Windows.Forms.Padding(3)
        Me.KindleTab.Size = New System.Drawing.Size(436, 277)
        Me.KindleTab.TabIndex = 1
        Me.KindleTab.Text = "Kindle"
        Me.KindleTab.UseVisualStyleBackColor = True
        '
        'KindleGroup
        '
        Me.KindleGroup.Controls.Add(Me.KindleHelpLinkLabel)
        Me.KindleGroup.Controls.Add(Me.KindleNoteLabel)
        Me.KindleGroup.Controls.Add(Me.KindleEmailBox)
        Me.KindleGroup.Controls.Add(Me.KindleEmailLabel)
        Me.KindleGroup.Location = New System.Drawing.Point(11, 17)
        Me.KindleGroup.Name = "GroupBox4"
        Me.KindleGroup.Size = New System.Drawing.Size(408, 108)
        Me.KindleGroup.TabIndex = 3
        Me.KindleGroup.TabStop = False
        Me.KindleGroup.Text = "Amazon Kindle Settings"
        '
        'KindleHelpLinkLabel
        '
        Me.KindleHelpLinkLabel.AutoSize = True
        Me.KindleHelpLinkLabel.Location = New System.Drawing.Point(147, 68)
        Me.KindleHelpLinkLabel.Name = "KindleHelpLinkLabel"
        Me.KindleHelpLinkLabel.Size = New System.Drawing.Size(68, 13)
        Me.KindleHelpLinkLabel.TabIndex = 3
        Me.KindleHelpLinkLabel.TabStop = True
        Me.KindleHelpLinkLabel.Text = "Kindle Help"
        '
        'KindleNoteLabel
        '
        Me.KindleNoteLabel.AutoSize = True
        Me.KindleNoteLabel.Location = New System.Drawing.Point(324, 34)
        Me.KindleNoteLabel.Name = "Label2"
        Me.KindleNoteLabel.Size = New System.Drawing.Size(67, 13)
        Me.KindleNoteLabel.TabIndex = 2
        Me.KindleNoteLabel.Text = "@kindle.com"
        '
        'KindleEmailBox
        '
        Me.KindleEmailBox.Location = New System.Drawing.Point(150, 31)
        Me.KindleEmailBox.Name = "KindleEmailTextBox"
        Me.KindleEmailBox.Size = New System.Drawing.Size(168, 21)
        Me.KindleEmailBox.TabIndex = 1
        '
        'KindleEmailLabel
        '
        Me.KindleEmailLabel.AutoSize = True
        Me.KindleEmailLabel.Location = New System.Drawing.Point(19, 34)
        Me.KindleEmailLabel.Name = "Label1"
        Me.KindleEmailLabel.Size = New System.Drawing.Size(125, 13)
        Me.KindleEmailLabel.TabIndex = 0
        Me.KindleEmailLabel.Text = "My Personal Document:"
        '
        'MailSettingsTab
        '
        Me.MailSettingsTab.Controls.Add(Me.TestMailButton)
        Me.MailSettingsTab.Controls.Add(Me.CustomMailGroup)
        Me.MailSettingsTab.Controls.Add(Me.SmtpRadioButton)
        Me.MailSettingsTab.Controls.Add(Me.GmailRadioButton)
        Me.MailSettingsTab.Location = New System.Drawing.Point(4, 22)
        Me.MailSettingsTab.Name = "TabPage3"
        Me.MailSettingsTab.Size = New System.Drawing.Size(436, 277)
        Me.MailSettingsTab.TabIndex = 2
        Me.MailSettingsTab.Text = "Mail"
        Me.MailSettingsTab.UseVisualStyleBackColor = True
        '
        'TestMailButton
        '
        Me.TestMailButton.Location = New System.Drawing.Point(345, 15)
        Me.TestMailButton.Name = "TestMailSettingsButton"
        Me.TestMailButton.Size = New System.Drawing.Size(75, 23)
        Me.TestMailButton.TabIndex = 4
        Me.TestMailButton.Text = "Test"
        Me.TestMailButton.UseVisualStyleBackColor = True
        '
        'CustomMailGroup
        '
        Me.CustomMailGroup.Controls.Add(Me.PasswordBox)
        Me.CustomMailGroup.Controls.Add(Me.PasswordLabel)
        Me.CustomMailGroup.Controls.Add(Me.UserNameBox)
        Me.CustomMailGroup.Controls.Add(Me.UserNameLabel)
        Me.CustomMailGroup.Controls.Add(Me.RequiresAuthCheckBox)
        Me.CustomMailGroup.Controls.Add(Me.UseSslCheckBox)
        Me.CustomMailGroup.Controls.Add(Me.PortBox)
        Me.CustomMailGroup.Controls.Add(Me.PortLabel)
        Me.CustomMailGroup.Controls.Add(Me.SmtpServerBox)
        Me.CustomMailGroup.Controls.Add(Me.SmtpServerLabel)
        Me.CustomMailGroup.Enabled = False
        Me.CustomMailGroup.Location = New System.Drawing.Point(22, 76)
        Me.CustomMailGroup.Name = "CustomMailSettingsGroupBox"
        Me.CustomMailGroup.Size = New System.Drawing.Size(387, 175)
        Me.CustomMailGroup.TabIndex = 4
        Me.CustomMailGroup.TabStop = False
        Me.CustomMailGroup.Text = "Mail Settings"
        '
        'PasswordBox
        '
        Me.PasswordBox.Location = New System.Drawing.Point(257, 128)
        Me.PasswordBox.Name = "PasswordTextBox"
        Me.PasswordBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.PasswordBox.Size = New System.Drawing.Size(107, 21)
        Me.PasswordBox.TabIndex = 14
        Me.PasswordBox.UseSystemPasswordChar = True
        '
        'PasswordLabel
        '
        Me.PasswordLabel.AutoSize = True
        Me.PasswordLabel.Location = New System.Drawing.Point(199, 131)
        Me.PasswordLabel.Name = "Label5"
        Me.PasswordLabel.Size = New System.Drawing.Size(57, 13)
        Me.PasswordLabel.TabIndex = 13
        Me.PasswordLabel.Text = "Password:"
        '
        'UserNameBox
        '
        Me.UserNameBox.Location = New System.Drawing.Point(86, 128)
        Me.UserNameBox.Name = "UserNameTextBox"
        Me.UserNameBox.Size = New System.Drawing.Size(107, 21)
        Me.UserNameBox.TabIndex = 12
        '
        'UserNameLabel
        '
        Me.UserNameLabel.AutoSize = True
        Me.UserNameLabel.Location = New System.Drawing.Point(20, 131)
        Me.UserNameLabel.Name = "Label6"
        Me.UserNameLabel.Size = New System.Drawing.Size(63, 13)
        Me.UserNameLabel.TabIndex = 11
        Me.UserNameLabel.Text = "Username:"
        '
        'RequiresAuthCheckBox
        '
        Me.RequiresAuthCheckBox.AutoSize = True
        Me.RequiresAuthCheckBox.Location = New System.Drawing.Point(23, 106)
        Me.RequiresAuthCheckBox.Name = "MailRequiresAuthCheckBox"
        Me.RequiresAuthCheckBox.Size = New System.Drawing.Size(176, 17)
        Me.RequiresAuthCheckBox.TabIndex = 10
        Me.RequiresAuthCheckBox.Text = "SMTP Server Requires Authentication"
        Me.RequiresAuthCheckBox.UseVisualStyleBackColor = True
        '
        'UseSslCheckBox
        '
        Me.UseSslCheckBox.AutoSize = True
        Me.UseSslCheckBox.Location = New System.Drawing.Point(23, 83)
        Me.UseSslCheckBox.Name = "MailUseSSLCheckBox"
        Me.UseSslCheckBox.Size = New System.Drawing.Size(124, 17)
        Me.UseSslCheckBox.TabIndex = 9
        Me.UseSslCheckBox.Text = "SMTP Server Uses SSL"
        Me.UseSslCheckBox.UseVisualStyleBackColor = True
        '
        'PortBox
        '
        Me.PortBox.Location = New System.Drawing.Point(127, 51)
        Me.PortBox.MaxLength = 5
        Me.PortBox.Name = "PortTextBox"
        Me.PortBox.Size = New System.Drawing.Size(107, 21)
        Me.PortBox.TabIndex = 8
        '
        'PortLabel
        '
        Me.PortLabel.AutoSize = True
        Me.PortLabel.Location = New System.Drawing.Point(20, 54)
        Me.PortLabel.Name = "Label4"
        Me.PortLabel.Size = New System.Drawing.Size(31, 13)
        Me.PortLabel.TabIndex = 7
        Me.PortLabel.Text = "Port:"
        '
        'SmtpServerBox
        '
        Me.SmtpServerBox.Location = New System.Drawing.Point(127, 24)
        Me.SmtpServerBox.Name = "SMTPServerTextBox"
        Me.SmtpServerBox.Size = New System.Drawing.Size(237, 21)
        Me.SmtpServerBox.TabIndex = 6
        '
        'SmtpServerLabel
        '
        Me.SmtpServerLabel.AutoSize = True
        Me.SmtpServerLabel.Location = New System.Drawing.Point(20, 27)
        Me.SmtpServerLabel.Name = "Label3"
        Me.SmtpServerLabel.Size = New System.Drawing.Size(101, 13)
        Me.SmtpServerLabel.TabIndex = 5
        Me.SmtpServerLabel.Text = "SMTP Server Host:"
        '
        'SmtpRadioButton
        '
        Me.SmtpRadioButton.AutoSize = True
        Me.SmtpRadioButton.Location = New System.Drawing.Point(22, 44)
        Me.SmtpRadioButton.Name = "UseSMTPRadioButton"
        Me.SmtpRadioButton.Size = New System.Drawing.Size(193, 17)
        Me.SmtpRadioButton.TabIndex = 1
        Me.SmtpRadioButton.TabStop = True
        Me.SmtpRadioButton.Text = "Use Custom SMTP Mail Settings"
        Me.SmtpRadioButton.UseVisualStyleBackColor = True
        '
        'GmailRadioButton
        '
        Me.GmailRadioButton.AutoSize = True
        Me.GmailRadioButton.Checked = True
        Me.GmailRadioButton.Location = New System.Drawing.Point(22, 21)
        Me.GmailRadioButton.Name = "UseGmailRadioButton"
        Me.GmailRadioButton.Size = New System.Drawing.Size(188, 17)
        Me.GmailRadioButton.TabIndex = 0
        Me.GmailRadioButton.TabStop = True
        Me.GmailRadioButton.Text = "Use Google Gmail Mail Settings"
        Me.GmailRadioButton.UseVisualStyleBackColor = True
        '
        'FileDialog
        '
        Me.FileDialog.FileName = "OpenFileDialog1"
        '
        'SettingsForm
        '
        Me.AcceptButton = Me.OkButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        MyBase.CancelButton = Me.CancelButton
        Me.ClientSize = New System.Drawing.Size(467, 366)
        Me.Controls.Add(Me.SettingsTabs)
        Me.Controls.Add(Me.ButtonPanel)
        Me.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Settings"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "gExplore Settings"
        Me.ButtonPanel.ResumeLayout(False)
        Me.CredentialsGroup.ResumeLayout(False)
        Me.TrayGroup.ResumeLayout(False)
        Me.TrayGroup.PerformLayout()
        Me.UpdatesGroup.ResumeLayout(False)
        Me.SettingsTabs.ResumeLayout(False)
        Me.GeneralTab.ResumeLayout(False)
        Me.ProxyGroup.ResumeLayout(False)
        Me.LogGroup.ResumeLayout(False)
        Me.KindleTab.ResumeLayout(False)
        Me.KindleGroup.ResumeLayout(False)
        Me.KindleGroup.PerformLayout()
        Me.MailSettingsTab.ResumeLayout(False)
        Me.MailSettingsTab.PerformLayout()
        Me.CustomMailGroup.ResumeLayout(False)
        Me.CustomMailGroup.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ButtonPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend Shadows WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents CredentialsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents ClearCredentialsButton As System.Windows.Forms.Button
    Friend WithEvents TrayGroup As System.Windows.Forms.GroupBox
    Friend WithEvents SendToTrayCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents UpdatesGroup As System.Windows.Forms.GroupBox
    Friend WithEvents CheckForUpdatesButton As System.Windows.Forms.Button
    Friend WithEvents SettingsTabs As System.Windows.Forms.TabControl
    Friend WithEvents GeneralTab As System.Windows.Forms.TabPage
    Friend WithEvents KindleTab As System.Windows.Forms.TabPage
    Friend WithEvents KindleGroup As System.Windows.Forms.GroupBox
    Friend WithEvents KindleEmailBox As System.Windows.Forms.TextBox
    Friend WithEvents KindleEmailLabel As System.Windows.Forms.Label
    Friend WithEvents KindleNoteLabel As System.Windows.Forms.Label
    Friend WithEvents KindleHelpLinkLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents LogGroup As System.Windows.Forms.GroupBox
    Friend WithEvents ViewLogButton As System.Windows.Forms.Button
    Friend WithEvents EnableWeeklyChecksCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ProxyGroup As System.Windows.Forms.GroupBox
    Friend WithEvents ProxyButton As System.Windows.Forms.Button
    Friend WithEvents MailSettingsTab As System.Windows.Forms.TabPage
    Friend WithEvents SmtpRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents GmailRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents CustomMailGroup As System.Windows.Forms.GroupBox
    Friend WithEvents TestMailButton As System.Windows.Forms.Button
    Friend WithEvents PasswordBox As System.Windows.Forms.TextBox
    Friend WithEvents PasswordLabel As System.Windows.Forms.Label
    Friend WithEvents UserNameBox As System.Windows.Forms.TextBox
    Friend WithEvents UserNameLabel As System.Windows.Forms.Label
    Friend WithEvents RequiresAuthCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents UseSslCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents PortBox As System.Windows.Forms.TextBox
    Friend WithEvents PortLabel As System.Windows.Forms.Label
    Friend WithEvents SmtpServerBox As System.Windows.Forms.TextBox
    Friend WithEvents SmtpServerLabel As System.Windows.Forms.Label
    Friend WithEvents FileDialog As System.Windows.Forms.OpenFileDialog
End Class
