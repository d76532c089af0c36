<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SignInForm
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.EmailLabel = New System.Windows.Forms.Label
        Me.EmailBox = New System.Windows.Forms.TextBox
        Me.PasswordLabel = New System.Windows.Forms.Label
        Me.PasswordBox = New System.Windows.Forms.TextBox
        Me.RememberCheckBox = New System.Windows.Forms.CheckBox
        Me.OkButton = New System.Windows.Forms.Button
        Me.CancelButton = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.EmailLabel.Location = New System.Drawing.Point(12, 15)
        Me.EmailLabel.Size = New System.Drawing.Size(70, 20)
        Me.EmailLabel.Text = "E-mail:"
        Me.EmailBox.Location = New System.Drawing.Point(90, 12)
        Me.EmailBox.Size = New System.Drawing.Size(200, 20)
        Me.PasswordLabel.Location = New System.Drawing.Point(12, 45)
        Me.PasswordLabel.Size = New System.Drawing.Size(70, 20)
        Me.PasswordLabel.Text = "Password:"
        Me.PasswordBox.Location = New System.Drawing.Point(90, 42)
        Me.PasswordBox.Size = New System.Drawing.Size(200, 20)
        Me.PasswordBox.UseSystemPasswordChar = True
        Me.RememberCheckBox.Location = New System.Drawing.Point(90, 70)
        Me.RememberCheckBox.Size = New System.Drawing.Size(200, 20)
        Me.RememberCheckBox.Text = "Remember me"
        Me.OkButton.Location = New System.Drawing.Point(134, 100)
        Me.OkButton.Size = New System.Drawing.Size(75, 23)
        Me.OkButton.Text = "&Sign in"
        Me.CancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelButton.Location = New System.Drawing.Point(215, 100)
        Me.CancelButton.Size = New System.Drawing.Size(75, 23)
        Me.CancelButton.Text = "Cancel"
        Me.AcceptButton = Me.OkButton
        Me.ClientSize = New System.Drawing.Size(304, 135)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.EmailLabel, Me.EmailBox, Me.PasswordLabel, Me.PasswordBox, Me.RememberCheckBox, Me.OkButton, Me.CancelButton})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sign in"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents EmailLabel As System.Windows.Forms.Label
    Friend WithEvents EmailBox As System.Windows.Forms.TextBox
    Friend WithEvents PasswordLabel As System.Windows.Forms.Label
    Friend WithEvents PasswordBox As System.Windows.Forms.TextBox
    Friend WithEvents RememberCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend Shadows WithEvents CancelButton As System.Windows.Forms.Button
End Class
