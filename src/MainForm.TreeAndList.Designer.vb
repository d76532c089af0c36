Partial Public NotInheritable Class MainForm
    Inherits System.Windows.Forms.Form

    Private WithEvents SaveDialog As System.Windows.Forms.SaveFileDialog
    Private WithEvents IconList As System.Windows.Forms.ImageList
    Private WithEvents FileTree As System.Windows.Forms.TreeView
    Private WithEvents ItemList As System.Windows.Forms.ListView
    Private WithEvents NameColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents DocumentListContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MenuSeparator9 As System.Windows.Forms.ToolStripSeparator
End Class
