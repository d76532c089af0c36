<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CollectionNameDialog
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.NameLabel = New System.Windows.Forms.Label
        Me.NameBox = New System.Windows.Forms.TextBox
        Me.OkButton = New System.Windows.Forms.Button
        Me.CancelButton = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.NameLabel.Location = New System.Drawing.Point(12, 15)
        Me.NameLabel.Size = New System.Drawing.Size(60, 20)
        Me.NameLabel.Text = "Name:"
        Me.NameBox.Location = New System.Drawing.Point(78, 12)
        Me.NameBox.Size = New System.Drawing.Size(250, 20)
        Me.OkButton.Location = New System.Drawing.Point(172, 45)
        Me.OkButton.Size = New System.Drawing.Size(75, 23)
        Me.OkButton.Text = "&Create"
        Me.CancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelButton.Location = New System.Drawing.Point(253, 45)
        Me.CancelButton.Size = New System.Drawing.Size(75, 23)
        Me.CancelButton.Text = "Cancel"
        Me.AcceptButton = Me.OkButton
        Me.ClientSize = New System.Drawing.Size(340, 80)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.NameLabel, Me.NameBox, Me.OkButton, Me.CancelButton})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "New collection"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents NameLabel As System.Windows.Forms.Label
    Friend WithEvents NameBox As System.Windows.Forms.TextBox
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend Shadows WithEvents CancelButton As System.Windows.Forms.Button
End Class
