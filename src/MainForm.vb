' Designer-generated main window that keeps its child controls (tray icon, menus, folder tree,
' split panels, save dialog) as WithEvents fields and holds the DocumentsClient passed to its
' constructor. The constructor builds the controls first, then gives ItemList one
' ListViewItemComparer as both its sorter and its Tag and wires column clicks to OnColumnClick.
' Dispose releases the component container before the base form.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public NotInheritable Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents SystemTrayNotifyIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents TrayContextMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents FoldersTreeView As System.Windows.Forms.TreeView
    Friend WithEvents TitleColumnHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents MainMenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents MainMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MainSplitContainer As System.Windows.Forms.SplitContainer
    Friend WithEvents LeftPanel As System.Windows.Forms.Panel
    Friend WithEvents MenuSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExtraMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FoldersContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MenuSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DocumentTitleMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PermissionsAuditMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents MenuSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuSeparator20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents FileSizeAuditMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Set once, in the constructor, from the caller's argument.
    ''' </summary>
    Private _documentService As DocumentsClient

    Private _currentTabPage As System.Windows.Forms.TabPage

    ''' <summary>
    ''' Creates a new instance of the MainForm object.
    ''' </summary>
    ''' <param name="documentService">The object that will be used to communicate with the cloud.</param>
    Public Sub New(ByVal documentService As DocumentsClient)
        ' Runs before anything below touches ItemList, so the controls exist when the sorter and
        ' handler are attached.
        Me.InitializeComponent()
        'Add any initialization after the InitializeComponent() call.
        Me._documentService = documentService
        ' A single comparer instance is shared by the two assignments below.
        Dim lvwColumnSorter As New ListViewItemComparer

        Me.ItemList.ListViewItemSorter = lvwColumnSorter

        ' The same object as the sorter is stored in Tag, so code holding only the ListView can
        ' read back the comparer it sorts with and change its settings.
        Me.ItemList.Tag = lvwColumnSorter

        'This is the listview column header click event handler
        AddHandler Me.ItemList.ColumnClick, AddressOf OnColumnClick
    End Sub

    ''' <summary>
    ''' The debugger steps over this method by default.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base form is disposed even if disposing the components throws.
        Try
            ' Components are released only on an explicit Dispose (disposing True), and the
            ' Nothing check covers a form that has no container.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
