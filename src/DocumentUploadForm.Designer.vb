<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DocumentUploadForm
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.FilesLabel = New System.Windows.Forms.Label
        Me.FilesList = New System.Windows.Forms.ListBox
        Me.AddButton = New System.Windows.Forms.Button
        Me.DestinationLabel = New System.Windows.Forms.Label
        Me.DestinationList = New System.Windows.Forms.ListBox
        Me.ChangeButton = New System.Windows.Forms.Button
        Me.OkButton = New System.Windows.Forms.Button
        Me.CancelButton = New System.Windows.Forms.Button
        Me.OpenDialog = New System.Windows.Forms.OpenFileDialog
        Me.SuspendLayout()
        Me.FilesLabel.Location = New System.Drawing.Point(12, 12)
        Me.FilesLabel.Size = New System.Drawing.Size(300, 18)
        Me.FilesLabel.Text = "Files to upload:"
        Me.FilesList.Location = New System.Drawing.Point(12, 32)
        Me.FilesList.Size = New System.Drawing.Size(300, 95)
        Me.AddButton.Location = New System.Drawing.Point(320, 32)
        Me.AddButton.Size = New System.Drawing.Size(90, 23)
        Me.AddButton.Text = "&Add files..."
        Me.DestinationLabel.Location = New System.Drawing.Point(12, 137)
        Me.DestinationLabel.Size = New System.Drawing.Size(300, 18)
        Me.DestinationLabel.Text = "Upload to:"
        Me.DestinationList.Location = New System.Drawing.Point(12, 157)
        Me.DestinationList.Size = New System.Drawing.Size(300, 69)
        Me.ChangeButton.Location = New System.Drawing.Point(320, 157)
        Me.ChangeButton.Size = New System.Drawing.Size(90, 23)
        Me.ChangeButton.Text = "&Change..."
        Me.OkButton.Location = New System.Drawing.Point(254, 236)
        Me.OkButton.Size = New System.Drawing.Size(75, 23)
        Me.OkButton.Text = "&Upload"
        Me.CancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelButton.Location = New System.Drawing.Point(335, 236)
        Me.CancelButton.Size = New System.Drawing.Size(75, 23)
        Me.CancelButton.Text = "Cancel"
        Me.OpenDialog.Multiselect = True
        Me.OpenDialog.Title = "Files to upload"
        Me.AcceptButton = Me.OkButton
        Me.ClientSize = New System.Drawing.Size(422, 271)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.FilesLabel, Me.FilesList, Me.AddButton, Me.DestinationLabel, Me.DestinationList, Me.ChangeButton, Me.OkButton, Me.CancelButton})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Upload files"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents FilesLabel As System.Windows.Forms.Label
    Friend WithEvents FilesList As System.Windows.Forms.ListBox
    Friend WithEvents AddButton As System.Windows.Forms.Button
    Friend WithEvents DestinationLabel As System.Windows.Forms.Label
    Friend WithEvents DestinationList As System.Windows.Forms.ListBox
    Friend WithEvents ChangeButton As System.Windows.Forms.Button
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend Shadows WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents OpenDialog As System.Windows.Forms.OpenFileDialog
End Class
