Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Private _components As System.ComponentModel.IContainer

    Friend WithEvents TrayIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents TrayMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents OpenFolderItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NewFolderItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FolderContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MenuItem03 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem01 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FolderMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FolderMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separator25 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem23 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem26 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separator02 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PropertiesItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separator04 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem05 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MiddleColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents PathColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents ItemContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ExportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ListMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditLocallyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem07 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem55 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReloadMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separator27 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem22 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem24 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separator53 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EmailFileMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem54 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DetailsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingsItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ListMenuItem19 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem39 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem40 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem41 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem06 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents FileMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OpenMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RenameMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem28 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem29 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExtraMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActionSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExtraMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem35 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem37 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separator38 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExtraMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SortByNameItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewFileItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExtraSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem30 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separator31 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SortBySizeItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents OpenButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ViewDropDown As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ViewMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SortMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents MainSplitter As System.Windows.Forms.SplitContainer
    Friend WithEvents ContentPanel As System.Windows.Forms.Panel
    Friend WithEvents EmailPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents FacebookPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents TabControl15 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage16 As System.Windows.Forms.TabPage
    Friend WithEvents TreePanel As System.Windows.Forms.Panel
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents ButtonPanel As System.Windows.Forms.Panel
    Friend WithEvents LogoBox As System.Windows.Forms.PictureBox
    Friend WithEvents HiddenCheck As System.Windows.Forms.CheckBox
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents PathTextBox As System.Windows.Forms.TextBox
    Friend WithEvents HintLabel As System.Windows.Forms.Label
    Friend WithEvents HintTip As System.Windows.Forms.ToolTip
    Friend WithEvents PictureBox44 As System.Windows.Forms.PictureBox
    Friend WithEvents StatusStrip09 As System.Windows.Forms.StatusStrip
    Friend WithEvents StatusLabel10 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ContextMenu17 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MenuItem18 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem19 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenu20 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MenuItem21 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem46 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separator45 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem47 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem48 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separator49 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem50 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separator58 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CloudFileNotesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separator51 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem52 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel33 As System.Windows.Forms.Panel
    Friend WithEvents Panel42 As System.Windows.Forms.Panel
    Friend WithEvents TextBox34 As System.Windows.Forms.TextBox
    Friend WithEvents Panel43 As System.Windows.Forms.Panel
    Friend WithEvents OpenFileDialog56 As System.Windows.Forms.OpenFileDialog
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
        Me.OpenFolderItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.NewFolderItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FileTree = New System.Windows.Forms.TreeView
        Me.FolderContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.MenuItem03 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem01 = New System.Windows.Forms.ToolStripMenuItem
        Me.FolderMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.FolderMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.Separator25 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItem23 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem26 = New System.Windows.Forms.ToolStripMenuItem
        Me.Separator02 = New System.Windows.Forms.ToolStripSeparator
        Me.PropertiesItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Separator04 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItem05 = New System.Windows.Forms.ToolStripMenuItem
        Me.ItemList = New System.Windows.Forms.ListView
        Me.NameColumn = New System.Windows.Forms.ColumnHeader
        Me.MiddleColumn = New System.Windows.Forms.ColumnHeader
        Me.PathColumn = New System.Windows.Forms.ColumnHeader
        Me.ItemContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.ExportMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CopyMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.ListMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.EditLocallyMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem07 = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem55 = New System.Windows.Forms.ToolStripMenuItem
        Me.ReloadMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Separator27 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItem22 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem24 = New System.Windows.Forms.ToolStripMenuItem
        Me.Separator53 = New System.Windows.Forms.ToolStripSeparator
        Me.EmailFileMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem54 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.DetailsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SettingsItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem14 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ListMenuItem19 = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItem39 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem40 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem41 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem11 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem12 = New System.Windows.Forms.ToolStripMenuItem
        Me.Separator13 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItem06 = New System.Windows.Forms.ToolStripMenuItem
        Me.MainMenu = New System.Windows.Forms.MenuStrip
        Me.FileMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.OpenMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RenameMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem28 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem29 = New System.Windows.Forms.ToolStripMenuItem
        Me.ExtraMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ActionSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.ExtraMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem35 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem37 = New System.Windows.Forms.ToolStripMenuItem
        Me.Separator38 = New System.Windows.Forms.ToolStripSeparator
        Me.ExtraMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.SortByNameItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewFileItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExtraSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItem30 = New System.Windows.Forms.ToolStripMenuItem
        Me.Separator31 = New System.Windows.Forms.ToolStripSeparator
        Me.SortBySizeItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MainToolStrip = New System.Windows.Forms.ToolStrip
        Me.OpenButton = New System.Windows.Forms.ToolStripButton
        Me.ToolSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ViewDropDown = New System.Windows.Forms.ToolStripDropDownButton
        Me.ViewMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SortMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveButton = New System.Windows.Forms.ToolStripButton
        Me.MainSplitter = New System.Windows.Forms.SplitContainer
        Me.ContentPanel = New System.Windows.Forms.Panel
        Me.EmailPictureBox = New System.Windows.Forms.PictureBox
        Me.FacebookPictureBox = New System.Windows.Forms.PictureBox
        Me.TabControl15 = New System.Windows.Forms.TabControl
        Me.TabPage16 = New System.Windows.Forms.TabPage
        Me.TreePanel = New System.Windows.Forms.Panel
        Me.StatusLabel = New System.Windows.Forms.Label
        Me.ButtonPanel = New System.Windows.Forms.Panel
        Me.LogoBox = New System.Windows.Forms.PictureBox
        Me.HiddenCheck = New System.Windows.Forms.CheckBox
        Me.CloseButton = New System.Windows.Forms.Button
        Me.PathTextBox = New System.Windows.Forms.TextBox
        Me.HintLabel = New System.Windows.Forms.Label
        Me.HintTip = New System.Windows.Forms.ToolTip(Me._components)
        Me.PictureBox44 = New System.Windows.Forms.PictureBox
        Me.StatusStrip09 = New System.Windows.Forms.StatusStrip
        Me.StatusLabel10 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ContextMenu17 = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.MenuItem18 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem19 = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextMenu20 = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.MenuItem21 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem46 = New System.Windows.Forms.ToolStripMenuItem
        Me.Separator45 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItem47 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem48 = New System.Windows.Forms.ToolStripMenuItem
        Me.Separator49 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItem50 = New System.Windows.Forms.ToolStripMenuItem
        Me.Separator58 = New System.Windows.Forms.ToolStripSeparator
        Me.CloudFileNotesMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Separator51 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItem52 = New System.Windows.Forms.ToolStripMenuItem
        Me.Panel33 = New System.Windows.Forms.Panel
        Me.Panel42 = New System.Windows.Forms.Panel
        Me.TextBox34 = New System.Windows.Forms.TextBox
        Me.Panel43 = New System.Windows.Forms.Panel
        Me.OpenFileDialog56 = New System.Windows.Forms.OpenFileDialog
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
        Me.TabControl15.SuspendLayout()
        Me.TabPage16.SuspendLayout()
        Me.TreePanel.SuspendLayout()
        Me.ButtonPanel.SuspendLayout()
        CType(Me.LogoBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox44, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip09.SuspendLayout()
        Me.ContextMenu17.SuspendLayout()
        Me.ContextMenu20.SuspendLayout()
        Me.Panel33.SuspendLayout()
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
        Me.TrayMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenFolderItem, Me.ToolSeparator6, Me.NewFolderItem})
        Me.TrayMenu.Name = StringResolver.DecodeString(-1514397186)
        Me.TrayMenu.Size = New System.Drawing.Size(114, 54)
        'OpenFolderItem
        Me.OpenFolderItem.Name = StringResolver.DecodeString(-1514397287)
        Me.OpenFolderItem.Size = New System.Drawing.Size(113, 22)
        Me.OpenFolderItem.Text = StringResolver.DecodeString(-1514397256)
        'ToolSeparator6
        Me.ToolSeparator6.Name = StringResolver.DecodeString(-1514397258)
        Me.ToolSeparator6.Size = New System.Drawing.Size(110, 6)
        'NewFolderItem
        Me.NewFolderItem.Name = StringResolver.DecodeString(-1514397360)
        Me.NewFolderItem.Size = New System.Drawing.Size(113, 22)
        Me.NewFolderItem.Text = StringResolver.DecodeString(-1514397315)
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
        Me.FolderContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem03, Me.MenuItem01, Me.FolderMenuItem3, Me.FolderMenuItem4, Me.Separator25, Me.MenuItem23, Me.MenuItem26, Me.Separator02, Me.PropertiesItem, Me.Separator04, Me.MenuItem05})
        Me.FolderContextMenu.Name = StringResolver.DecodeString(-1514397336)
        Me.FolderContextMenu.Size = New System.Drawing.Size(208, 198)
        'MenuItem03
        Me.MenuItem03.Image = CType(resources.GetObject(StringResolver.DecodeString(-1514397418)), System.Drawing.Image)
        Me.MenuItem03.Name = StringResolver.DecodeString(-1514397407)
        Me.MenuItem03.Size = New System.Drawing.Size(207, 22)
        Me.MenuItem03.Text = StringResolver.DecodeString(-1514397498)
        'MenuItem01
        Me.MenuItem01.Name = StringResolver.DecodeString(-1514397458)
        Me.MenuItem01.Size = New System.Drawing.Size(207, 22)
        Me.MenuItem01.Text = StringResolver.DecodeString(-1514397562)
        'FolderMenuItem3
        Me.FolderMenuItem3.Name = StringResolver.DecodeString(-1514397535)
        Me.FolderMenuItem3.Size = New System.Drawing.Size(207, 22)
        Me.FolderMenuItem3.Text = StringResolver.DecodeString(-1514397575)
        'FolderMenuItem4
        Me.FolderMenuItem4.Name = StringResolver.DecodeString(-1514397596)
        Me.FolderMenuItem4.Size = New System.Drawing.Size(207, 22)
        Me.FolderMenuItem4.Text = StringResolver.DecodeString(-1514397647)
        'Separator25
        Me.Separator25.Name = StringResolver.DecodeString(-1514396718)
        Me.Separator25.Size = New System.Drawing.Size(204, 6)
        'MenuItem23
        Me.MenuItem23.Name = StringResolver.DecodeString(-1514396676)
        Me.MenuItem23.Size = New System.Drawing.Size(207, 22)
        Me.MenuItem23.Text = StringResolver.DecodeString(-1514396781)
        'MenuItem26
        Me.MenuItem26.Name = StringResolver.DecodeString(-1514396739)
        Me.MenuItem26.Size = New System.Drawing.Size(207, 22)
        Me.MenuItem26.Text = StringResolver.DecodeString(-1514396854)
        'Separator02
        Me.Separator02.Name = StringResolver.DecodeString(-1514396816)
        Me.Separator02.Size = New System.Drawing.Size(204, 6)
        'PropertiesItem
        Me.PropertiesItem.Image = CType(resources.GetObject(StringResolver.DecodeString(-1514396901)), System.Drawing.Image)
        Me.PropertiesItem.Name = StringResolver.DecodeString(-1514396887)
        Me.PropertiesItem.Size = New System.Drawing.Size(207, 22)
        Me.PropertiesItem.Text = StringResolver.DecodeString(-1514396991)
        'Separator04
        Me.Separator04.Name = StringResolver.DecodeString(-1514396948)
        Me.Separator04.Size = New System.Drawing.Size(204, 6)
        'MenuItem05
        Me.MenuItem05.Name = StringResolver.DecodeString(-1514397033)
        Me.MenuItem05.Size = New System.Drawing.Size(207, 22)
        Me.MenuItem05.Text = StringResolver.DecodeString(-1514397023)
        'ItemList
        Me.ItemList.AllowDrop = True
        Me.ItemList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.NameColumn, Me.MiddleColumn, Me.PathColumn})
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
        'MiddleColumn
        Me.MiddleColumn.Text = StringResolver.DecodeString(-1514398245)
        Me.MiddleColumn.Width = 172
        'PathColumn
        Me.PathColumn.Text = StringResolver.DecodeString(-1514398257)
        Me.PathColumn.Width = 120
        'ItemContextMenu
        Me.ItemContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportMenuItem, Me.ToolSeparator5, Me.ListMenuItem2, Me.EditLocallyMenuItem, Me.MenuItem07, Me.HelpMenuItem, Me.MenuItem55, Me.ReloadMenuItem, Me.Separator27, Me.MenuItem22, Me.MenuItem24, Me.Separator53, Me.EmailFileMenuItem, Me.MenuItem54, Me.ToolSeparator3, Me.DetailsMenuItem, Me.SettingsItem, Me.MenuItem14, Me.ToolSeparator2, Me.ListMenuItem19, Me.AboutMenuItem, Me.ToolSeparator4, Me.MenuItem39, Me.MenuItem11, Me.Separator13, Me.MenuItem06})
        Me.ItemContextMenu.Name = StringResolver.DecodeString(-1514398224)
        Me.ItemContextMenu.Size = New System.Drawing.Size(233, 486)
        'ExportMenuItem
        Me.ExportMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitMenuItem, Me.CopyMenuItem})
        Me.ExportMenuItem.Image = CType(resources.GetObject(StringResolver.DecodeString(-1514398312)), System.Drawing.Image)
        Me.ExportMenuItem.Name = StringResolver.DecodeString(-1514398329)
        Me.ExportMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.ExportMenuItem.Text = StringResolver.DecodeString(-1514398304)
        'ExitMenuItem
        Me.ExitMenuItem.Name = StringResolver.DecodeString(-1514398371)
        Me.ExitMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.ExitMenuItem.Text = StringResolver.DecodeString(-1514398352)
        'CopyMenuItem
        Me.CopyMenuItem.Name = StringResolver.DecodeString(-1514398363)
        Me.CopyMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.CopyMenuItem.Text = StringResolver.DecodeString(-1514398406)
        'ToolSeparator5
        Me.ToolSeparator5.Name = StringResolver.DecodeString(-1514398431)
        Me.ToolSeparator5.Size = New System.Drawing.Size(229, 6)
        'ListMenuItem2
        Me.ListMenuItem2.Image = CType(resources.GetObject(StringResolver.DecodeString(-1514398517)), System.Drawing.Image)
        Me.ListMenuItem2.Name = StringResolver.DecodeString(-1514398490)
        Me.ListMenuItem2.Size = New System.Drawing.Size(232, 22)
        Me.ListMenuItem2.Text = StringResolver.DecodeString(-1514398533)
        'EditLocallyMenuItem
        Me.EditLocallyMenuItem.Name = StringResolver.DecodeString(-1514398559)
        Me.EditLocallyMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.EditLocallyMenuItem.Text = StringResolver.DecodeString(-1514398652)
        'MenuItem07
        Me.MenuItem07.Name = StringResolver.DecodeString(-1514398614)
        Me.MenuItem07.Size = New System.Drawing.Size(232, 22)
        Me.MenuItem07.Text = StringResolver.DecodeString(-1514398711)
        'HelpMenuItem
        Me.HelpMenuItem.Image = CType(resources.GetObject(StringResolver.DecodeString(-1514398663)), System.Drawing.Image)
        Me.HelpMenuItem.Name = StringResolver.DecodeString(-1514397731)
        Me.HelpMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.HelpMenuItem.Text = StringResolver.DecodeString(-1514397701)
        'MenuItem55
        Me.MenuItem55.Name = StringResolver.DecodeString(-1514397715)
        Me.MenuItem55.Size = New System.Drawing.Size(232, 22)
        Me.MenuItem55.Text = StringResolver.DecodeString(-1514397819)
        'ReloadMenuItem
        Me.ReloadMenuItem.Name = StringResolver.DecodeString(-1514397791)
        Me.ReloadMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.ReloadMenuItem.Text = StringResolver.DecodeString(-1514397873)
        'Separator27
        Me.Separator27.Name = StringResolver.DecodeString(-1514397825)
        Me.Separator27.Size = New System.Drawing.Size(229, 6)
        'MenuItem22
        Me.MenuItem22.Name = StringResolver.DecodeString(-1514397926)
        Me.MenuItem22.Size = New System.Drawing.Size(232, 22)
        Me.MenuItem22.Text = StringResolver.DecodeString(-1514397945)
        'MenuItem24
        Me.MenuItem24.Name = StringResolver.DecodeString(-1514397898)
        Me.MenuItem24.Size = New System.Drawing.Size(232, 22)
        Me.MenuItem24.Text = StringResolver.DecodeString(-1514396854)
        'Separator53
        Me.Separator53.Name = StringResolver.DecodeString(-1514398007)
        Me.Separator53.Size = New System.Drawing.Size(229, 6)
        'EmailFileMenuItem
        Me.EmailFileMenuItem.Image = CType(resources.GetObject(StringResolver.DecodeString(-1514397964)), System.Drawing.Image)
        Me.EmailFileMenuItem.Name = StringResolver.DecodeString(-1514398069)
        Me.EmailFileMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.EmailFileMenuItem.Text = StringResolver.DecodeString(-1514398036)
        'MenuItem54
        Me.MenuItem54.Name = StringResolver.DecodeString(-1514398134)
        Me.MenuItem54.Size = New System.Drawing.Size(232, 22)
        Me.MenuItem54.Text = StringResolver.DecodeString(-1514398112)
        'ToolSeparator3
        Me.ToolSeparator3.Name = StringResolver.DecodeString(-1514398197)
        Me.ToolSeparator3.Size = New System.Drawing.Size(229, 6)
        'DetailsMenuItem
        Me.DetailsMenuItem.Name = StringResolver.DecodeString(-1514398155)
        Me.DetailsMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.DetailsMenuItem.Text = StringResolver.DecodeString(-1514399296)
        'SettingsItem
        Me.SettingsItem.Name = StringResolver.DecodeString(-1514399252)
        Me.SettingsItem.Size = New System.Drawing.Size(232, 22)
        Me.SettingsItem.Text = StringResolver.DecodeString(-1514399304)
        'MenuItem14
        Me.MenuItem14.Image = CType(resources.GetObject(StringResolver.DecodeString(-1514399400)), System.Drawing.Image)
        Me.MenuItem14.Name = StringResolver.DecodeString(-1514399376)
        Me.MenuItem14.Size = New System.Drawing.Size(232, 22)
        Me.MenuItem14.Text = StringResolver.DecodeString(-1514399470)
        'ToolSeparator2
        Me.ToolSeparator2.Name = StringResolver.DecodeString(-1514399481)
        Me.ToolSeparator2.Size = New System.Drawing.Size(229, 6)
        'ListMenuItem19
        Me.ListMenuItem19.Name = StringResolver.DecodeString(-1514399455)
        Me.ListMenuItem19.Size = New System.Drawing.Size(232, 22)
        Me.ListMenuItem19.Text = StringResolver.DecodeString(-1514399503)
        'AboutMenuItem
        Me.AboutMenuItem.Name = StringResolver.DecodeString(-1514399594)
        Me.AboutMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.AboutMenuItem.Text = StringResolver.DecodeString(-1514399584)
        Me.AboutMenuItem.Visible = False
        'ToolSeparator4
        Me.ToolSeparator4.Name = StringResolver.DecodeString(-1514399678)
        Me.ToolSeparator4.Size = New System.Drawing.Size(229, 6)
        'MenuItem39
        Me.MenuItem39.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem40, Me.MenuItem41})
        Me.MenuItem39.Name = StringResolver.DecodeString(-1514399636)
        Me.MenuItem39.Size = New System.Drawing.Size(232, 22)
        Me.MenuItem39.Text = StringResolver.DecodeString(-1514399734)
        'MenuItem40
        Me.MenuItem40.Name = StringResolver.DecodeString(-1514399737)
        Me.MenuItem40.Size = New System.Drawing.Size(103, 22)
        Me.MenuItem40.Text = StringResolver.DecodeString(-1514399710)
        'MenuItem41
        Me.MenuItem41.Name = StringResolver.DecodeString(-1514398756)
        Me.MenuItem41.Size = New System.Drawing.Size(103, 22)
        Me.MenuItem41.Text = StringResolver.DecodeString(-1514398728)
        'MenuItem11
        Me.MenuItem11.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem12})
        Me.MenuItem11.Image = CType(resources.GetObject(StringResolver.DecodeString(-1514398733)), System.Drawing.Image)
        Me.MenuItem11.Name = StringResolver.DecodeString(-1514398827)
        Me.MenuItem11.Size = New System.Drawing.Size(232, 22)
        Me.MenuItem11.Text = StringResolver.DecodeString(-1514398799)
        'MenuItem12
        Me.MenuItem12.Name = StringResolver.DecodeString(-1514398804)
        Me.MenuItem12.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.MenuItem12.Size = New System.Drawing.Size(198, 22)
        Me.MenuItem12.Text = StringResolver.DecodeString(-1514398911)
        'Separator13
        Me.Separator13.Name = StringResolver.DecodeString(-1514398858)
        Me.Separator13.Size = New System.Drawing.Size(229, 6)
        'MenuItem06
        Me.MenuItem06.Image = CType(resources.GetObject(StringResolver.DecodeString(-1514398959)), System.Drawing.Image)
        Me.MenuItem06.Name = StringResolver.DecodeString(-1514398929)
        Me.MenuItem06.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.MenuItem06.Size = New System.Drawing.Size(232, 22)
        Me.MenuItem06.Text = StringResolver.DecodeString(-1514397023)
        'MainMenu
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenuItem, Me.RenameMenuItem, Me.MenuItem28, Me.MenuItem35, Me.SortByNameItem})
        Me.MainMenu.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu.Name = StringResolver.DecodeString(-1514399033)
        Me.MainMenu.Size = New System.Drawing.Size(762, 24)
        Me.MainMenu.TabIndex = 29
        Me.MainMenu.Text = StringResolver.DecodeString(-1514398997)
        'FileMenuItem
        Me.FileMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveMenuItem, Me.MenuSeparator1, Me.OpenMenuItem})
        Me.FileMenuItem.Name = StringResolver.DecodeString(-1514399076)
        Me.FileMenuItem.Size = New System.Drawing.Size(64, 20)
        Me.FileMenuItem.Text = StringResolver.DecodeString(-1514391260)
        'SaveMenuItem
        Me.SaveMenuItem.Image = CType(resources.GetObject(StringResolver.DecodeString(-1514399048)), System.Drawing.Image)
        Me.SaveMenuItem.Name = StringResolver.DecodeString(-1514399138)
        Me.SaveMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.SaveMenuItem.Text = StringResolver.DecodeString(-1514399106)
        'MenuSeparator1
        Me.MenuSeparator1.Name = StringResolver.DecodeString(-1514399136)
        Me.MenuSeparator1.Size = New System.Drawing.Size(149, 6)
        'OpenMenuItem
        Me.OpenMenuItem.Name = StringResolver.DecodeString(-1514399222)
        Me.OpenMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.OpenMenuItem.Text = StringResolver.DecodeString(-1514397315)
        'RenameMenuItem
        Me.RenameMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteMenuItem})
        Me.RenameMenuItem.Name = StringResolver.DecodeString(-1514399178)
        Me.RenameMenuItem.Size = New System.Drawing.Size(54, 20)
        Me.RenameMenuItem.Text = StringResolver.DecodeString(-1514400300)
        'DeleteMenuItem
        Me.DeleteMenuItem.Name = StringResolver.DecodeString(-1514400319)
        Me.DeleteMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.DeleteMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.DeleteMenuItem.Text = StringResolver.DecodeString(-1514400275)
        'MenuItem28
        Me.MenuItem28.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem29, Me.ExtraMenuItem1, Me.ActionSeparator, Me.ExtraMenuItem2})
        Me.MenuItem28.Name = StringResolver.DecodeString(-1514400360)
        Me.MenuItem28.Size = New System.Drawing.Size(48, 20)
        Me.MenuItem28.Text = StringResolver.DecodeString(-1514400379)
        'MenuItem29
        Me.MenuItem29.Name = StringResolver.DecodeString(-1514400335)
        Me.MenuItem29.Size = New System.Drawing.Size(178, 22)
        Me.MenuItem29.Text = StringResolver.DecodeString(-1514400439)
        'ExtraMenuItem1
        Me.ExtraMenuItem1.Name = StringResolver.DecodeString(-1514400396)
        Me.ExtraMenuItem1.Size = New System.Drawing.Size(178, 22)
        Me.ExtraMenuItem1.Text = StringResolver.DecodeString(-1514400503)
        'ActionSeparator
        Me.ActionSeparator.Name = StringResolver.DecodeString(-1514400462)
        Me.ActionSeparator.Size = New System.Drawing.Size(175, 6)
        'ExtraMenuItem2
        Me.ExtraMenuItem2.Name = StringResolver.DecodeString(-1514400547)
        Me.ExtraMenuItem2.Size = New System.Drawing.Size(178, 22)
        Me.ExtraMenuItem2.Text = StringResolver.DecodeString(-1514400528)
        'MenuItem35
        Me.MenuItem35.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem37, Me.Separator38, Me.ExtraMenuItem3})
        Me.MenuItem35.Name = StringResolver.DecodeString(-1514400538)
        Me.MenuItem35.Size = New System.Drawing.Size(44, 20)
        Me.MenuItem35.Text = StringResolver.DecodeString(-1514400638)
        'MenuItem37
        Me.MenuItem37.Checked = True
        Me.MenuItem37.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MenuItem37.Name = StringResolver.DecodeString(-1514400579)
        Me.MenuItem37.Size = New System.Drawing.Size(173, 22)
        Me.MenuItem37.Text = StringResolver.DecodeString(-1514400685)
        'Separator38
        Me.Separator38.Name = StringResolver.DecodeString(-1514400644)
        Me.Separator38.Size = New System.Drawing.Size(170, 6)
        'ExtraMenuItem3
        Me.ExtraMenuItem3.Name = StringResolver.DecodeString(-1514400665)
        Me.ExtraMenuItem3.ShortcutKeys = System.Windows.Forms.Keys.F4
        Me.ExtraMenuItem3.Size = New System.Drawing.Size(173, 22)
        Me.ExtraMenuItem3.Text = StringResolver.DecodeString(-1514400762)
        'SortByNameItem
        Me.SortByNameItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewFileItem, Me.ExtraSeparator, Me.MenuItem30, Me.Separator31, Me.SortBySizeItem})
        Me.SortByNameItem.Name = StringResolver.DecodeString(-1514400720)
        Me.SortByNameItem.Size = New System.Drawing.Size(44, 20)
        Me.SortByNameItem.Text = StringResolver.DecodeString(-1514399780)
        'NewFileItem
        Me.NewFileItem.Name = StringResolver.DecodeString(-1514399785)
        Me.NewFileItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.NewFileItem.Size = New System.Drawing.Size(213, 22)
        Me.NewFileItem.Text = StringResolver.DecodeString(-1514399763)
        'ExtraSeparator
        Me.ExtraSeparator.Name = StringResolver.DecodeString(-1514399849)
        Me.ExtraSeparator.Size = New System.Drawing.Size(210, 6)
        'MenuItem30
        Me.MenuItem30.Name = StringResolver.DecodeString(-1514399823)
        Me.MenuItem30.Size = New System.Drawing.Size(213, 22)
        Me.MenuItem30.Text = StringResolver.DecodeString(-1514399923)
        'Separator31
        Me.Separator31.Name = StringResolver.DecodeString(-1514399890)
        Me.Separator31.Size = New System.Drawing.Size(210, 6)
        'SortBySizeItem
        Me.SortBySizeItem.Name = StringResolver.DecodeString(-1514399991)
        Me.SortBySizeItem.Size = New System.Drawing.Size(213, 22)
        Me.SortBySizeItem.Text = StringResolver.DecodeString(-1514399946)
        'MainToolStrip
        Me.MainToolStrip.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MainToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenButton, Me.ToolSeparator1, Me.ViewDropDown, Me.SaveButton})
        Me.MainToolStrip.Location = New System.Drawing.Point(3, 227)
        Me.MainToolStrip.Name = StringResolver.DecodeString(-1514399963)
        Me.MainToolStrip.Size = New System.Drawing.Size(532, 25)
        Me.MainToolStrip.TabIndex = 31
        Me.MainToolStrip.Text = StringResolver.DecodeString(-1514399963)
        'OpenButton
        Me.OpenButton.Image = CType(resources.GetObject(StringResolver.DecodeString(-1514400042)), System.Drawing.Image)
        Me.OpenButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OpenButton.Name = StringResolver.DecodeString(-1514400023)
        Me.OpenButton.Size = New System.Drawing.Size(104, 22)
        Me.OpenButton.Text = StringResolver.DecodeString(-1514400106)
        'ToolSeparator1
        Me.ToolSeparator1.Name = StringResolver.DecodeString(-1514400068)
        Me.ToolSeparator1.Size = New System.Drawing.Size(6, 25)
        'ViewDropDown
        Me.ViewDropDown.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewMenuItem, Me.SortMenuItem})
        Me.ViewDropDown.Image = CType(resources.GetObject(StringResolver.DecodeString(-1514400090)), System.Drawing.Image)
        Me.ViewDropDown.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ViewDropDown.Name = StringResolver.DecodeString(-1514400144)
        Me.ViewDropDown.Size = New System.Drawing.Size(74, 22)
        Me.ViewDropDown.Text = StringResolver.DecodeString(-1514398304)
        'ViewMenuItem
        Me.ViewMenuItem.Name = StringResolver.DecodeString(-1514400236)
        Me.ViewMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.ViewMenuItem.Text = StringResolver.DecodeString(-1514398352)
        Me.ViewMenuItem.ToolTipText = StringResolver.DecodeString(-1514400202)
        'SortMenuItem
        Me.SortMenuItem.Name = StringResolver.DecodeString(-1514401343)
        Me.SortMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.SortMenuItem.Text = StringResolver.DecodeString(-1514398406)
        Me.SortMenuItem.ToolTipText = StringResolver.DecodeString(-1514401307)
        'SaveButton
        Me.SaveButton.Enabled = False
        Me.SaveButton.Image = CType(resources.GetObject(StringResolver.DecodeString(-1514401365)), System.Drawing.Image)
        Me.SaveButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveButton.Name = StringResolver.DecodeString(-1514401457)
        Me.SaveButton.Size = New System.Drawing.Size(81, 22)
        Me.SaveButton.Text = StringResolver.DecodeString(-1514401427)
        'MainSplitter
        Me.MainSplitter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainSplitter.Location = New System.Drawing.Point(0, 24)
        Me.MainSplitter.Name = StringResolver.DecodeString(-1514401508)
        'MainSplitter.Panel1
        Me.MainSplitter.Panel1.Controls.Add(Me.FileTree)
        Me.MainSplitter.Panel1.Controls.Add(Me.ContentPanel)
        'MainSplitter.Panel2
        Me.MainSplitter.Panel2.Controls.Add(Me.TabControl15)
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
        Me.HintTip.SetToolTip(Me.EmailPictureBox, StringResolver.DecodeString(-1514401599))
        'FacebookPictureBox
        Me.FacebookPictureBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FacebookPictureBox.Image = CType(resources.GetObject(StringResolver.DecodeString(-1514401551)), System.Drawing.Image)
        Me.FacebookPictureBox.Location = New System.Drawing.Point(12, 8)
        Me.FacebookPictureBox.Name = StringResolver.DecodeString(-1514401648)
        Me.FacebookPictureBox.Size = New System.Drawing.Size(18, 18)
        Me.FacebookPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.FacebookPictureBox.TabIndex = 0
        Me.FacebookPictureBox.TabStop = False
        Me.HintTip.SetToolTip(Me.FacebookPictureBox, StringResolver.DecodeString(-1514401607))
        'TabControl15
        Me.TabControl15.Controls.Add(Me.TabPage16)
        Me.TabControl15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl15.Location = New System.Drawing.Point(0, 0)
        Me.TabControl15.Name = StringResolver.DecodeString(-1514401627)
        Me.TabControl15.SelectedIndex = 0
        Me.TabControl15.Size = New System.Drawing.Size(546, 281)
        Me.TabControl15.TabIndex = 34
        'TabPage16
        Me.TabPage16.Controls.Add(Me.ItemList)
        Me.TabPage16.Controls.Add(Me.TreePanel)
        Me.TabPage16.Controls.Add(Me.MainToolStrip)
        Me.TabPage16.Location = New System.Drawing.Point(4, 22)
        Me.TabPage16.Name = StringResolver.DecodeString(-1514401705)
        Me.TabPage16.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage16.Size = New System.Drawing.Size(538, 255)
        Me.TabPage16.TabIndex = 0
        Me.TabPage16.Text = StringResolver.DecodeString(-1514395944)
        Me.TabPage16.UseVisualStyleBackColor = True
        'TreePanel
        Me.TreePanel.Controls.Add(Me.StatusLabel)
        Me.TreePanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.TreePanel.Location = New System.Drawing.Point(3, 3)
        Me.TreePanel.Name = StringResolver.DecodeString(-1514401722)
        Me.TreePanel.Size = New System.Drawing.Size(532, 38)
        Me.TreePanel.TabIndex = 22
        'StatusLabel
        Me.StatusLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StatusLabel.AutoEllipsis = True
        Me.StatusLabel.Location = New System.Drawing.Point(6, 12)
        Me.StatusLabel.Name = StringResolver.DecodeString(-1514401677)
        Me.StatusLabel.Size = New System.Drawing.Size(416, 13)
        Me.StatusLabel.TabIndex = 0
        Me.StatusLabel.Text = StringResolver.DecodeString(-1514401761)
        'ButtonPanel
        Me.ButtonPanel.Controls.Add(Me.LogoBox)
        Me.ButtonPanel.Controls.Add(Me.HiddenCheck)
        Me.ButtonPanel.Controls.Add(Me.CloseButton)
        Me.ButtonPanel.Controls.Add(Me.PathTextBox)
        Me.ButtonPanel.Controls.Add(Me.HintLabel)
        Me.ButtonPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ButtonPanel.Location = New System.Drawing.Point(0, 305)
        Me.ButtonPanel.Name = StringResolver.DecodeString(-1514401769)
        Me.ButtonPanel.Size = New System.Drawing.Size(762, 45)
        Me.ButtonPanel.TabIndex = 33
        Me.ButtonPanel.Visible = False
        'LogoBox
        Me.LogoBox.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LogoBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LogoBox.Image = CType(resources.GetObject(StringResolver.DecodeString(-1514401735)), System.Drawing.Image)
        Me.LogoBox.Location = New System.Drawing.Point(737, 12)
        Me.LogoBox.Name = StringResolver.DecodeString(-1514400805)
        Me.LogoBox.Size = New System.Drawing.Size(22, 19)
        Me.LogoBox.TabIndex = 34
        Me.LogoBox.TabStop = False
        Me.HintTip.SetToolTip(Me.LogoBox, StringResolver.DecodeString(-1514400825))
        'HiddenCheck
        Me.HiddenCheck.AutoSize = True
        Me.HiddenCheck.Location = New System.Drawing.Point(416, 14)
        Me.HiddenCheck.Name = StringResolver.DecodeString(-1514400799)
        Me.HiddenCheck.Size = New System.Drawing.Size(125, 17)
        Me.HiddenCheck.TabIndex = 34
        Me.HiddenCheck.Text = StringResolver.DecodeString(-1514400894)
        Me.HiddenCheck.UseVisualStyleBackColor = True
        'CloseButton
        Me.CloseButton.Location = New System.Drawing.Point(335, 10)
        Me.CloseButton.Name = StringResolver.DecodeString(-1514400850)
        Me.CloseButton.Size = New System.Drawing.Size(75, 23)
        Me.CloseButton.TabIndex = 34
        Me.CloseButton.Text = StringResolver.DecodeString(-1514400300)
        Me.CloseButton.UseVisualStyleBackColor = True
        'PathTextBox
        Me.PathTextBox.Location = New System.Drawing.Point(79, 12)
        Me.PathTextBox.Name = StringResolver.DecodeString(-1514400943)
        Me.PathTextBox.Size = New System.Drawing.Size(250, 21)
        Me.PathTextBox.TabIndex = 34
        'HintLabel
        Me.HintLabel.AutoSize = True
        Me.HintLabel.Location = New System.Drawing.Point(12, 15)
        Me.HintLabel.Name = StringResolver.DecodeString(-1514392405)
        Me.HintLabel.Size = New System.Drawing.Size(61, 13)
        Me.HintLabel.TabIndex = 0
        Me.HintLabel.Text = StringResolver.DecodeString(-1514400904)
        'PictureBox44
        Me.PictureBox44.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.PictureBox44.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox44.Image = CType(resources.GetObject(StringResolver.DecodeString(-1514400918)), System.Drawing.Image)
        Me.PictureBox44.Location = New System.Drawing.Point(12, 6)
        Me.PictureBox44.Name = StringResolver.DecodeString(-1514401010)
        Me.PictureBox44.Size = New System.Drawing.Size(22, 19)
        Me.PictureBox44.TabIndex = 35
        Me.PictureBox44.TabStop = False
        Me.HintTip.SetToolTip(Me.PictureBox44, StringResolver.DecodeString(-1514400980))
        'StatusStrip09
        Me.StatusStrip09.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusLabel10})
        Me.StatusStrip09.Location = New System.Drawing.Point(0, 450)
        Me.StatusStrip09.Name = StringResolver.DecodeString(-1514401069)
        Me.StatusStrip09.Size = New System.Drawing.Size(762, 22)
        Me.StatusStrip09.TabIndex = 34
        Me.StatusStrip09.Text = StringResolver.DecodeString(-1514401069)
        'StatusLabel10
        Me.StatusLabel10.Name = StringResolver.DecodeString(-1514401082)
        Me.StatusLabel10.Size = New System.Drawing.Size(747, 17)
        Me.StatusLabel10.Spring = True
        Me.StatusLabel10.Text = StringResolver.DecodeString(-1514391260)
        Me.StatusLabel10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'ContextMenu17
        Me.ContextMenu17.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem18, Me.MenuItem19})
        Me.ContextMenu17.Name = StringResolver.DecodeString(-1514401054)
        Me.ContextMenu17.Size = New System.Drawing.Size(149, 48)
        'MenuItem18
        Me.MenuItem18.Name = StringResolver.DecodeString(-1514401150)
        Me.MenuItem18.Size = New System.Drawing.Size(148, 22)
        Me.MenuItem18.Text = StringResolver.DecodeString(-1514401118)
        'MenuItem19
        Me.MenuItem19.Name = StringResolver.DecodeString(-1514401198)
        Me.MenuItem19.Size = New System.Drawing.Size(148, 22)
        Me.MenuItem19.Text = StringResolver.DecodeString(-1514401162)
        'ContextMenu20
        Me.ContextMenu20.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem21, Me.MenuItem46, Me.Separator45, Me.MenuItem47, Me.MenuItem48, Me.Separator49, Me.MenuItem50, Me.Separator58, Me.CloudFileNotesMenuItem, Me.Separator51, Me.MenuItem52})
        Me.ContextMenu20.Name = StringResolver.DecodeString(-1514401253)
        Me.ContextMenu20.Size = New System.Drawing.Size(180, 182)
        'MenuItem21
        Me.MenuItem21.Image = CType(resources.GetObject(StringResolver.DecodeString(-1514401217)), System.Drawing.Image)
        Me.MenuItem21.Name = StringResolver.DecodeString(-1514402362)
        Me.MenuItem21.Size = New System.Drawing.Size(179, 22)
        Me.MenuItem21.Text = StringResolver.DecodeString(-1514402409)
        'MenuItem46
        Me.MenuItem46.Image = CType(resources.GetObject(StringResolver.DecodeString(-1514402384)), System.Drawing.Image)
        Me.MenuItem46.Name = StringResolver.DecodeString(-1514402474)
        Me.MenuItem46.Size = New System.Drawing.Size(179, 22)
        Me.MenuItem46.Text = StringResolver.DecodeString(-1514397701)
        'Separator45
        Me.Separator45.Name = StringResolver.DecodeString(-1514402442)
        Me.Separator45.Size = New System.Drawing.Size(176, 6)
        'MenuItem47
        Me.MenuItem47.Name = StringResolver.DecodeString(-1514402543)
        Me.MenuItem47.Size = New System.Drawing.Size(179, 22)
        Me.MenuItem47.Text = StringResolver.DecodeString(-1514397945)
        'MenuItem48
        Me.MenuItem48.Name = StringResolver.DecodeString(-1514402508)
        Me.MenuItem48.Size = New System.Drawing.Size(179, 22)
        Me.MenuItem48.Text = StringResolver.DecodeString(-1514396854)
        'Separator49
        Me.Separator49.Name = StringResolver.DecodeString(-1514402611)
        Me.Separator49.Size = New System.Drawing.Size(176, 6)
        'MenuItem50
        Me.MenuItem50.Name = StringResolver.DecodeString(-1514402584)
        Me.MenuItem50.Size = New System.Drawing.Size(179, 22)
        Me.MenuItem50.Text = StringResolver.DecodeString(-1514399296)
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
        'MenuItem52
        Me.MenuItem52.Image = CType(resources.GetObject(StringResolver.DecodeString(-1514402783)), System.Drawing.Image)
        Me.MenuItem52.Name = StringResolver.DecodeString(-1514401793)
        Me.MenuItem52.Size = New System.Drawing.Size(179, 22)
        Me.MenuItem52.Text = StringResolver.DecodeString(-1514399470)
        'Panel33
        Me.Panel33.Controls.Add(Me.Panel42)
        Me.Panel33.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel33.Location = New System.Drawing.Point(0, 350)
        Me.Panel33.Name = StringResolver.DecodeString(-1514401897)
        Me.Panel33.Size = New System.Drawing.Size(762, 100)
        Me.Panel33.TabIndex = 35
        Me.Panel33.Visible = False
        'Panel42
        Me.Panel42.Controls.Add(Me.TextBox34)
        Me.Panel42.Controls.Add(Me.Panel43)
        Me.Panel42.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel42.Location = New System.Drawing.Point(0, 0)
        Me.Panel42.Name = StringResolver.DecodeString(-1514401914)
        Me.Panel42.Size = New System.Drawing.Size(762, 100)
        Me.Panel42.TabIndex = 1
        'TextBox34
        Me.TextBox34.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox34.Location = New System.Drawing.Point(0, 0)
        Me.TextBox34.Multiline = True
        Me.TextBox34.Name = StringResolver.DecodeString(-1514401869)
        Me.TextBox34.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox34.Size = New System.Drawing.Size(725, 100)
        Me.TextBox34.TabIndex = 0
        'Panel43
        Me.Panel43.Controls.Add(Me.PictureBox44)
        Me.Panel43.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel43.Location = New System.Drawing.Point(725, 0)
        Me.Panel43.Name = StringResolver.DecodeString(-1514401884)
        Me.Panel43.Size = New System.Drawing.Size(37, 100)
        Me.Panel43.TabIndex = 1
        'OpenFileDialog56
        Me.OpenFileDialog56.FileName = StringResolver.DecodeString(-1514392976)
        'MainForm
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(762, 472)
        Me.Controls.Add(Me.MainSplitter)
        Me.Controls.Add(Me.ButtonPanel)
        Me.Controls.Add(Me.MainMenu)
        Me.Controls.Add(Me.Panel33)
        Me.Controls.Add(Me.StatusStrip09)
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
        Me.TabControl15.ResumeLayout(False)
        Me.TabPage16.ResumeLayout(False)
        Me.TabPage16.PerformLayout()
        Me.TreePanel.ResumeLayout(False)
        Me.ButtonPanel.ResumeLayout(False)
        Me.ButtonPanel.PerformLayout()
        CType(Me.LogoBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox44, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip09.ResumeLayout(False)
        Me.StatusStrip09.PerformLayout()
        Me.ContextMenu17.ResumeLayout(False)
        Me.ContextMenu20.ResumeLayout(False)
        Me.Panel33.ResumeLayout(False)
        Me.Panel42.ResumeLayout(False)
        Me.Panel42.PerformLayout()
        Me.Panel43.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
