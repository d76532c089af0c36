<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Welcome
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.NoteLabel = New System.Windows.Forms.Label
        Me.ShowAtStartupCheckBox = New System.Windows.Forms.CheckBox
        Me.CloseButton = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.NoteLabel.Location = New System.Drawing.Point(12, 12)
        Me.NoteLabel.Size = New System.Drawing.Size(316, 80)
        Me.NoteLabel.Text = "Welcome to gExplore. Your collections are listed on the left; select one to see its files. " & _
            "Right-click a collection or a file for what you can do with it, and press F1 for help."
        Me.ShowAtStartupCheckBox.Checked = True
        Me.ShowAtStartupCheckBox.Location = New System.Drawing.Point(12, 100)
        Me.ShowAtStartupCheckBox.Size = New System.Drawing.Size(200, 20)
        Me.ShowAtStartupCheckBox.Text = "Show at startup"
        Me.CloseButton.Location = New System.Drawing.Point(253, 98)
        Me.CloseButton.Size = New System.Drawing.Size(75, 23)
        Me.CloseButton.Text = "&Close"
        Me.AcceptButton = Me.CloseButton
        Me.ClientSize = New System.Drawing.Size(340, 133)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.NoteLabel, Me.ShowAtStartupCheckBox, Me.CloseButton})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Welcome"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents NoteLabel As System.Windows.Forms.Label
    Friend WithEvents ShowAtStartupCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents CloseButton As System.Windows.Forms.Button
End Class
