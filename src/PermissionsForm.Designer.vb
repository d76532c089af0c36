<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PermissionsForm
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.AccessList = New System.Windows.Forms.ListView
        Me.WhoColumn = New System.Windows.Forms.ColumnHeader
        Me.RoleColumn = New System.Windows.Forms.ColumnHeader
        Me.CloseButton = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.WhoColumn.Text = "Who"
        Me.WhoColumn.Width = 220
        Me.RoleColumn.Text = "Access"
        Me.RoleColumn.Width = 90
        Me.AccessList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.WhoColumn, Me.RoleColumn})
        Me.AccessList.FullRowSelect = True
        Me.AccessList.Location = New System.Drawing.Point(12, 12)
        Me.AccessList.Size = New System.Drawing.Size(316, 150)
        Me.AccessList.View = System.Windows.Forms.View.Details
        Me.CloseButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CloseButton.Location = New System.Drawing.Point(253, 170)
        Me.CloseButton.Size = New System.Drawing.Size(75, 23)
        Me.CloseButton.Text = "Close"
        Me.CancelButton = Me.CloseButton
        Me.ClientSize = New System.Drawing.Size(340, 205)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.AccessList, Me.CloseButton})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Sharing"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents AccessList As System.Windows.Forms.ListView
    Friend WithEvents WhoColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents RoleColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents CloseButton As System.Windows.Forms.Button
End Class
