<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SendDocumentForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SendDocumentForm))
        Me.InstructionsLabel = New System.Windows.Forms.Label()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.HeaderPictureBox = New System.Windows.Forms.PictureBox()
        Me.ToLabel = New System.Windows.Forms.Label()
        Me.SendToTextBox = New System.Windows.Forms.TextBox()
        Me.ButtonPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.OkButton = New System.Windows.Forms.Button()
        Me.CancelButton = New System.Windows.Forms.Button()
        Me.LogoPictureBox = New System.Windows.Forms.PictureBox()
        Me.SubjectTextBox = New System.Windows.Forms.TextBox()
        Me.SubjectLabel = New System.Windows.Forms.Label()
        Me.MessageTextBox = New System.Windows.Forms.TextBox()
        Me.MessageLabel = New System.Windows.Forms.Label()
        Me.AttachmentsLabel = New System.Windows.Forms.Label()
        Me.AttachmentsListBox = New System.Windows.Forms.ListBox()
        CType(Me.HeaderPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ButtonPanel.SuspendLayout()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'InstructionsLabel
        '
        Me.InstructionsLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InstructionsLabel.AutoEllipsis = True
        Me.InstructionsLabel.AutoSize = True
        Me.InstructionsLabel.BackColor = System.Drawing.Color.White
        Me.InstructionsLabel.Location = New System.Drawing.Point(12, 34)
        Me.InstructionsLabel.Name = "InstructionsLabel"
        Me.InstructionsLabel.Size = New System.Drawing.Size(120, 13)
        Me.InstructionsLabel.TabIndex = 29
        Me.InstructionsLabel.Text = "Send Files To Email"
        '
        'TitleLabel
        '
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.BackColor = System.Drawing.Color.White
        Me.TitleLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.Location = New System.Drawing.Point(12, 9)
        Me.TitleLabel.Name = "Label3"
        Me.TitleLabel.Size = New System.Drawing.Size(71, 16)
        Me.TitleLabel.TabIndex = 28
        Me.TitleLabel.Text = "Compose"
        '
        'HeaderPictureBox
        '
        Me.HeaderPictureBox.BackColor = System.Drawing.Color.White
        Me.HeaderPictureBox.Dock = System.Windows.Forms.DockStyle.Top
        Me.HeaderPictureBox.Location = New System.Drawing.Point(0, 0)
        Me.HeaderPictureBox.Name = "PictureBox2"
        Me.HeaderPictureBox.Size = New System.Drawing.Size(371, 63)
        Me.HeaderPictureBox.TabIndex = 27
        Me.HeaderPictureBox.TabStop = False
        '
        'ToLabel
        '
        Me.ToLabel.AutoSize = True
        Me.ToLabel.Location = New System.Drawing.Point(21, 79)
        Me.ToLabel.Name = "Label1"
        Me.ToLabel.Size = New System.Drawing.Size(48, 13)
        Me.ToLabel.TabIndex = 30
        Me.ToLabel.Text = "Send To"
        '
        'SendToTextBox
        '
        Me.SendToTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SendToTextBox.Location = New System.Drawing.Point(99, 76)
        Me.SendToTextBox.Name = "SendToTextBox"
        Me.SendToTextBox.Size = New System.Drawing.Size(260, 21)
        Me.SendToTextBox.TabIndex = 1
        '
        'ButtonPanel
        '
        Me.ButtonPanel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPanel.ColumnCount = 2
        Me.ButtonPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.ButtonPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.ButtonPanel.Controls.Add(Me.OkButton, 0, 0)
        Me.ButtonPanel.Controls.Add(Me.CancelButton, 1, 0)
        Me.ButtonPanel.Location = New System.Drawing.Point(212, 391)
        Me.ButtonPanel.Name = "TableLayoutPanel1"
        Me.ButtonPanel.RowCount = 1
        Me.ButtonPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.ButtonPanel.Size = New System.Drawing.Size(146, 29)
        Me.ButtonPanel.TabIndex = 34
        '
        'OkButton
        '
        Me.OkButton.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OkButton.Location = New System.Drawing.Point(3, 3)
        Me.OkButton.Name = "OK_Button"
        Me.OkButton.Size = New System.Drawing.Size(67, 23)
        Me.OkButton.TabIndex = 5
        Me.OkButton.Text = "Send"
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelButton.Location = New System.Drawing.Point(76, 3)
        Me.CancelButton.Name = "Cancel_Button"
        Me.CancelButton.Size = New System.Drawing.Size(67, 23)
        Me.CancelButton.TabIndex = 4
        Me.CancelButton.Text = "Cancel"
        '
        'LogoPictureBox
        '
        Me.LogoPictureBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LogoPictureBox.BackColor = System.Drawing.Color.White
        Me.LogoPictureBox.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.LogoPictureBox.Location = New System.Drawing.Point(311, 9)
        Me.LogoPictureBox.Name = "PictureBox1"
        Me.LogoPictureBox.Size = New System.Drawing.Size(48, 50)
        Me.LogoPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.LogoPictureBox.TabIndex = 35
        Me.LogoPictureBox.TabStop = False
        '
        'SubjectTextBox
        '
        Me.SubjectTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SubjectTextBox.Location = New System.Drawing.Point(99, 103)
        Me.SubjectTextBox.Name = "SubjectTextBox"
        Me.SubjectTextBox.Size = New System.Drawing.Size(260, 21)
        Me.SubjectTextBox.TabIndex = 2
        '
        'SubjectLabel
        '
        Me.SubjectLabel.AutoSize = True
        Me.SubjectLabel.Location = New System.Drawing.Point(21, 106)
        Me.SubjectLabel.Name = "Label2"
        Me.SubjectLabel.Size = New System.Drawing.Size(47, 13)
        Me.SubjectLabel.TabIndex = 36
        Me.SubjectLabel.Text = "Subject"
        '
        'MessageTextBox
        '
        Me.MessageTextBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MessageTextBox.Location = New System.Drawing.Point(99, 130)
        Me.MessageTextBox.Multiline = True
        Me.MessageTextBox.Name = "MessageTextBox"
        Me.MessageTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.MessageTextBox.Size = New System.Drawing.Size(260, 149)
        Me.MessageTextBox.TabIndex = 3
        '
        'MessageLabel
        '
        Me.MessageLabel.AutoSize = True
        Me.MessageLabel.Location = New System.Drawing.Point(21, 133)
        Me.MessageLabel.Name = "Label4"
        Me.MessageLabel.Size = New System.Drawing.Size(53, 13)
        Me.MessageLabel.TabIndex = 38
        Me.MessageLabel.Text = "Message"
        '
        'AttachmentsLabel
        '
        Me.AttachmentsLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AttachmentsLabel.AutoSize = True
        Me.AttachmentsLabel.Location = New System.Drawing.Point(21, 285)
        Me.AttachmentsLabel.Name = "Label5"
        Me.AttachmentsLabel.Size = New System.Drawing.Size(72, 13)
        Me.AttachmentsLabel.TabIndex = 40
        Me.AttachmentsLabel.Text = "Attachments"
        '
        'AttachmentsListBox
        '
        Me.AttachmentsListBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AttachmentsListBox.FormattingEnabled = True
        Me.AttachmentsListBox.Location = New System.Drawing.Point(99, 285)
        Me.AttachmentsListBox.Name = "AttachmentsListBox"
        Me.AttachmentsListBox.Size = New System.Drawing.Size(259, 95)
        Me.AttachmentsListBox.TabIndex = 41
        '
        'SendDocumentForm
        '
        Me.AcceptButton = Me.OkButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        MyBase.CancelButton = Me.CancelButton
        Me.ClientSize = New System.Drawing.Size(371, 432)
        Me.Controls.Add(Me.AttachmentsListBox)
        Me.Controls.Add(Me.AttachmentsLabel)
        Me.Controls.Add(Me.MessageTextBox)
        Me.Controls.Add(Me.MessageLabel)
        Me.Controls.Add(Me.SubjectTextBox)
        Me.Controls.Add(Me.SubjectLabel)
        Me.Controls.Add(Me.LogoPictureBox)
        Me.Controls.Add(Me.ButtonPanel)
        Me.Controls.Add(Me.SendToTextBox)
        Me.Controls.Add(Me.ToLabel)
        Me.Controls.Add(Me.InstructionsLabel)
        Me.Controls.Add(Me.TitleLabel)
        Me.Controls.Add(Me.HeaderPictureBox)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(387, 377)
        Me.Name = "MailDialog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Email Files"
        CType(Me.HeaderPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ButtonPanel.ResumeLayout(False)
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents InstructionsLabel As System.Windows.Forms.Label
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents HeaderPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents ToLabel As System.Windows.Forms.Label
    Friend WithEvents SendToTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ButtonPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend Shadows WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents LogoPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents SubjectTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SubjectLabel As System.Windows.Forms.Label
    Friend WithEvents MessageTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MessageLabel As System.Windows.Forms.Label
    Friend WithEvents AttachmentsLabel As System.Windows.Forms.Label
    Friend WithEvents AttachmentsListBox As System.Windows.Forms.ListBox

End Class
