<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Proxy
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.AddressLabel = New System.Windows.Forms.Label
        Me.AddressBox = New System.Windows.Forms.TextBox
        Me.NoteLabel = New System.Windows.Forms.Label
        Me.OkButton = New System.Windows.Forms.Button
        Me.CancelButton = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.AddressLabel.Location = New System.Drawing.Point(12, 15)
        Me.AddressLabel.Size = New System.Drawing.Size(90, 20)
        Me.AddressLabel.Text = "Proxy address:"
        Me.AddressBox.Location = New System.Drawing.Point(108, 12)
        Me.AddressBox.Size = New System.Drawing.Size(220, 20)
        Me.NoteLabel.Location = New System.Drawing.Point(12, 40)
        Me.NoteLabel.Size = New System.Drawing.Size(316, 20)
        Me.NoteLabel.Text = "e.g. http://proxy:8080 (empty: no proxy)"
        Me.OkButton.Location = New System.Drawing.Point(172, 65)
        Me.OkButton.Size = New System.Drawing.Size(75, 23)
        Me.OkButton.Text = "&OK"
        Me.CancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelButton.Location = New System.Drawing.Point(253, 65)
        Me.CancelButton.Size = New System.Drawing.Size(75, 23)
        Me.CancelButton.Text = "Cancel"
        Me.AcceptButton = Me.OkButton
        Me.ClientSize = New System.Drawing.Size(340, 100)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.AddressLabel, Me.AddressBox, Me.NoteLabel, Me.OkButton, Me.CancelButton})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "HTTP Proxy"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents AddressLabel As System.Windows.Forms.Label
    Friend WithEvents AddressBox As System.Windows.Forms.TextBox
    Friend WithEvents NoteLabel As System.Windows.Forms.Label
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend Shadows WithEvents CancelButton As System.Windows.Forms.Button
End Class
