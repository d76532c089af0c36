<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ExportOptionsForm
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.FolderLabel = New System.Windows.Forms.Label
        Me.FolderBox = New System.Windows.Forms.TextBox
        Me.BrowseButton = New System.Windows.Forms.Button
        Me.ExportButton = New System.Windows.Forms.Button
        Me.CancelButton = New System.Windows.Forms.Button
        Me.FolderDialog = New System.Windows.Forms.FolderBrowserDialog
        Me.SuspendLayout()
        Me.FolderLabel.Location = New System.Drawing.Point(12, 15)
        Me.FolderLabel.Size = New System.Drawing.Size(70, 20)
        Me.FolderLabel.Text = "Save into:"
        Me.FolderBox.Location = New System.Drawing.Point(88, 12)
        Me.FolderBox.Size = New System.Drawing.Size(240, 20)
        Me.BrowseButton.Location = New System.Drawing.Point(334, 10)
        Me.BrowseButton.Size = New System.Drawing.Size(75, 23)
        Me.BrowseButton.Text = "&Browse..."
        Me.ExportButton.Location = New System.Drawing.Point(253, 45)
        Me.ExportButton.Size = New System.Drawing.Size(75, 23)
        Me.ExportButton.Text = "&Export"
        Me.CancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelButton.Location = New System.Drawing.Point(334, 45)
        Me.CancelButton.Size = New System.Drawing.Size(75, 23)
        Me.CancelButton.Text = "Cancel"
        Me.AcceptButton = Me.ExportButton
        Me.ClientSize = New System.Drawing.Size(421, 80)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.FolderLabel, Me.FolderBox, Me.BrowseButton, Me.ExportButton, Me.CancelButton})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents FolderLabel As System.Windows.Forms.Label
    Friend WithEvents FolderBox As System.Windows.Forms.TextBox
    Friend WithEvents BrowseButton As System.Windows.Forms.Button
    Friend WithEvents ExportButton As System.Windows.Forms.Button
    Friend Shadows WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents FolderDialog As System.Windows.Forms.FolderBrowserDialog
End Class
