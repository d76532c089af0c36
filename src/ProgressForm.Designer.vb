<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ProgressForm
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MessageLabel = New System.Windows.Forms.Label
        Me.ProgressBar = New System.Windows.Forms.ProgressBar
        Me.SuspendLayout()
        Me.MessageLabel.Location = New System.Drawing.Point(12, 12)
        Me.MessageLabel.Size = New System.Drawing.Size(320, 20)
        Me.ProgressBar.Location = New System.Drawing.Point(12, 38)
        Me.ProgressBar.Size = New System.Drawing.Size(320, 20)
        Me.ClientSize = New System.Drawing.Size(344, 70)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.MessageLabel, Me.ProgressBar})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents MessageLabel As System.Windows.Forms.Label
    Friend WithEvents ProgressBar As System.Windows.Forms.ProgressBar
End Class
