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
    Friend WithEvents SettingsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RefreshButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents MenuSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DownloadButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents MainSplitContainer As System.Windows.Forms.SplitContainer
    Friend WithEvents LeftPanel As System.Windows.Forms.Panel
    Friend WithEvents CurrentDirectoryLabel As System.Windows.Forms.Label
    Friend WithEvents UploadDropDownButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents UploadFileMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UploadFolderMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AdvancedPropertiesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SpaceUsedColumnHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents ExtraMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UploadFileMenuItemAlt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UploadFolderMenuItemAlt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SearchMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FindMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchPanel As System.Windows.Forms.Panel
    Friend WithEvents SearchButton As System.Windows.Forms.Button
    Friend WithEvents SearchTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SearchLabel As System.Windows.Forms.Label
    Friend WithEvents SearchContentsCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents CloseSearchPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ViewFileCollectionsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FoldersContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents RestoreMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitMenuItemAlt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpAndSupportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteCollectionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemoveFromCollectionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportCollectionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NewCollectionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RefreshCollectionsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RefreshDocumentsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StarredMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RenameCollectionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents DocumentTitleMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DeleteFileMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage As System.Windows.Forms.TabPage
    Friend WithEvents SearchTabContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CloseTabMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseAllTabsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchResultsContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents SearchResultOpenInBrowserMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShareMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShareCollectionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewSharingMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ViewCollectionSharingMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PermissionsAuditMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckForNewerVersionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DecryptFileMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LogPanel As System.Windows.Forms.Panel
    Friend WithEvents LogTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ViewLogMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewByFileTypeMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SelectMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AllMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NoneMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents CloseLogPanelPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents MenuSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DownloadMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchShareMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchViewSharingMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ViewCollectionsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SearchDeleteFileMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SendToKindleMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UploadNewVersionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ViewParentCollectionsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparator20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DownloadDirectoryListingMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents FileSizeAuditMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Set only by the constructor in this part of the class. The argument is stored as given, so a
    ''' Nothing passed in is kept and only shows up when the service is first used.
    ''' </summary>
    Private _documentService As DocumentsClient

    Private _currentTabPage As System.Windows.Forms.TabPage

    ''' <summary>
    ''' Creates a new instance of the MainForm object.
    ''' </summary>
    ''' <param name="documentService">The object that will be used to communicate with the cloud.</param>
    Public Sub New(ByVal documentService As DocumentsClient)
        ' InitializeComponent must run first, because it creates ItemList and the other controls;
        ' moving any line that touches ItemList above it would throw a NullReferenceException.
        Me.InitializeComponent()
        'Add any initialization after the InitializeComponent() call.
        Me._documentService = documentService
        ' A single comparer is created per form, so each MainForm sorts its list independently of
        ' any other instance.
        Dim lvwColumnSorter As New ListViewItemComparer

        ' Assigning ListViewItemSorter makes the ListView sort its items at once with this
        ' comparer, and it keeps using it whenever items are added.
        Me.ItemList.ListViewItemSorter = lvwColumnSorter

        ' The same comparer instance is also kept in Tag, so code that holds only the ListView can
        ' reach the comparer that orders it. If the sorter is ever replaced, Tag must be replaced
        ' with the same object, or the two fall out of step.
        Me.ItemList.Tag = lvwColumnSorter

        'This is the listview column header click event handler
        AddHandler Me.ItemList.ColumnClick, AddressOf OnColumnClick
    End Sub

    ''' <summary>
    ''' With Just My Code enabled, the debugger steps over this method instead of into it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Form still releases its window handle and child
        ' controls even if disposing the container throws.
        Try
            ' When disposing is False the call comes from the finalizer, and other managed objects
            ' must not be touched then, so the container is disposed only on an explicit Dispose.
            ' _components can be Nothing when no component on the form needed a container.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
