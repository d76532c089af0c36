<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DocumentPropertiesDialog
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.FoldersLabel = New System.Windows.Forms.Label
        Me.FoldersList = New System.Windows.Forms.ListBox
        Me.AddButton = New System.Windows.Forms.Button
        Me.RemoveButton = New System.Windows.Forms.Button
        Me.OkButton = New System.Windows.Forms.Button
        Me.CancelButton = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.FoldersLabel.Location = New System.Drawing.Point(12, 12)
        Me.FoldersLabel.Size = New System.Drawing.Size(230, 20)
        Me.FoldersLabel.Text = "Collections:"
        Me.FoldersList.DisplayMember = "Title"
        Me.FoldersList.Location = New System.Drawing.Point(12, 35)
        Me.FoldersList.Size = New System.Drawing.Size(230, 150)
        Me.AddButton.Location = New System.Drawing.Point(253, 35)
        Me.AddButton.Size = New System.Drawing.Size(75, 23)
        Me.AddButton.Text = "&Add..."
        Me.RemoveButton.Location = New System.Drawing.Point(253, 64)
        Me.RemoveButton.Size = New System.Drawing.Size(75, 23)
        Me.RemoveButton.Text = "&Remove"
        Me.OkButton.Location = New System.Drawing.Point(172, 195)
        Me.OkButton.Size = New System.Drawing.Size(75, 23)
        Me.OkButton.Text = "&OK"
        Me.CancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelButton.Location = New System.Drawing.Point(253, 195)
        Me.CancelButton.Size = New System.Drawing.Size(75, 23)
        Me.CancelButton.Text = "Cancel"
        Me.AcceptButton = Me.OkButton
        Me.ClientSize = New System.Drawing.Size(340, 230)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.FoldersLabel, Me.FoldersList, Me.AddButton, Me.RemoveButton, Me.OkButton, Me.CancelButton})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents FoldersLabel As System.Windows.Forms.Label
    Friend WithEvents FoldersList As System.Windows.Forms.ListBox
    Friend WithEvents AddButton As System.Windows.Forms.Button
    Friend WithEvents RemoveButton As System.Windows.Forms.Button
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend Shadows WithEvents CancelButton As System.Windows.Forms.Button
End Class
