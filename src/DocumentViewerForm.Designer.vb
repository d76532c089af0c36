<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DocumentViewerForm
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PropertyList = New System.Windows.Forms.ListView
        Me.NameColumn = New System.Windows.Forms.ColumnHeader
        Me.ValueColumn = New System.Windows.Forms.ColumnHeader
        Me.CloseButton = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.NameColumn.Text = "Property"
        Me.NameColumn.Width = 100
        Me.ValueColumn.Text = "Value"
        Me.ValueColumn.Width = 310
        Me.PropertyList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.NameColumn, Me.ValueColumn})
        Me.PropertyList.FullRowSelect = True
        Me.PropertyList.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.PropertyList.Location = New System.Drawing.Point(12, 12)
        Me.PropertyList.Size = New System.Drawing.Size(420, 170)
        Me.PropertyList.View = System.Windows.Forms.View.Details
        Me.CloseButton.Location = New System.Drawing.Point(357, 190)
        Me.CloseButton.Size = New System.Drawing.Size(75, 23)
        Me.CloseButton.Text = "Close"
        Me.CancelButton = Me.CloseButton
        Me.ClientSize = New System.Drawing.Size(444, 225)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.PropertyList, Me.CloseButton})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents PropertyList As System.Windows.Forms.ListView
    Friend WithEvents NameColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents ValueColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents CloseButton As System.Windows.Forms.Button
End Class
