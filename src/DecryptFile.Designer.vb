<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DecryptFile
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.FileLabel = New System.Windows.Forms.Label
        Me.PathBox = New System.Windows.Forms.TextBox
        Me.BrowseButton = New System.Windows.Forms.Button
        Me.ResultLabel = New System.Windows.Forms.Label
        Me.DecryptButton = New System.Windows.Forms.Button
        Me.CloseButton = New System.Windows.Forms.Button
        Me.OpenDialog = New System.Windows.Forms.OpenFileDialog
        Me.SuspendLayout()
        Me.FileLabel.Location = New System.Drawing.Point(12, 15)
        Me.FileLabel.Size = New System.Drawing.Size(40, 20)
        Me.FileLabel.Text = "File:"
        Me.PathBox.Location = New System.Drawing.Point(58, 12)
        Me.PathBox.Size = New System.Drawing.Size(300, 20)
        Me.BrowseButton.Location = New System.Drawing.Point(364, 10)
        Me.BrowseButton.Size = New System.Drawing.Size(75, 23)
        Me.BrowseButton.Text = "&Browse..."
        Me.ResultLabel.Location = New System.Drawing.Point(12, 42)
        Me.ResultLabel.Size = New System.Drawing.Size(427, 40)
        Me.DecryptButton.Location = New System.Drawing.Point(283, 88)
        Me.DecryptButton.Size = New System.Drawing.Size(75, 23)
        Me.DecryptButton.Text = "&Decrypt"
        Me.CloseButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CloseButton.Location = New System.Drawing.Point(364, 88)
        Me.CloseButton.Size = New System.Drawing.Size(75, 23)
        Me.CloseButton.Text = "Close"
        Me.OpenDialog.Title = "Decrypt file"
        Me.AcceptButton = Me.DecryptButton
        Me.CancelButton = Me.CloseButton
        Me.ClientSize = New System.Drawing.Size(451, 123)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.FileLabel, Me.PathBox, Me.BrowseButton, Me.ResultLabel, Me.DecryptButton, Me.CloseButton})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Decrypt file"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents FileLabel As System.Windows.Forms.Label
    Friend WithEvents PathBox As System.Windows.Forms.TextBox
    Friend WithEvents BrowseButton As System.Windows.Forms.Button
    Friend WithEvents ResultLabel As System.Windows.Forms.Label
    Friend WithEvents DecryptButton As System.Windows.Forms.Button
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents OpenDialog As System.Windows.Forms.OpenFileDialog
End Class
