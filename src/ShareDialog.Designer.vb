<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ShareDialog
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.AddressLabel = New System.Windows.Forms.Label
        Me.AddressBox = New System.Windows.Forms.TextBox
        Me.ReaderButton = New System.Windows.Forms.RadioButton
        Me.WriterButton = New System.Windows.Forms.RadioButton
        Me.OkButton = New System.Windows.Forms.Button
        Me.CancelButton = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.AddressLabel.Location = New System.Drawing.Point(12, 12)
        Me.AddressLabel.Size = New System.Drawing.Size(316, 20)
        Me.AddressLabel.Text = "E-mail addresses (separated by commas):"
        Me.AddressBox.Location = New System.Drawing.Point(12, 35)
        Me.AddressBox.Size = New System.Drawing.Size(316, 20)
        Me.ReaderButton.Checked = True
        Me.ReaderButton.Location = New System.Drawing.Point(12, 65)
        Me.ReaderButton.Size = New System.Drawing.Size(100, 20)
        Me.ReaderButton.Text = "Can &view"
        Me.WriterButton.Location = New System.Drawing.Point(120, 65)
        Me.WriterButton.Size = New System.Drawing.Size(100, 20)
        Me.WriterButton.Text = "Can &edit"
        Me.OkButton.Location = New System.Drawing.Point(172, 95)
        Me.OkButton.Size = New System.Drawing.Size(75, 23)
        Me.OkButton.Text = "&Share"
        Me.CancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelButton.Location = New System.Drawing.Point(253, 95)
        Me.CancelButton.Size = New System.Drawing.Size(75, 23)
        Me.CancelButton.Text = "Cancel"
        Me.AcceptButton = Me.OkButton
        Me.ClientSize = New System.Drawing.Size(340, 130)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.AddressLabel, Me.AddressBox, Me.ReaderButton, Me.WriterButton, Me.OkButton, Me.CancelButton})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents AddressLabel As System.Windows.Forms.Label
    Friend WithEvents AddressBox As System.Windows.Forms.TextBox
    Friend WithEvents ReaderButton As System.Windows.Forms.RadioButton
    Friend WithEvents WriterButton As System.Windows.Forms.RadioButton
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend Shadows WithEvents CancelButton As System.Windows.Forms.Button
End Class
