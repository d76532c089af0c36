<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class About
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(About))
        Me.OkButton = New System.Windows.Forms.Button
        Me.VersionLabel = New System.Windows.Forms.Label
        Me.TitleLabel = New System.Windows.Forms.Label
        Me.LogoPictureBox = New System.Windows.Forms.PictureBox
        Me.HeaderPictureBox = New System.Windows.Forms.PictureBox
        Me.WebsiteLabel = New System.Windows.Forms.Label
        Me.HelpLabel = New System.Windows.Forms.Label
        Me.WebsiteLinkLabel = New System.Windows.Forms.LinkLabel
        Me.NoticeLabel = New System.Windows.Forms.Label
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HeaderPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OkButton
        '
        Me.OkButton.Location = New System.Drawing.Point(250, 202)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(75, 23)
        Me.OkButton.TabIndex = 0
        Me.OkButton.Text = "&OK"
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'VersionLabel
        '
        Me.VersionLabel.AutoSize = True
        Me.VersionLabel.BackColor = System.Drawing.Color.White
        Me.VersionLabel.Location = New System.Drawing.Point(12, 34)
        Me.VersionLabel.Name = "VersionLabel"
        Me.VersionLabel.Size = New System.Drawing.Size(42, 13)
        Me.VersionLabel.TabIndex = 29
        Me.VersionLabel.Text = "Label1"
        '
        'TitleLabel
        '
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.BackColor = System.Drawing.Color.White
        Me.TitleLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.Location = New System.Drawing.Point(12, 9)
        Me.TitleLabel.Name = "Label3"
        Me.TitleLabel.Size = New System.Drawing.Size(107, 16)
        Me.TitleLabel.TabIndex = 28
        Me.TitleLabel.Text = "Application Title"
        '
        'LogoPictureBox
        '
        Me.LogoPictureBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LogoPictureBox.BackColor = System.Drawing.Color.White
        Me.LogoPictureBox.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.LogoPictureBox.Location = New System.Drawing.Point(277, 9)
        Me.LogoPictureBox.Name = "PictureBox1"
        Me.LogoPictureBox.Size = New System.Drawing.Size(48, 50)
        Me.LogoPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.LogoPictureBox.TabIndex = 26
        Me.LogoPictureBox.TabStop = False
        '
        'HeaderPictureBox
        '
        Me.HeaderPictureBox.BackColor = System.Drawing.Color.White
        Me.HeaderPictureBox.Dock = System.Windows.Forms.DockStyle.Top
        Me.HeaderPictureBox.Location = New System.Drawing.Point(0, 0)
        Me.HeaderPictureBox.Name = "PictureBox2"
        Me.HeaderPictureBox.Size = New System.Drawing.Size(339, 63)
        Me.HeaderPictureBox.TabIndex = 27
        Me.HeaderPictureBox.TabStop = False
        '
        'WebsiteLabel
        '
        Me.WebsiteLabel.AutoSize = True
        Me.WebsiteLabel.Location = New System.Drawing.Point(16, 88)
        Me.WebsiteLabel.Name = "Label1"
        Me.WebsiteLabel.Size = New System.Drawing.Size(49, 13)
        Me.WebsiteLabel.TabIndex = 30
        Me.WebsiteLabel.Text = "Website:"
        '
        'HelpLabel
        '
        Me.HelpLabel.AutoSize = True
        Me.HelpLabel.Location = New System.Drawing.Point(16, 111)
        Me.HelpLabel.Name = "Label2"
        Me.HelpLabel.Size = New System.Drawing.Size(98, 13)
        Me.HelpLabel.TabIndex = 31
        Me.HelpLabel.Text = "Context-Sensitive Help:"
        '
        'WebsiteLinkLabel
        '
        Me.WebsiteLinkLabel.AutoSize = True
        Me.WebsiteLinkLabel.Location = New System.Drawing.Point(16, 132)
        Me.WebsiteLinkLabel.Name = "WebsiteLinkLabel"
        Me.WebsiteLinkLabel.Size = New System.Drawing.Size(92, 13)
        Me.WebsiteLinkLabel.TabIndex = 32
        Me.WebsiteLinkLabel.TabStop = True
        Me.WebsiteLinkLabel.Text = "http://velnemex.com"
        '
        'NoticeLabel
        '
        Me.NoticeLabel.AutoSize = True
        Me.NoticeLabel.Location = New System.Drawing.Point(16, 155)
        Me.NoticeLabel.Name = "Label4"
        Me.NoticeLabel.Size = New System.Drawing.Size(275, 13)
        Me.NoticeLabel.TabIndex = 33
        Me.NoticeLabel.Text = "Important Notice: Pressing F1 in the application for help. "
        '
        'About
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(339, 237)
        Me.Controls.Add(Me.NoticeLabel)
        Me.Controls.Add(Me.WebsiteLinkLabel)
        Me.Controls.Add(Me.HelpLabel)
        Me.Controls.Add(Me.WebsiteLabel)
        Me.Controls.Add(Me.VersionLabel)
        Me.Controls.Add(Me.TitleLabel)
        Me.Controls.Add(Me.LogoPictureBox)
        Me.Controls.Add(Me.HeaderPictureBox)
        Me.Controls.Add(Me.OkButton)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "About"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Application Title"
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HeaderPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents VersionLabel As System.Windows.Forms.Label
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents LogoPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents HeaderPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents WebsiteLabel As System.Windows.Forms.Label
    Friend WithEvents HelpLabel As System.Windows.Forms.Label
    Friend WithEvents WebsiteLinkLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents NoticeLabel As System.Windows.Forms.Label

End Class
