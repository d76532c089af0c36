<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FolderUploadForm
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PathLabel = New System.Windows.Forms.Label
        Me.PathBox = New System.Windows.Forms.TextBox
        Me.BrowseButton = New System.Windows.Forms.Button
        Me.DestinationLabel = New System.Windows.Forms.Label
        Me.DestinationList = New System.Windows.Forms.ListBox
        Me.ChangeButton = New System.Windows.Forms.Button
        Me.OkButton = New System.Windows.Forms.Button
        Me.CancelButton = New System.Windows.Forms.Button
        Me.BrowseDialog = New System.Windows.Forms.FolderBrowserDialog
        Me.SuspendLayout()
        Me.PathLabel.Location = New System.Drawing.Point(12, 12)
        Me.PathLabel.Size = New System.Drawing.Size(300, 18)
        Me.PathLabel.Text = "Folder to upload:"
        Me.PathBox.Location = New System.Drawing.Point(12, 32)
        Me.PathBox.Size = New System.Drawing.Size(300, 20)
        Me.BrowseButton.Location = New System.Drawing.Point(320, 30)
        Me.BrowseButton.Size = New System.Drawing.Size(90, 23)
        Me.BrowseButton.Text = "&Browse..."
        Me.DestinationLabel.Location = New System.Drawing.Point(12, 62)
        Me.DestinationLabel.Size = New System.Drawing.Size(300, 18)
        Me.DestinationLabel.Text = "Upload to:"
        Me.DestinationList.Location = New System.Drawing.Point(12, 82)
        Me.DestinationList.Size = New System.Drawing.Size(300, 69)
        Me.ChangeButton.Location = New System.Drawing.Point(320, 82)
        Me.ChangeButton.Size = New System.Drawing.Size(90, 23)
        Me.ChangeButton.Text = "&Change..."
        Me.OkButton.Location = New System.Drawing.Point(254, 161)
        Me.OkButton.Size = New System.Drawing.Size(75, 23)
        Me.OkButton.Text = "&Upload"
        Me.CancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelButton.Location = New System.Drawing.Point(335, 161)
        Me.CancelButton.Size = New System.Drawing.Size(75, 23)
        Me.CancelButton.Text = "Cancel"
        Me.BrowseDialog.Description = "Folder to upload"
        Me.AcceptButton = Me.OkButton
        Me.ClientSize = New System.Drawing.Size(422, 196)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.PathLabel, Me.PathBox, Me.BrowseButton, Me.DestinationLabel, Me.DestinationList, Me.ChangeButton, Me.OkButton, Me.CancelButton})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Upload folder"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents PathLabel As System.Windows.Forms.Label
    Friend WithEvents PathBox As System.Windows.Forms.TextBox
    Friend WithEvents BrowseButton As System.Windows.Forms.Button
    Friend WithEvents DestinationLabel As System.Windows.Forms.Label
    Friend WithEvents DestinationList As System.Windows.Forms.ListBox
    Friend WithEvents ChangeButton As System.Windows.Forms.Button
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend Shadows WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents BrowseDialog As System.Windows.Forms.FolderBrowserDialog
End Class
