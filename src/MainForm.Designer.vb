Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Private _components As System.ComponentModel.IContainer

    Friend WithEvents TrayIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents TrayMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents RestoreMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitMenuItemAlt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FolderContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents NewCollectionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RenameCollectionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteCollectionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportCollectionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separator25 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ShareCollectionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewCollectionSharingMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separator02 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ViewParentCollectionsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separator04 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RefreshCollectionsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LastModifiedColumnHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents SpaceUsedColumnHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents ItemContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents UploadMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UploadFileMenuItemAlt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UploadFolderMenuItemAlt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OpenInBrowserMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditLocallyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StarredMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DownloadFileMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UploadNewVersionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RenameFileMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separator27 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ShareMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewSharingMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separator53 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EmailFileMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SendToKindleMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ViewFileCollectionsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemoveFromCollectionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteFileMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DownloadDirectoryListingMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdvancedPropertiesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SelectMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AllMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NoneMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyNamesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RefreshDocumentsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents FileMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FindMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckForNewerVersionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActionSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DecryptFileMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewByFileTypeMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separator38 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ViewLogMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpAndSupportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExtraSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ContactUsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separator31 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AboutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents RefreshButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents UploadDropDownButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents UploadFileMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UploadFolderMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DownloadButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents MainSplitter As System.Windows.Forms.SplitContainer
    Friend WithEvents ContentPanel As System.Windows.Forms.Panel
    Friend WithEvents EmailPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents FacebookPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage As System.Windows.Forms.TabPage
    Friend WithEvents TreePanel As System.Windows.Forms.Panel
    Friend WithEvents CurrentDirectoryLabel As System.Windows.Forms.Label
    Friend WithEvents SearchPanel As System.Windows.Forms.Panel
    Friend WithEvents CloseSearchPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents SearchContentsCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents SearchButton As System.Windows.Forms.Button
    Friend WithEvents SearchTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SearchLabel As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents CloseLogPanelPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents StatusStripLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents SearchTabContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CloseTabMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseAllTabsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchResultsContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents SearchResultOpenInBrowserMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DownloadMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separator45 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SearchShareMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchViewSharingMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separator49 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ViewCollectionsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separator58 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CloudFileNotesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separator51 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SearchDeleteFileMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LogPanel As System.Windows.Forms.Panel
    Friend WithEvents Panel42 As System.Windows.Forms.Panel
    Friend WithEvents LogTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Panel43 As System.Windows.Forms.Panel
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ExportDialog As System.Windows.Forms.SaveFileDialog

    ''' <summary>
    ''' Required method for Designer support - do not modify
    ''' the contents of this method with the code editor.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Dim ListViewGroup1 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup(StringResolver.DecodeString(-1514395944), System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup2 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup(StringResolver.DecodeString(-1514395960), System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup3 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup(StringResolver.DecodeString(-1514395909), System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup4 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup(StringResolver.DecodeString(-1514395921), System.Windows.Forms.HorizontalAlignment.Left)
        Me.IconList = New System.Windows.Forms.ImageList(Me._components)
        Me.SaveDialog = New System.Windows.Forms.SaveFileDialog
        Me.TrayIcon = New System.Windows.Forms.NotifyIcon(Me._components)
        Me.TrayMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.RestoreMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitMenuItemAlt = New System.Windows.Forms.ToolStripMenuItem
        Me.FileTree = New System.Windows.Forms.TreeView
        Me.FolderContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.NewCollectionMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RenameCollectionMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteCollectionMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExportCollectionMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Separator25 = New System.Windows.Forms.ToolStripSeparator
        Me.ShareCollectionMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewCollectionSharingMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Separator02 = New System.Windows.Forms.ToolStripSeparator
        Me.ViewParentCollectionsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Separator04 = New System.Windows.Forms.ToolStripSeparator
        Me.RefreshCollectionsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ItemList = New System.Windows.Forms.ListView
        Me.NameColumn = New System.Windows.Forms.ColumnHeader
        Me.LastModifiedColumnHeader = New System.Windows.Forms.ColumnHeader
        Me.SpaceUsedColumnHeader = New System.Windows.Forms.ColumnHeader
        Me.ItemContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.UploadMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UploadFileMenuItemAlt = New System.Windows.Forms.ToolStripMenuItem
        Me.UploadFolderMenuItemAlt = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.OpenInBrowserMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditLocallyMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StarredMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DownloadFileMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UploadNewVersionMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RenameFileMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Separator27 = New System.Windows.Forms.ToolStripSeparator
        Me.ShareMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewSharingMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Separator53 = New System.Windows.Forms.ToolStripSeparator
        Me.EmailFileMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SendToKindleMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ViewFileCollectionsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RemoveFromCollectionMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteFileMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.DownloadDirectoryListingMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AdvancedPropertiesMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.SelectMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AllMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NoneMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CopyMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CopyNamesMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Separator13 = New System.Windows.Forms.ToolStripSeparator
        Me.RefreshDocumentsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MainMenu = New System.Windows.Forms.MenuStrip
        Me.FileMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SettingsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SearchMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FindMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OptionsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CheckForNewerVersionMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ActionSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.DecryptFileMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewByFileTypeMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Separator38 = New System.Windows.Forms.ToolStripSeparator
        Me.ViewLogMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpAndSupportMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExtraSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.ContactUsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Separator31 = New System.Windows.Forms.ToolStripSeparator
        Me.AboutMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MainToolStrip = New System.Windows.Forms.ToolStrip
        Me.RefreshButton = New System.Windows.Forms.ToolStripButton
        Me.ToolSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.UploadDropDownButton = New System.Windows.Forms.ToolStripDropDownButton
        Me.UploadFileMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UploadFolderMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DownloadButton = New System.Windows.Forms.ToolStripButton
        Me.MainSplitter = New System.Windows.Forms.SplitContainer
        Me.ContentPanel = New System.Windows.Forms.Panel
        Me.EmailPictureBox = New System.Windows.Forms.PictureBox
        Me.FacebookPictureBox = New System.Windows.Forms.PictureBox
        Me.TabControl = New System.Windows.Forms.TabControl
        Me.TabPage = New System.Windows.Forms.TabPage
        Me.TreePanel = New System.Windows.Forms.Panel
        Me.CurrentDirectoryLabel = New System.Windows.Forms.Label
        Me.SearchPanel = New System.Windows.Forms.Panel
        Me.CloseSearchPictureBox = New System.Windows.Forms.PictureBox
        Me.SearchContentsCheckBox = New System.Windows.Forms.CheckBox
        Me.SearchButton = New System.Windows.Forms.Button
        Me.SearchTextBox = New System.Windows.Forms.TextBox
        Me.SearchLabel = New System.Windows.Forms.Label
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me._components)
        Me.CloseLogPanelPictureBox = New System.Windows.Forms.PictureBox
        Me.StatusStrip = New System.Windows.Forms.StatusStrip
        Me.StatusStripLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.SearchTabContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.CloseTabMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CloseAllTabsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SearchResultsContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.SearchResultOpenInBrowserMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DownloadMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Separator45 = New System.Windows.Forms.ToolStripSeparator
        Me.SearchShareMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SearchViewSharingMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Separator49 = New System.Windows.Forms.ToolStripSeparator
        Me.ViewCollectionsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Separator58 = New System.Windows.Forms.ToolStripSeparator
        Me.CloudFileNotesMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Separator51 = New System.Windows.Forms.ToolStripSeparator
        Me.SearchDeleteFileMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LogPanel = New System.Windows.Forms.Panel
        Me.Panel42 = New System.Windows.Forms.Panel
        Me.LogTextBox = New System.Windows.Forms.TextBox
        Me.Panel43 = New System.Windows.Forms.Panel
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.ExportDialog = New System.Windows.Forms.SaveFileDialog
        Me.TrayMenu.SuspendLayout()
        Me.FolderContextMenu.SuspendLayout()
        Me.ItemContextMenu.SuspendLayout()
        Me.MainMenu.SuspendLayout()
        Me.MainToolStrip.SuspendLayout()
        CType(Me.MainSplitter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainSplitter.Panel1.SuspendLayout()
        Me.MainSplitter.Panel2.SuspendLayout()
        Me.MainSplitter.SuspendLayout()
        Me.ContentPanel.SuspendLayout()
        CType(Me.EmailPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FacebookPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl.SuspendLayout()
        Me.TabPage.SuspendLayout()
        Me.TreePanel.SuspendLayout()
        Me.SearchPanel.SuspendLayout()
        CType(Me.CloseSearchPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CloseLogPanelPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip.SuspendLayout()
        Me.SearchTabContextMenu.SuspendLayout()
        Me.SearchResultsContextMenu.SuspendLayout()
        Me.LogPanel.SuspendLayout()
        Me.Panel42.SuspendLayout()
        Me.Panel43.SuspendLayout()
        Me.SuspendLayout()
        'IconList
        Me.IconList.ImageStream = CType(resources.GetObject(StringResolver.DecodeString(-1514391779)), System.Windows.Forms.ImageListStreamer)
        Me.IconList.TransparentColor = System.Drawing.Color.Transparent
        Me.IconList.Images.SetKeyName(0, StringResolver.DecodeString(-1514396005))
        Me.IconList.Images.SetKeyName(1, StringResolver.DecodeString(-1514396018))
        Me.IconList.Images.SetKeyName(2, StringResolver.DecodeString(-1514395983))
        Me.IconList.Images.SetKeyName(3, StringResolver.DecodeString(-1514396000))
        Me.IconList.Images.SetKeyName(4, StringResolver.DecodeString(-1514396074))
        Me.IconList.Images.SetKeyName(5, StringResolver.DecodeString(-1514396035))
        Me.IconList.Images.SetKeyName(6, StringResolver.DecodeString(-1514396053))
        Me.IconList.Images.SetKeyName(7, StringResolver.DecodeString(-1514391751))
        Me.IconList.Images.SetKeyName(8, StringResolver.DecodeString(-1514396131))
        Me.IconList.Images.SetKeyName(9, StringResolver.DecodeString(-1514396148))
        Me.IconList.Images.SetKeyName(10, StringResolver.DecodeString(-1514396100))
        Me.IconList.Images.SetKeyName(11, StringResolver.DecodeString(-1514396116))
        'TrayIcon
        Me.TrayIcon.ContextMenuStrip = Me.TrayMenu
        Me.TrayIcon.Icon = CType(resources.GetObject(StringResolver.DecodeString(-1514397218)), System.Drawing.Icon)
        Me.TrayIcon.Text = StringResolver.DecodeString(-1514391260)
        'TrayMenu
        Me.TrayMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RestoreMenuItem, Me.ToolSeparator6, Me.ExitMenuItemAlt})
        Me.TrayMenu.Name = StringResolver.DecodeString(-1514397186)
        Me.TrayMenu.Size = New System.Drawing.Size(114, 54)
        'RestoreMenuItem
        Me.RestoreMenuItem.Name = StringResolver.DecodeString(-1514397287)
        Me.RestoreMenuItem.Size = New System.Drawing.Size(113, 22)
        Me.RestoreMenuItem.Text = StringResolver.DecodeString(-1514397256)
        'ToolSeparator6
        Me.ToolSeparator6.Name = StringResolver.DecodeString(-1514397258)
        Me.ToolSeparator6.Size = New System.Drawing.Size(110, 6)
        'ExitMenuItemAlt
        Me.ExitMenuItemAlt.Name = StringResolver.DecodeString(-1514397360)
        Me.ExitMenuItemAlt.Size = New System.Drawing.Size(113, 22)
        Me.ExitMenuItemAlt.Text = StringResolver.DecodeString(-1514397315)
        'FileTree
        Me.FileTree.AllowDrop = True
        Me.FileTree.ContextMenuStrip = Me.FolderContextMenu
        Me.FileTree.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FileTree.ImageIndex = 0
        Me.FileTree.ImageList = Me.IconList
        Me.FileTree.Location = New System.Drawing.Point(0, 0)
        Me.FileTree.Margin = New System.Windows.Forms.Padding(2)
        Me.FileTree.Name = StringResolver.DecodeString(-1514391689)
        Me.FileTree.SelectedImageIndex = 0
        Me.FileTree.Size = New System.Drawing.Size(212, 249)
        Me.FileTree.TabIndex = 25
        'FolderContextMenu
        Me.FolderContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewCollectionMenuItem, Me.RenameCollectionMenuItem, Me.DeleteCollectionMenuItem, Me.ExportCollectionMenuItem, Me.Separator25, Me.ShareCollectionMenuItem, Me.ViewCollectionSharingMenuItem, Me.Separator02, Me.ViewParentCollectionsMenuItem, Me.Separator04, Me.RefreshCollectionsMenuItem})
        Me.FolderContextMenu.Name = StringResolver.DecodeString(-1514397336)
        Me.FolderContextMenu.Size = New System.Drawing.Size(208, 198)
        'NewCollectionMenuItem
        Me.NewCollectionMenuItem.Image = CType(resources.GetObject(StringResolver.DecodeString(-1514397418)), System.Drawing.Image)
        Me.NewCollectionMenuItem.Name = StringResolver.DecodeString(-1514397407)
        Me.NewCollectionMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.NewCollectionMenuItem.Text = StringResolver.DecodeString(-1514397498)
        'RenameCollectionMenuItem
        Me.RenameCollectionMenuItem.Name = StringResolver.DecodeString(-1514397458)
        Me.RenameCollectionMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.RenameCollectionMenuItem.Text = StringResolver.DecodeString(-1514397562)
        'DeleteCollectionMenuItem
        Me.DeleteCollectionMenuItem.Name = StringResolver.DecodeString(-1514397535)
        Me.DeleteCollectionMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.DeleteCollectionMenuItem.Text = StringResolver.DecodeString(-1514397575)
        'ExportCollectionMenuItem
        Me.ExportCollectionMenuItem.Name = StringResolver.DecodeString(-1514397596)
        Me.ExportCollectionMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.ExportCollectionMenuItem.Text = StringResolver.DecodeString(-1514397647)
        'Separator25
        Me.Separator25.Name = StringResolver.DecodeString(-1514396718)
        Me.Separator25.Size = New System.Drawing.Size(204, 6)
        'ShareCollectionMenuItem
        Me.ShareCollectionMenuItem.Name = StringResolver.DecodeString(-1514396676)
        Me.ShareCollectionMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.ShareCollectionMenuItem.Text = StringResolver.DecodeString(-1514396781)
        'ViewCollectionSharingMenuItem
        Me.ViewCollectionSharingMenuItem.Name = StringResolver.DecodeString(-1514396739)
        Me.ViewCollectionSharingMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.ViewCollectionSharingMenuItem.Text = StringResolver.DecodeString(-1514396854)
        'Separator02
        Me.Separator02.Name = StringResolver.DecodeString(-1514396816)
        Me.Separator02.Size = New System.Drawing.Size(204, 6)
        'ViewParentCollectionsMenuItem
        Me.ViewParentCollectionsMenuItem.Image = CType(resources.GetObject(StringResolver.DecodeString(-1514396901)), System.Drawing.Image)
        Me.ViewParentCollectionsMenuItem.Name = StringResolver.DecodeString(-1514396887)
        Me.ViewParentCollectionsMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.ViewParentCollectionsMenuItem.Text = StringResolver.DecodeString(-1514396991)
        'Separator04
        Me.Separator04.Name = StringResolver.DecodeString(-1514396948)
        Me.Separator04.Size = New System.Drawing.Size(204, 6)
        'RefreshCollectionsMenuItem
        Me.RefreshCollectionsMenuItem.Name = StringResolver.DecodeString(-1514397033)
        Me.RefreshCollectionsMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.RefreshCollectionsMenuItem.Text = StringResolver.DecodeString(-1514397023)
        'ItemList
        Me.ItemList.AllowDrop = True
        Me.ItemList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.NameColumn, Me.LastModifiedColumnHeader, Me.SpaceUsedColumnHeader})
        Me.ItemList.ContextMenuStrip = Me.ItemContextMenu
        Me.ItemList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ItemList.FullRowSelect = True
        ListViewGroup1.Header = StringResolver.DecodeString(-1514395944)
        ListViewGroup1.Name = StringResolver.DecodeString(-1514397089)
        ListViewGroup2.Header = StringResolver.DecodeString(-1514395960)
        ListViewGroup2.Name = StringResolver.DecodeString(-1514397116)
        ListViewGroup3.Header = StringResolver.DecodeString(-1514395909)
        ListViewGroup3.Name = StringResolver.DecodeString(-1514397079)
        ListViewGroup4.Header = StringResolver.DecodeString(-1514395921)
        ListViewGroup4.Name = StringResolver.DecodeString(-1514397154)
        Me.ItemList.Groups.AddRange(New System.Windows.Forms.ListViewGroup() {ListViewGroup1, ListViewGroup2, ListViewGroup3, ListViewGroup4})
        Me.ItemList.Location = New System.Drawing.Point(3, 41)
        Me.ItemList.Name = StringResolver.DecodeString(-1514397181)
        Me.ItemList.Size = New System.Drawing.Size(532, 186)
        Me.ItemList.SmallImageList = Me.IconList
        Me.ItemList.TabIndex = 21
        Me.ItemList.UseCompatibleStateImageBehavior = False
        Me.ItemList.View = System.Windows.Forms.View.Details
        'NameColumn
        Me.NameColumn.Text = StringResolver.DecodeString(-1514397137)
        Me.NameColumn.Width = 223
        'LastModifiedColumnHeader
        Me.LastModifiedColumnHeader.Text = StringResolver.DecodeString(-1514398245)
        Me.LastModifiedColumnHeader.Width = 172
        'SpaceUsedColumnHeader
        Me.SpaceUsedColumnHeader.Text = StringResolver.DecodeString(-1514398257)
        Me.SpaceUsedColumnHeader.Width = 120
        'ItemContextMenu
        Me.ItemContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UploadMenuItem, Me.ToolSeparator5, Me.OpenInBrowserMenuItem, Me.EditLocallyMenuItem, Me.StarredMenuItem, Me.DownloadFileMenuItem, Me.UploadNewVersionMenuItem, Me.RenameFileMenuItem, Me.Separator27, Me.ShareMenuItem, Me.ViewSharingMenuItem, Me.Separator53, Me.EmailFileMenuItem, Me.SendToKindleMenuItem, Me.ToolSeparator3, Me.ViewFileCollectionsMenuItem, Me.RemoveFromCollectionMenuItem, Me.DeleteFileMenuItem, Me.ToolSeparator2, Me.DownloadDirectoryListingMenuItem, Me.AdvancedPropertiesMenuItem, Me.ToolSeparator4, Me.SelectMenuItem, Me.CopyMenuItem, Me.Separator13, Me.RefreshDocumentsMenuItem})
        Me.ItemContextMenu.Name = StringResolver.DecodeString(-1514398224)
        Me.ItemContextMenu.Size = New System.Drawing.Size(233, 486)
        'UploadMenuItem
        Me.UploadMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UploadFileMenuItemAlt, Me.UploadFolderMenuItemAlt})
        Me.UploadMenuItem.Image = CType(resources.GetObject(StringResolver.DecodeString(-1514398312)), System.Drawing.Image)
        Me.UploadMenuItem.Name = StringResolver.DecodeString(-1514398329)
        Me.UploadMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.UploadMenuItem.Text = StringResolver.DecodeString(-1514398304)
        'UploadFileMenuItemAlt
        Me.UploadFileMenuItemAlt.Name = StringResolver.DecodeString(-1514398371)
        Me.UploadFileMenuItemAlt.Size = New System.Drawing.Size(157, 22)
        Me.UploadFileMenuItemAlt.Text = StringResolver.DecodeString(-1514398352)
        'UploadFolderMenuItemAlt
        Me.UploadFolderMenuItemAlt.Name = StringResolver.DecodeString(-1514398363)
        Me.UploadFolderMenuItemAlt.Size = New System.Drawing.Size(157, 22)
        Me.UploadFolderMenuItemAlt.Text = StringResolver.DecodeString(-1514398406)
        'ToolSeparator5
        Me.ToolSeparator5.Name = StringResolver.DecodeString(-1514398431)
        Me.ToolSeparator5.Size = New System.Drawing.Size(229, 6)
        'OpenInBrowserMenuItem
        Me.OpenInBrowserMenuItem.Image = CType(resources.GetObject(StringResolver.DecodeString(-1514398517)), System.Drawing.Image)
        Me.OpenInBrowserMenuItem.Name = StringResolver.DecodeString(-1514398490)
        Me.OpenInBrowserMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.OpenInBrowserMenuItem.Text = StringResolver.DecodeString(-1514398533)
        'EditLocallyMenuItem
        Me.EditLocallyMenuItem.Name = StringResolver.DecodeString(-1514398559)
        Me.EditLocallyMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.EditLocallyMenuItem.Text = StringResolver.DecodeString(-1514398652)
        'StarredMenuItem
        Me.StarredMenuItem.Name = StringResolver.DecodeString(-1514398614)
        Me.StarredMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.StarredMenuItem.Text = StringResolver.DecodeString(-1514398711)
        'DownloadFileMenuItem
        Me.DownloadFileMenuItem.Image = CType(resources.GetObject(StringResolver.DecodeString(-1514398663)), System.Drawing.Image)
        Me.DownloadFileMenuItem.Name = StringResolver.DecodeString(-1514397731)
        Me.DownloadFileMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.DownloadFileMenuItem.Text = StringResolver.DecodeString(-1514397701)
        'UploadNewVersionMenuItem
        Me.UploadNewVersionMenuItem.Name = StringResolver.DecodeString(-1514397715)
        Me.UploadNewVersionMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.UploadNewVersionMenuItem.Text = StringResolver.DecodeString(-1514397819)
        'RenameFileMenuItem
        Me.RenameFileMenuItem.Name = StringResolver.DecodeString(-1514397791)
        Me.RenameFileMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.RenameFileMenuItem.Text = StringResolver.DecodeString(-1514397873)
        'Separator27
        Me.Separator27.Name = StringResolver.DecodeString(-1514397825)
        Me.Separator27.Size = New System.Drawing.Size(229, 6)
        'ShareMenuItem
        Me.ShareMenuItem.Name = StringResolver.DecodeString(-1514397926)
        Me.ShareMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.ShareMenuItem.Text = StringResolver.DecodeString(-1514397945)
        'ViewSharingMenuItem
        Me.ViewSharingMenuItem.Name = StringResolver.DecodeString(-1514397898)
        Me.ViewSharingMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.ViewSharingMenuItem.Text = StringResolver.DecodeString(-1514396854)
        'Separator53
        Me.Separator53.Name = StringResolver.DecodeString(-1514398007)
        Me.Separator53.Size = New System.Drawing.Size(229, 6)
        'EmailFileMenuItem
        Me.EmailFileMenuItem.Image = CType(resources.GetObject(StringResolver.DecodeString(-1514397964)), System.Drawing.Image)
        Me.EmailFileMenuItem.Name = StringResolver.DecodeString(-1514398069)
        Me.EmailFileMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.EmailFileMenuItem.Text = StringResolver.DecodeString(-1514398036)
        'SendToKindleMenuItem
        Me.SendToKindleMenuItem.Name = StringResolver.DecodeString(-1514398134)
        Me.SendToKindleMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.SendToKindleMenuItem.Text = StringResolver.DecodeString(-1514398112)
        'ToolSeparator3
        Me.ToolSeparator3.Name = StringResolver.DecodeString(-1514398197)
        Me.ToolSeparator3.Size = New System.Drawing.Size(229, 6)
        'ViewFileCollectionsMenuItem
        Me.ViewFileCollectionsMenuItem.Name = StringResolver.DecodeString(-1514398155)
        Me.ViewFileCollectionsMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.ViewFileCollectionsMenuItem.Text = StringResolver.DecodeString(-1514399296)
        'RemoveFromCollectionMenuItem
        Me.RemoveFromCollectionMenuItem.Name = StringResolver.DecodeString(-1514399252)
        Me.RemoveFromCollectionMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.RemoveFromCollectionMenuItem.Text = StringResolver.DecodeString(-1514399304)
        'DeleteFileMenuItem
        Me.DeleteFileMenuItem.Image = CType(resources.GetObject(StringResolver.DecodeString(-1514399400)), System.Drawing.Image)
        Me.DeleteFileMenuItem.Name = StringResolver.DecodeString(-1514399376)
        Me.DeleteFileMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.DeleteFileMenuItem.Text = StringResolver.DecodeString(-1514399470)
        'ToolSeparator2
        Me.ToolSeparator2.Name = StringResolver.DecodeString(-1514399481)
        Me.ToolSeparator2.Size = New System.Drawing.Size(229, 6)
        'DownloadDirectoryListingMenuItem
        Me.DownloadDirectoryListingMenuItem.Name = StringResolver.DecodeString(-1514399455)
        Me.DownloadDirectoryListingMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.DownloadDirectoryListingMenuItem.Text = StringResolver.DecodeString(-1514399503)
        'AdvancedPropertiesMenuItem
        Me.AdvancedPropertiesMenuItem.Name = StringResolver.DecodeString(-1514399594)
        Me.AdvancedPropertiesMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.AdvancedPropertiesMenuItem.Text = StringResolver.DecodeString(-1514399584)
        Me.AdvancedPropertiesMenuItem.Visible = False
        'ToolSeparator4
        Me.ToolSeparator4.Name = StringResolver.DecodeString(-1514399678)
        Me.ToolSeparator4.Size = New System.Drawing.Size(229, 6)
        'SelectMenuItem
        Me.SelectMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AllMenuItem, Me.NoneMenuItem})
        Me.SelectMenuItem.Name = StringResolver.DecodeString(-1514399636)
        Me.SelectMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.SelectMenuItem.Text = StringResolver.DecodeString(-1514399734)
        'AllMenuItem
        Me.AllMenuItem.Name = StringResolver.DecodeString(-1514399737)
        Me.AllMenuItem.Size = New System.Drawing.Size(103, 22)
        Me.AllMenuItem.Text = StringResolver.DecodeString(-1514399710)
        'NoneMenuItem
        Me.NoneMenuItem.Name = StringResolver.DecodeString(-1514398756)
        Me.NoneMenuItem.Size = New System.Drawing.Size(103, 22)
        Me.NoneMenuItem.Text = StringResolver.DecodeString(-1514398728)
        'CopyMenuItem
        Me.CopyMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyNamesMenuItem})
        Me.CopyMenuItem.Image = CType(resources.GetObject(StringResolver.DecodeString(-1514398733)), System.Drawing.Image)
        Me.CopyMenuItem.Name = StringResolver.DecodeString(-1514398827)
        Me.CopyMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.CopyMenuItem.Text = StringResolver.DecodeString(-1514398799)
        'CopyNamesMenuItem
        Me.CopyNamesMenuItem.Name = StringResolver.DecodeString(-1514398804)
        Me.CopyNamesMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.CopyNamesMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.CopyNamesMenuItem.Text = StringResolver.DecodeString(-1514398911)
        'Separator13
        Me.Separator13.Name = StringResolver.DecodeString(-1514398858)
        Me.Separator13.Size = New System.Drawing.Size(229, 6)
        'RefreshDocumentsMenuItem
        Me.RefreshDocumentsMenuItem.Image = CType(resources.GetObject(StringResolver.DecodeString(-1514398959)), System.Drawing.Image)
        Me.RefreshDocumentsMenuItem.Name = StringResolver.DecodeString(-1514398929)
        Me.RefreshDocumentsMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.RefreshDocumentsMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.RefreshDocumentsMenuItem.Text = StringResolver.DecodeString(-1514397023)
        'MainMenu
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenuItem, Me.SearchMenuItem, Me.ToolsMenuItem, Me.ViewMenuItem, Me.HelpMenuItem})
        Me.MainMenu.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu.Name = StringResolver.DecodeString(-1514399033)
        Me.MainMenu.Size = New System.Drawing.Size(762, 24)
        Me.MainMenu.TabIndex = 29
        Me.MainMenu.Text = StringResolver.DecodeString(-1514398997)
        'FileMenuItem
        Me.FileMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SettingsMenuItem, Me.MenuSeparator1, Me.ExitMenuItem})
        Me.FileMenuItem.Name = StringResolver.DecodeString(-1514399076)
        Me.FileMenuItem.Size = New System.Drawing.Size(64, 20)
        Me.FileMenuItem.Text = StringResolver.DecodeString(-1514391260)
        'SettingsMenuItem
        Me.SettingsMenuItem.Image = CType(resources.GetObject(StringResolver.DecodeString(-1514399048)), System.Drawing.Image)
        Me.SettingsMenuItem.Name = StringResolver.DecodeString(-1514399138)
        Me.SettingsMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.SettingsMenuItem.Text = StringResolver.DecodeString(-1514399106)
        'MenuSeparator1
        Me.MenuSeparator1.Name = StringResolver.DecodeString(-1514399136)
        Me.MenuSeparator1.Size = New System.Drawing.Size(149, 6)
        'ExitMenuItem
        Me.ExitMenuItem.Name = StringResolver.DecodeString(-1514399222)
        Me.ExitMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ExitMenuItem.Text = StringResolver.DecodeString(-1514397315)
        'SearchMenuItem
        Me.SearchMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FindMenuItem})
        Me.SearchMenuItem.Name = StringResolver.DecodeString(-1514399178)
        Me.SearchMenuItem.Size = New System.Drawing.Size(54, 20)
        Me.SearchMenuItem.Text = StringResolver.DecodeString(-1514400300)
        'FindMenuItem
        Me.FindMenuItem.Name = StringResolver.DecodeString(-1514400319)
        Me.FindMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.FindMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.FindMenuItem.Text = StringResolver.DecodeString(-1514400275)
        'ToolsMenuItem
        Me.ToolsMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OptionsMenuItem, Me.CheckForNewerVersionMenuItem, Me.ActionSeparator, Me.DecryptFileMenuItem})
        Me.ToolsMenuItem.Name = StringResolver.DecodeString(-1514400360)
        Me.ToolsMenuItem.Size = New System.Drawing.Size(48, 20)
        Me.ToolsMenuItem.Text = StringResolver.DecodeString(-1514400379)
        'OptionsMenuItem
        Me.OptionsMenuItem.Name = StringResolver.DecodeString(-1514400335)
        Me.OptionsMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.OptionsMenuItem.Text = StringResolver.DecodeString(-1514400439)
        'CheckForNewerVersionMenuItem
        Me.CheckForNewerVersionMenuItem.Name = StringResolver.DecodeString(-1514400396)
        Me.CheckForNewerVersionMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.CheckForNewerVersionMenuItem.Text = StringResolver.DecodeString(-1514400503)
        'ActionSeparator
        Me.ActionSeparator.Name = StringResolver.DecodeString(-1514400462)
        Me.ActionSeparator.Size = New System.Drawing.Size(175, 6)
        'DecryptFileMenuItem
        Me.DecryptFileMenuItem.Name = StringResolver.DecodeString(-1514400547)
        Me.DecryptFileMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.DecryptFileMenuItem.Text = StringResolver.DecodeString(-1514400528)
        'ViewMenuItem
        Me.ViewMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewByFileTypeMenuItem, Me.Separator38, Me.ViewLogMenuItem})
        Me.ViewMenuItem.Name = StringResolver.DecodeString(-1514400538)
        Me.ViewMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.ViewMenuItem.Text = StringResolver.DecodeString(-1514400638)
        'ViewByFileTypeMenuItem
        Me.ViewByFileTypeMenuItem.Checked = True
        Me.ViewByFileTypeMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ViewByFileTypeMenuItem.Name = StringResolver.DecodeString(-1514400579)
        Me.ViewByFileTypeMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.ViewByFileTypeMenuItem.Text = StringResolver.DecodeString(-1514400685)
        'Separator38
        Me.Separator38.Name = StringResolver.DecodeString(-1514400644)
        Me.Separator38.Size = New System.Drawing.Size(170, 6)
        'ViewLogMenuItem
        Me.ViewLogMenuItem.Name = StringResolver.DecodeString(-1514400665)
        Me.ViewLogMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F4
        Me.ViewLogMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.ViewLogMenuItem.Text = StringResolver.DecodeString(-1514400762)
        'HelpMenuItem
        Me.HelpMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpAndSupportMenuItem, Me.ExtraSeparator, Me.ContactUsMenuItem, Me.Separator31, Me.AboutMenuItem})
        Me.HelpMenuItem.Name = StringResolver.DecodeString(-1514400720)
        Me.HelpMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpMenuItem.Text = StringResolver.DecodeString(-1514399780)
        'HelpAndSupportMenuItem
        Me.HelpAndSupportMenuItem.Name = StringResolver.DecodeString(-1514399785)
        Me.HelpAndSupportMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.HelpAndSupportMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.HelpAndSupportMenuItem.Text = StringResolver.DecodeString(-1514399763)
        'ExtraSeparator
        Me.ExtraSeparator.Name = StringResolver.DecodeString(-1514399849)
        Me.ExtraSeparator.Size = New System.Drawing.Size(210, 6)
        'ContactUsMenuItem
        Me.ContactUsMenuItem.Name = StringResolver.DecodeString(-1514399823)
        Me.ContactUsMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.ContactUsMenuItem.Text = StringResolver.DecodeString(-1514399923)
        'Separator31
        Me.Separator31.Name = StringResolver.DecodeString(-1514399890)
        Me.Separator31.Size = New System.Drawing.Size(210, 6)
        'AboutMenuItem
        Me.AboutMenuItem.Name = StringResolver.DecodeString(-1514399991)
        Me.AboutMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.AboutMenuItem.Text = StringResolver.DecodeString(-1514399946)
        'MainToolStrip
        Me.MainToolStrip.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MainToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RefreshButton, Me.ToolSeparator1, Me.UploadDropDownButton, Me.DownloadButton})
        Me.MainToolStrip.Location = New System.Drawing.Point(3, 227)
        Me.MainToolStrip.Name = StringResolver.DecodeString(-1514399963)
        Me.MainToolStrip.Size = New System.Drawing.Size(532, 25)
        Me.MainToolStrip.TabIndex = 31
        Me.MainToolStrip.Text = StringResolver.DecodeString(-1514399963)
        'RefreshButton
        Me.RefreshButton.Image = CType(resources.GetObject(StringResolver.DecodeString(-1514400042)), System.Drawing.Image)
        Me.RefreshButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RefreshButton.Name = StringResolver.DecodeString(-1514400023)
        Me.RefreshButton.Size = New System.Drawing.Size(104, 22)
        Me.RefreshButton.Text = StringResolver.DecodeString(-1514400106)
        'ToolSeparator1
        Me.ToolSeparator1.Name = StringResolver.DecodeString(-1514400068)
        Me.ToolSeparator1.Size = New System.Drawing.Size(6, 25)
        'UploadDropDownButton
        Me.UploadDropDownButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UploadFileMenuItem, Me.UploadFolderMenuItem})
        Me.UploadDropDownButton.Image = CType(resources.GetObject(StringResolver.DecodeString(-1514400090)), System.Drawing.Image)
        Me.UploadDropDownButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.UploadDropDownButton.Name = StringResolver.DecodeString(-1514400144)
        Me.UploadDropDownButton.Size = New System.Drawing.Size(74, 22)
        Me.UploadDropDownButton.Text = StringResolver.DecodeString(-1514398304)
        'UploadFileMenuItem
        Me.UploadFileMenuItem.Name = StringResolver.DecodeString(-1514400236)
        Me.UploadFileMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.UploadFileMenuItem.Text = StringResolver.DecodeString(-1514398352)
        Me.UploadFileMenuItem.ToolTipText = StringResolver.DecodeString(-1514400202)
        'UploadFolderMenuItem
        Me.UploadFolderMenuItem.Name = StringResolver.DecodeString(-1514401343)
        Me.UploadFolderMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.UploadFolderMenuItem.Text = StringResolver.DecodeString(-1514398406)
        Me.UploadFolderMenuItem.ToolTipText = StringResolver.DecodeString(-1514401307)
        'DownloadButton
        Me.DownloadButton.Enabled = False
        Me.DownloadButton.Image = CType(resources.GetObject(StringResolver.DecodeString(-1514401365)), System.Drawing.Image)
        Me.DownloadButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DownloadButton.Name = StringResolver.DecodeString(-1514401457)
        Me.DownloadButton.Size = New System.Drawing.Size(81, 22)
        Me.DownloadButton.Text = StringResolver.DecodeString(-1514401427)
        'MainSplitter
        Me.MainSplitter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainSplitter.Location = New System.Drawing.Point(0, 24)
        Me.MainSplitter.Name = StringResolver.DecodeString(-1514401508)
        'MainSplitter.Panel1
        Me.MainSplitter.Panel1.Controls.Add(Me.FileTree)
        Me.MainSplitter.Panel1.Controls.Add(Me.ContentPanel)
        'MainSplitter.Panel2
        Me.MainSplitter.Panel2.Controls.Add(Me.TabControl)
        Me.MainSplitter.Size = New System.Drawing.Size(762, 281)
        Me.MainSplitter.SplitterDistance = 212
        Me.MainSplitter.TabIndex = 32
        'ContentPanel
        Me.ContentPanel.Controls.Add(Me.EmailPictureBox)
        Me.ContentPanel.Controls.Add(Me.FacebookPictureBox)
        Me.ContentPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ContentPanel.Location = New System.Drawing.Point(0, 249)
        Me.ContentPanel.Name = StringResolver.DecodeString(-1514401534)
        Me.ContentPanel.Size = New System.Drawing.Size(212, 32)
        Me.ContentPanel.TabIndex = 26
        'EmailPictureBox
        Me.EmailPictureBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.EmailPictureBox.Image = CType(resources.GetObject(StringResolver.DecodeString(-1514401473)), System.Drawing.Image)
        Me.EmailPictureBox.Location = New System.Drawing.Point(36, 8)
        Me.EmailPictureBox.Name = StringResolver.DecodeString(-1514401573)
        Me.EmailPictureBox.Size = New System.Drawing.Size(18, 18)
        Me.EmailPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.EmailPictureBox.TabIndex = 1
        Me.EmailPictureBox.TabStop = False
        Me.ToolTip.SetToolTip(Me.EmailPictureBox, StringResolver.DecodeString(-1514401599))
        'FacebookPictureBox
        Me.FacebookPictureBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FacebookPictureBox.Image = CType(resources.GetObject(StringResolver.DecodeString(-1514401551)), System.Drawing.Image)
        Me.FacebookPictureBox.Location = New System.Drawing.Point(12, 8)
        Me.FacebookPictureBox.Name = StringResolver.DecodeString(-1514401648)
        Me.FacebookPictureBox.Size = New System.Drawing.Size(18, 18)
        Me.FacebookPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.FacebookPictureBox.TabIndex = 0
        Me.FacebookPictureBox.TabStop = False
        Me.ToolTip.SetToolTip(Me.FacebookPictureBox, StringResolver.DecodeString(-1514401607))
        'TabControl
        Me.TabControl.Controls.Add(Me.TabPage)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.Location = New System.Drawing.Point(0, 0)
        Me.TabControl.Name = StringResolver.DecodeString(-1514401627)
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(546, 281)
        Me.TabControl.TabIndex = 34
        'TabPage
        Me.TabPage.Controls.Add(Me.ItemList)
        Me.TabPage.Controls.Add(Me.TreePanel)
        Me.TabPage.Controls.Add(Me.MainToolStrip)
        Me.TabPage.Location = New System.Drawing.Point(4, 22)
        Me.TabPage.Name = StringResolver.DecodeString(-1514401705)
        Me.TabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage.Size = New System.Drawing.Size(538, 255)
        Me.TabPage.TabIndex = 0
        Me.TabPage.Text = StringResolver.DecodeString(-1514395944)
        Me.TabPage.UseVisualStyleBackColor = True
        'TreePanel
        Me.TreePanel.Controls.Add(Me.CurrentDirectoryLabel)
        Me.TreePanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.TreePanel.Location = New System.Drawing.Point(3, 3)
        Me.TreePanel.Name = StringResolver.DecodeString(-1514401722)
        Me.TreePanel.Size = New System.Drawing.Size(532, 38)
        Me.TreePanel.TabIndex = 22
        'CurrentDirectoryLabel
        Me.CurrentDirectoryLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentDirectoryLabel.AutoEllipsis = True
        Me.CurrentDirectoryLabel.Location = New System.Drawing.Point(6, 12)
        Me.CurrentDirectoryLabel.Name = StringResolver.DecodeString(-1514401677)
        Me.CurrentDirectoryLabel.Size = New System.Drawing.Size(416, 13)
        Me.CurrentDirectoryLabel.TabIndex = 0
        Me.CurrentDirectoryLabel.Text = StringResolver.DecodeString(-1514401761)
        'SearchPanel
        Me.SearchPanel.Controls.Add(Me.CloseSearchPictureBox)
        Me.SearchPanel.Controls.Add(Me.SearchContentsCheckBox)
        Me.SearchPanel.Controls.Add(Me.SearchButton)
        Me.SearchPanel.Controls.Add(Me.SearchTextBox)
        Me.SearchPanel.Controls.Add(Me.SearchLabel)
        Me.SearchPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SearchPanel.Location = New System.Drawing.Point(0, 305)
        Me.SearchPanel.Name = StringResolver.DecodeString(-1514401769)
        Me.SearchPanel.Size = New System.Drawing.Size(762, 45)
        Me.SearchPanel.TabIndex = 33
        Me.SearchPanel.Visible = False
        'CloseSearchPictureBox
        Me.CloseSearchPictureBox.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.CloseSearchPictureBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CloseSearchPictureBox.Image = CType(resources.GetObject(StringResolver.DecodeString(-1514401735)), System.Drawing.Image)
        Me.CloseSearchPictureBox.Location = New System.Drawing.Point(737, 12)
        Me.CloseSearchPictureBox.Name = StringResolver.DecodeString(-1514400805)
        Me.CloseSearchPictureBox.Size = New System.Drawing.Size(22, 19)
        Me.CloseSearchPictureBox.TabIndex = 34
        Me.CloseSearchPictureBox.TabStop = False
        Me.ToolTip.SetToolTip(Me.CloseSearchPictureBox, StringResolver.DecodeString(-1514400825))
        'SearchContentsCheckBox
        Me.SearchContentsCheckBox.AutoSize = True
        Me.SearchContentsCheckBox.Location = New System.Drawing.Point(416, 14)
        Me.SearchContentsCheckBox.Name = StringResolver.DecodeString(-1514400799)
        Me.SearchContentsCheckBox.Size = New System.Drawing.Size(125, 17)
        Me.SearchContentsCheckBox.TabIndex = 34
        Me.SearchContentsCheckBox.Text = StringResolver.DecodeString(-1514400894)
        Me.SearchContentsCheckBox.UseVisualStyleBackColor = True
        'SearchButton
        Me.SearchButton.Location = New System.Drawing.Point(335, 10)
        Me.SearchButton.Name = StringResolver.DecodeString(-1514400850)
        Me.SearchButton.Size = New System.Drawing.Size(75, 23)
        Me.SearchButton.TabIndex = 34
        Me.SearchButton.Text = StringResolver.DecodeString(-1514400300)
        Me.SearchButton.UseVisualStyleBackColor = True
        'SearchTextBox
        Me.SearchTextBox.Location = New System.Drawing.Point(79, 12)
        Me.SearchTextBox.Name = StringResolver.DecodeString(-1514400943)
        Me.SearchTextBox.Size = New System.Drawing.Size(250, 21)
        Me.SearchTextBox.TabIndex = 34
        'SearchLabel
        Me.SearchLabel.AutoSize = True
        Me.SearchLabel.Location = New System.Drawing.Point(12, 15)
        Me.SearchLabel.Name = StringResolver.DecodeString(-1514392405)
        Me.SearchLabel.Size = New System.Drawing.Size(61, 13)
        Me.SearchLabel.TabIndex = 0
        Me.SearchLabel.Text = StringResolver.DecodeString(-1514400904)
        'CloseLogPanelPictureBox
        Me.CloseLogPanelPictureBox.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.CloseLogPanelPictureBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CloseLogPanelPictureBox.Image = CType(resources.GetObject(StringResolver.DecodeString(-1514400918)), System.Drawing.Image)
        Me.CloseLogPanelPictureBox.Location = New System.Drawing.Point(12, 6)
        Me.CloseLogPanelPictureBox.Name = StringResolver.DecodeString(-1514401010)
        Me.CloseLogPanelPictureBox.Size = New System.Drawing.Size(22, 19)
        Me.CloseLogPanelPictureBox.TabIndex = 35
        Me.CloseLogPanelPictureBox.TabStop = False
        Me.ToolTip.SetToolTip(Me.CloseLogPanelPictureBox, StringResolver.DecodeString(-1514400980))
        'StatusStrip
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusStripLabel})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 450)
        Me.StatusStrip.Name = StringResolver.DecodeString(-1514401069)
        Me.StatusStrip.Size = New System.Drawing.Size(762, 22)
        Me.StatusStrip.TabIndex = 34
        Me.StatusStrip.Text = StringResolver.DecodeString(-1514401069)
        'StatusStripLabel
        Me.StatusStripLabel.Name = StringResolver.DecodeString(-1514401082)
        Me.StatusStripLabel.Size = New System.Drawing.Size(747, 17)
        Me.StatusStripLabel.Spring = True
        Me.StatusStripLabel.Text = StringResolver.DecodeString(-1514391260)
        Me.StatusStripLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'SearchTabContextMenu
        Me.SearchTabContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CloseTabMenuItem, Me.CloseAllTabsMenuItem})
        Me.SearchTabContextMenu.Name = StringResolver.DecodeString(-1514401054)
        Me.SearchTabContextMenu.Size = New System.Drawing.Size(149, 48)
        'CloseTabMenuItem
        Me.CloseTabMenuItem.Name = StringResolver.DecodeString(-1514401150)
        Me.CloseTabMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.CloseTabMenuItem.Text = StringResolver.DecodeString(-1514401118)
        'CloseAllTabsMenuItem
        Me.CloseAllTabsMenuItem.Name = StringResolver.DecodeString(-1514401198)
        Me.CloseAllTabsMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.CloseAllTabsMenuItem.Text = StringResolver.DecodeString(-1514401162)
        'SearchResultsContextMenu
        Me.SearchResultsContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SearchResultOpenInBrowserMenuItem, Me.DownloadMenuItem, Me.Separator45, Me.SearchShareMenuItem, Me.SearchViewSharingMenuItem, Me.Separator49, Me.ViewCollectionsMenuItem, Me.Separator58, Me.CloudFileNotesMenuItem, Me.Separator51, Me.SearchDeleteFileMenuItem})
        Me.SearchResultsContextMenu.Name = StringResolver.DecodeString(-1514401253)
        Me.SearchResultsContextMenu.Size = New System.Drawing.Size(180, 182)
        'SearchResultOpenInBrowserMenuItem
        Me.SearchResultOpenInBrowserMenuItem.Image = CType(resources.GetObject(StringResolver.DecodeString(-1514401217)), System.Drawing.Image)
        Me.SearchResultOpenInBrowserMenuItem.Name = StringResolver.DecodeString(-1514402362)
        Me.SearchResultOpenInBrowserMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.SearchResultOpenInBrowserMenuItem.Text = StringResolver.DecodeString(-1514402409)
        'DownloadMenuItem
        Me.DownloadMenuItem.Image = CType(resources.GetObject(StringResolver.DecodeString(-1514402384)), System.Drawing.Image)
        Me.DownloadMenuItem.Name = StringResolver.DecodeString(-1514402474)
        Me.DownloadMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.DownloadMenuItem.Text = StringResolver.DecodeString(-1514397701)
        'Separator45
        Me.Separator45.Name = StringResolver.DecodeString(-1514402442)
        Me.Separator45.Size = New System.Drawing.Size(176, 6)
        'SearchShareMenuItem
        Me.SearchShareMenuItem.Name = StringResolver.DecodeString(-1514402543)
        Me.SearchShareMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.SearchShareMenuItem.Text = StringResolver.DecodeString(-1514397945)
        'SearchViewSharingMenuItem
        Me.SearchViewSharingMenuItem.Name = StringResolver.DecodeString(-1514402508)
        Me.SearchViewSharingMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.SearchViewSharingMenuItem.Text = StringResolver.DecodeString(-1514396854)
        'Separator49
        Me.Separator49.Name = StringResolver.DecodeString(-1514402611)
        Me.Separator49.Size = New System.Drawing.Size(176, 6)
        'ViewCollectionsMenuItem
        Me.ViewCollectionsMenuItem.Name = StringResolver.DecodeString(-1514402584)
        Me.ViewCollectionsMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.ViewCollectionsMenuItem.Text = StringResolver.DecodeString(-1514399296)
        'Separator58
        Me.Separator58.Name = StringResolver.DecodeString(-1514402673)
        Me.Separator58.Size = New System.Drawing.Size(176, 6)
        'CloudFileNotesMenuItem
        Me.CloudFileNotesMenuItem.Image = CType(resources.GetObject(StringResolver.DecodeString(-1514402646)), System.Drawing.Image)
        Me.CloudFileNotesMenuItem.Name = StringResolver.DecodeString(-1514402746)
        Me.CloudFileNotesMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.CloudFileNotesMenuItem.Text = StringResolver.DecodeString(-1514402788)
        'Separator51
        Me.Separator51.Name = StringResolver.DecodeString(-1514402810)
        Me.Separator51.Size = New System.Drawing.Size(176, 6)
        'SearchDeleteFileMenuItem
        Me.SearchDeleteFileMenuItem.Image = CType(resources.GetObject(StringResolver.DecodeString(-1514402783)), System.Drawing.Image)
        Me.SearchDeleteFileMenuItem.Name = StringResolver.DecodeString(-1514401793)
        Me.SearchDeleteFileMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.SearchDeleteFileMenuItem.Text = StringResolver.DecodeString(-1514399470)
        'LogPanel
        Me.LogPanel.Controls.Add(Me.Panel42)
        Me.LogPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LogPanel.Location = New System.Drawing.Point(0, 350)
        Me.LogPanel.Name = StringResolver.DecodeString(-1514401897)
        Me.LogPanel.Size = New System.Drawing.Size(762, 100)
        Me.LogPanel.TabIndex = 35
        Me.LogPanel.Visible = False
        'Panel42
        Me.Panel42.Controls.Add(Me.LogTextBox)
        Me.Panel42.Controls.Add(Me.Panel43)
        Me.Panel42.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel42.Location = New System.Drawing.Point(0, 0)
        Me.Panel42.Name = StringResolver.DecodeString(-1514401914)
        Me.Panel42.Size = New System.Drawing.Size(762, 100)
        Me.Panel42.TabIndex = 1
        'LogTextBox
        Me.LogTextBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LogTextBox.Location = New System.Drawing.Point(0, 0)
        Me.LogTextBox.Multiline = True
        Me.LogTextBox.Name = StringResolver.DecodeString(-1514401869)
        Me.LogTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.LogTextBox.Size = New System.Drawing.Size(725, 100)
        Me.LogTextBox.TabIndex = 0
        'Panel43
        Me.Panel43.Controls.Add(Me.CloseLogPanelPictureBox)
        Me.Panel43.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel43.Location = New System.Drawing.Point(725, 0)
        Me.Panel43.Name = StringResolver.DecodeString(-1514401884)
        Me.Panel43.Size = New System.Drawing.Size(37, 100)
        Me.Panel43.TabIndex = 1
        'OpenFileDialog
        Me.OpenFileDialog.FileName = StringResolver.DecodeString(-1514392976)
        'MainForm
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(762, 472)
        Me.Controls.Add(Me.MainSplitter)
        Me.Controls.Add(Me.SearchPanel)
        Me.Controls.Add(Me.MainMenu)
        Me.Controls.Add(Me.LogPanel)
        Me.Controls.Add(Me.StatusStrip)
        Me.Font = New System.Drawing.Font(StringResolver.DecodeString(-1514392368), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject(StringResolver.DecodeString(-1514391612)), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(451, 268)
        Me.Name = StringResolver.DecodeString(-1514401967)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = StringResolver.DecodeString(-1514391260)
        Me.TrayMenu.ResumeLayout(False)
        Me.FolderContextMenu.ResumeLayout(False)
        Me.ItemContextMenu.ResumeLayout(False)
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        Me.MainToolStrip.ResumeLayout(False)
        Me.MainToolStrip.PerformLayout()
        Me.MainSplitter.Panel1.ResumeLayout(False)
        Me.MainSplitter.Panel2.ResumeLayout(False)
        CType(Me.MainSplitter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainSplitter.ResumeLayout(False)
        Me.ContentPanel.ResumeLayout(False)
        CType(Me.EmailPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FacebookPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage.ResumeLayout(False)
        Me.TabPage.PerformLayout()
        Me.TreePanel.ResumeLayout(False)
        Me.SearchPanel.ResumeLayout(False)
        Me.SearchPanel.PerformLayout()
        CType(Me.CloseSearchPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CloseLogPanelPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.SearchTabContextMenu.ResumeLayout(False)
        Me.SearchResultsContextMenu.ResumeLayout(False)
        Me.LogPanel.ResumeLayout(False)
        Me.Panel42.ResumeLayout(False)
        Me.Panel42.PerformLayout()
        Me.Panel43.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
