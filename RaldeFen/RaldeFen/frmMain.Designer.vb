Imports System.Windows.Forms

Namespace RaldeFen
Partial Class frmMain
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    '         Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    '         Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container
        Dim TreeNode85 As TreeNode = New TreeNode(StringResolver.jy(1285880226))
        Dim TreeNode86 As TreeNode = New TreeNode(StringResolver.jy(1285880236), 344, 344, New TreeNode() {TreeNode85})
        Dim TreeNode87 As TreeNode = New TreeNode(StringResolver.jy(1285880226))
        Dim TreeNode88 As TreeNode = New TreeNode(StringResolver.jy(1285880252), 345, 345, New TreeNode() {TreeNode87})
        Dim TreeNode89 As TreeNode = New TreeNode(StringResolver.jy(1285880226))
        Dim TreeNode90 As TreeNode = New TreeNode(StringResolver.jy(1285879883), 15, 15, New TreeNode() {TreeNode89})
        Dim TreeNode91 As TreeNode = New TreeNode(StringResolver.jy(1285880226))
        Dim TreeNode92 As TreeNode = New TreeNode(StringResolver.jy(1285879902), 346, 346, New TreeNode() {TreeNode91})
        Dim TreeNode93 As TreeNode = New TreeNode(StringResolver.jy(1285880226))
        Dim TreeNode94 As TreeNode = New TreeNode(StringResolver.jy(1285879919), 347, 347, New TreeNode() {TreeNode93})
        Dim TreeNode95 As TreeNode = New TreeNode(StringResolver.jy(1285880226))
        Dim TreeNode96 As TreeNode = New TreeNode(StringResolver.jy(1285879933), 348, 348, New TreeNode() {TreeNode95})
        Dim TreeNode97 As TreeNode = New TreeNode(StringResolver.jy(1285879816), 349, 349)
        Dim TreeNode98 As TreeNode = New TreeNode(StringResolver.jy(1285880226))
        Dim TreeNode99 As TreeNode = New TreeNode(StringResolver.jy(1285879830), 350, 350, New TreeNode() {TreeNode98})
        Dim TreeNode100 As TreeNode = New TreeNode(StringResolver.jy(1285880226))
        Dim TreeNode101 As TreeNode = New TreeNode(StringResolver.jy(1285879850), 21, 21, New TreeNode() {TreeNode100})
        Dim TreeNode102 As TreeNode = New TreeNode(StringResolver.jy(1285880226))
        Dim TreeNode103 As TreeNode = New TreeNode(StringResolver.jy(1285880000), 351, 351, New TreeNode() {TreeNode102})
        Dim TreeNode104 As TreeNode = New TreeNode(StringResolver.jy(1285880226))
        Dim TreeNode105 As TreeNode = New TreeNode(StringResolver.jy(1285880014), 352, 352, New TreeNode() {TreeNode104})
        Dim TreeNode106 As TreeNode = New TreeNode(StringResolver.jy(1285880226))
        Dim TreeNode107 As TreeNode = New TreeNode(StringResolver.jy(1285880026), 17, 17, New TreeNode() {TreeNode106})
        Dim TreeNode108 As TreeNode = New TreeNode(StringResolver.jy(1285880226))
        Dim TreeNode109 As TreeNode = New TreeNode(StringResolver.jy(1285880040), 353, 353, New TreeNode() {TreeNode108})
        Dim TreeNode110 As TreeNode = New TreeNode(StringResolver.jy(1285879938), 31, 31)
        Dim TreeNode111 As TreeNode = New TreeNode(StringResolver.jy(1285880226))
        Dim TreeNode112 As TreeNode = New TreeNode(StringResolver.jy(1285879956), 354, 354, New TreeNode() {TreeNode111})
        Dim TreeNode113 As TreeNode = New TreeNode(StringResolver.jy(1285880226))
        Dim TreeNode114 As TreeNode = New TreeNode(StringResolver.jy(1285878946), 355, 355, New TreeNode() {TreeNode113})
        Dim TreeNode115 As TreeNode = New TreeNode(StringResolver.jy(1285880226))
        Dim TreeNode116 As TreeNode = New TreeNode(StringResolver.jy(1285879972), 3, 3, New TreeNode() {TreeNode115})
        Dim TreeNode117 As TreeNode = New TreeNode(StringResolver.jy(1285880226))
        Dim TreeNode118 As TreeNode = New TreeNode(StringResolver.jy(1285879991), 3, 3, New TreeNode() {TreeNode117})
        Dim TreeNode119 As TreeNode = New TreeNode(StringResolver.jy(1285880226))
        Dim TreeNode120 As TreeNode = New TreeNode(StringResolver.jy(1285880646), 3, 3, New TreeNode() {TreeNode119})
        Dim TreeNode121 As TreeNode = New TreeNode(StringResolver.jy(1285880226))
        Dim TreeNode122 As TreeNode = New TreeNode(StringResolver.jy(1285880665), 3, 3, New TreeNode() {TreeNode121})
        Dim TreeNode123 As TreeNode = New TreeNode(StringResolver.jy(1285880226))
        Dim TreeNode124 As TreeNode = New TreeNode(StringResolver.jy(1285880683), 3, 3, New TreeNode() {TreeNode123})
        Dim TreeNode125 As TreeNode = New TreeNode(StringResolver.jy(1285880698), 3, 3)
        Dim TreeNode126 As TreeNode = New TreeNode(StringResolver.jy(1285880589), 3, 3)
        Dim TreeNode127 As TreeNode = New TreeNode(StringResolver.jy(1285880226))
        Dim TreeNode128 As TreeNode = New TreeNode(StringResolver.jy(1285880602), 3, 3, New TreeNode() {TreeNode127})
        Dim TreeNode129 As TreeNode = New TreeNode(StringResolver.jy(1285880226))
        Dim TreeNode130 As TreeNode = New TreeNode(StringResolver.jy(1285880617), 3, 3, New TreeNode() {TreeNode129})
        Dim TreeNode131 As TreeNode = New TreeNode(StringResolver.jy(1285880631), 3, 3)
        Dim TreeNode132 As TreeNode = New TreeNode(StringResolver.jy(1285880226))
        Dim TreeNode133 As TreeNode = New TreeNode(StringResolver.jy(1285880638), 3, 3, New TreeNode() {TreeNode132})
        Dim TreeNode134 As TreeNode = New TreeNode(StringResolver.jy(1285880854), 3, 3)
        Dim TreeNode135 As TreeNode = New TreeNode(StringResolver.jy(1285880226))
        Dim TreeNode136 As TreeNode = New TreeNode(StringResolver.jy(1285880784), 3, 3, New TreeNode() {TreeNode135})
        Dim TreeNode137 As TreeNode = New TreeNode(StringResolver.jy(1285880226))
        Dim TreeNode138 As TreeNode = New TreeNode(StringResolver.jy(1285880814), 3, 3, New TreeNode() {TreeNode137})
        Dim TreeNode139 As TreeNode = New TreeNode(StringResolver.jy(1285880829), 3, 3)
        Dim TreeNode140 As TreeNode = New TreeNode(StringResolver.jy(1285880713), 3, 3)
        Dim TreeNode141 As TreeNode = New TreeNode(StringResolver.jy(1285880226))
        Dim TreeNode142 As TreeNode = New TreeNode(StringResolver.jy(1285880722), 3, 3, New TreeNode() {TreeNode141})
        Dim TreeNode143 As TreeNode = New TreeNode(StringResolver.jy(1285880226))
        Dim TreeNode144 As TreeNode = New TreeNode(StringResolver.jy(1285880742), 3, 3, New TreeNode() {TreeNode143})
        Dim TreeNode145 As TreeNode = New TreeNode(StringResolver.jy(1285880385), 3, 3)
        Dim TreeNode146 As TreeNode = New TreeNode(StringResolver.jy(1285880226))
        Dim TreeNode147 As TreeNode = New TreeNode(StringResolver.jy(1285880396), 3, 3, New TreeNode() {TreeNode146})
        Dim TreeNode148 As TreeNode = New TreeNode(StringResolver.jy(1285880226))
        Dim TreeNode149 As TreeNode = New TreeNode(StringResolver.jy(1285880431), 3, 3, New TreeNode() {TreeNode148})
        Dim TreeNode150 As TreeNode = New TreeNode(StringResolver.jy(1285880226))
        Dim TreeNode151 As TreeNode = New TreeNode(StringResolver.jy(1285880441), 3, 3, New TreeNode() {TreeNode150})
        Dim TreeNode152 As TreeNode = New TreeNode(StringResolver.jy(1285880226))
        Dim TreeNode153 As TreeNode = New TreeNode(StringResolver.jy(1285880335), 3, 3, New TreeNode() {TreeNode152})
        Dim TreeNode154 As TreeNode = New TreeNode(StringResolver.jy(1285880226))
        Dim TreeNode155 As TreeNode = New TreeNode(StringResolver.jy(1285880357), 63, 63, New TreeNode() {TreeNode154})
        Dim TreeNode156 As TreeNode = New TreeNode(StringResolver.jy(1285880226))
        Dim TreeNode157 As TreeNode = New TreeNode(StringResolver.jy(1285880376), 63, 63, New TreeNode() {TreeNode156})
        Dim TreeNode158 As TreeNode = New TreeNode(StringResolver.jy(1285880226))
        Dim TreeNode159 As TreeNode = New TreeNode(StringResolver.jy(1285880523), 63, 63, New TreeNode() {TreeNode158})
        Dim TreeNode160 As TreeNode = New TreeNode(StringResolver.jy(1285880226))
        Dim TreeNode161 As TreeNode = New TreeNode(StringResolver.jy(1285880549), 63, 63, New TreeNode() {TreeNode160})
        Dim TreeNode162 As TreeNode = New TreeNode(StringResolver.jy(1285879956), 34, 34, New TreeNode() {TreeNode86, TreeNode88, TreeNode90, TreeNode92, TreeNode94, TreeNode96, TreeNode97, TreeNode99, TreeNode101, TreeNode103, TreeNode105, TreeNode107, TreeNode109, TreeNode110, TreeNode112, TreeNode114, TreeNode116, TreeNode118, TreeNode120, TreeNode122, TreeNode124, TreeNode125, TreeNode126, TreeNode128, TreeNode130, TreeNode131, TreeNode133, TreeNode134, TreeNode136, TreeNode138, TreeNode139, TreeNode140, TreeNode142, TreeNode144, TreeNode145, TreeNode147, TreeNode149, TreeNode151, TreeNode153, TreeNode155, TreeNode157, TreeNode159, TreeNode161})
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.OpenMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FileMenuSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.ExitMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FileMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MainSplitter = New System.Windows.Forms.SplitContainer
        Me.ExplorerTree = New ExpTreeLib.ExpTree
        Me.SearchPanel = New System.Windows.Forms.Panel
        Me.SelectionComboBox = New System.Windows.Forms.ComboBox
        Me.StatusLabel = New System.Windows.Forms.Label
        Me.SideSplitter = New System.Windows.Forms.SplitContainer
        Me.InteractiveControl = New ContentHost
        Me.SearchView = New FileSearchView
        Me.TreeContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.NewFolderMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PasteMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextMenuItemThird = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.RenameMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.ContextMenuItemSeventh = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextSeparatorSecond = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItemNineteenth = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemTwentieth = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemTwentyFirst = New System.Windows.Forms.ToolStripMenuItem
        Me.SeparatorSixth = New System.Windows.Forms.ToolStripSeparator
        Me.PropertiesMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RefreshMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RefreshSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItemTwentyThird = New System.Windows.Forms.ToolStripMenuItem
        Me.SeparatorEighth = New System.Windows.Forms.ToolStripSeparator
        Me.CopyMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ItemListView = New System.Windows.Forms.ListView
        Me.NameColumnHeader = New System.Windows.Forms.ColumnHeader
        Me.SizeColumnHeader = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeaderThird = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeaderFourth = New System.Windows.Forms.ColumnHeader
        Me.DateColumnHeader = New System.Windows.Forms.ColumnHeader
        Me.LeftPanel = New System.Windows.Forms.Panel
        Me.StatusPanel = New System.Windows.Forms.Panel
        Me.CancelButton = New System.Windows.Forms.Button
        Me.RightPanel = New System.Windows.Forms.Panel
        Me.SecondaryButton = New System.Windows.Forms.Button
        Me.BottomPanel = New System.Windows.Forms.Panel
        Me.PrimaryButton = New System.Windows.Forms.Button
        Me.SaveDialog = New System.Windows.Forms.SaveFileDialog
        Me.MainToolTip = New System.Windows.Forms.ToolTip(Me._components)
        Me.HintToolTip = New System.Windows.Forms.ToolTip(Me._components)
        Me.ToolTipThird = New System.Windows.Forms.ToolTip(Me._components)
        Me.StatusToolTip = New System.Windows.Forms.ToolTip(Me._components)
        Me.PanelToolTip = New System.Windows.Forms.ToolTip(Me._components)
        Me.MainRibbon = New DevComponents.DotNetBar.RibbonControl
        Me.RibbonContentPanel = New DevComponents.DotNetBar.RibbonPanel
        Me.RibbonBarSecond = New DevComponents.DotNetBar.RibbonBar
        Me.ContainerFourth = New DevComponents.DotNetBar.ItemContainer
        Me.ButtonItemThird = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItemFourth = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItemNinth = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItemTenth = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItemEleventh = New DevComponents.DotNetBar.ButtonItem
        Me.RibbonBarMain = New DevComponents.DotNetBar.RibbonBar
        Me.ContainerMain = New DevComponents.DotNetBar.ItemContainer
        Me.ButtonItemSecond = New DevComponents.DotNetBar.ButtonItem
        Me.ToolsRibbonBar = New DevComponents.DotNetBar.RibbonBar
        Me.ButtonItemFifth = New DevComponents.DotNetBar.ButtonItem
        Me.ToolsItemContainer = New DevComponents.DotNetBar.ItemContainer
        Me.HelpButtonItem = New DevComponents.DotNetBar.ButtonItem
        Me.ContainerThird = New DevComponents.DotNetBar.ItemContainer
        Me.CheckBoxFirst = New DevComponents.DotNetBar.CheckBoxItem
        Me.CheckBoxSecond = New DevComponents.DotNetBar.CheckBoxItem
        Me.CheckBoxThird = New DevComponents.DotNetBar.CheckBoxItem
        Me.ContainerSixth = New DevComponents.DotNetBar.ItemContainer
        Me.LabelMain = New DevComponents.DotNetBar.LabelItem
        Me.TextBoxItemMain = New DevComponents.DotNetBar.TextBoxItem
        Me.ButtonItemTwelfth = New DevComponents.DotNetBar.ButtonItem
        Me.ViewRibbonBar = New DevComponents.DotNetBar.RibbonBar
        Me.ViewItemContainer = New DevComponents.DotNetBar.ItemContainer
        Me.ExportButtonItem = New DevComponents.DotNetBar.ButtonItem
        Me.ContainerSecond = New DevComponents.DotNetBar.ItemContainer
        Me.PrintButtonItem = New DevComponents.DotNetBar.ButtonItem
        Me.ComboBoxMain = New DevComponents.DotNetBar.ComboBoxItem
        Me.AboutButtonItem = New DevComponents.DotNetBar.ButtonItem
        Me.ExitButtonItem = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItemThirteenth = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItemFourteenth = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItemFifteenth = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItemSixteenth = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItemSeventeenth = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItemEighteenth = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItemNineteenth = New DevComponents.DotNetBar.ButtonItem
        Me.HomeRibbonBar = New DevComponents.DotNetBar.RibbonBar
        Me.HomeItemContainer = New DevComponents.DotNetBar.ItemContainer
        Me.NewButtonItem = New DevComponents.DotNetBar.ButtonItem
        Me.OpenButtonItem = New DevComponents.DotNetBar.ButtonItem
        Me.RibbonPanelMain = New DevComponents.DotNetBar.RibbonPanel
        Me.RibbonBarThird = New DevComponents.DotNetBar.RibbonBar
        Me.ContainerFifth = New DevComponents.DotNetBar.ItemContainer
        Me.ButtonItemSixth = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItemSeventh = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItemEighth = New DevComponents.DotNetBar.ButtonItem
        Me.HomeTabItem = New DevComponents.DotNetBar.RibbonTabItem
        Me.RibbonTabMain = New DevComponents.DotNetBar.RibbonTabItem
        Me.QuickAccessCustomizeItem = New DevComponents.DotNetBar.QatCustomizeItem
        Me.ThemeStyleManager = New DevComponents.DotNetBar.StyleManager(Me._components)
        Me.MenuStripMain = New System.Windows.Forms.MenuStrip
        Me.MenuItemFirst = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemSecond = New System.Windows.Forms.ToolStripMenuItem
        Me.SeparatorFirst = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItemThird = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemFourth = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemFifth = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemSixth = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemSeventh = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemEighth = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemNinth = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemTenth = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemEleventh = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemTwelfth = New System.Windows.Forms.ToolStripMenuItem
        Me.SeparatorSecond = New System.Windows.Forms.ToolStripSeparator
        Me.SeparatorThird = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItemThirteenth = New System.Windows.Forms.ToolStripMenuItem
        Me.SeparatorFourth = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItemFourteenth = New System.Windows.Forms.ToolStripMenuItem
        Me.PanelMain = New DevComponents.DotNetBar.PanelEx
        Me.ContextMenuMain = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.MenuItemFifteenth = New System.Windows.Forms.ToolStripMenuItem
        Me.SeparatorNinth = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItemTwentyFourth = New System.Windows.Forms.ToolStripMenuItem
        Me.SeparatorTenth = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItemTwentyFifth = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemTwentySixth = New System.Windows.Forms.ToolStripMenuItem
        Me.SeparatorSeventh = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItemTwentySecond = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextMenuSecond = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.MenuItemSixteenth = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemSeventeenth = New System.Windows.Forms.ToolStripMenuItem
        Me.SeparatorFifth = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItemEighteenth = New System.Windows.Forms.ToolStripMenuItem
        Me.MainTimer = New System.Windows.Forms.Timer(Me._components)
        CType(Me.MainSplitter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainSplitter.Panel1.SuspendLayout()
        Me.MainSplitter.Panel2.SuspendLayout()
        Me.MainSplitter.SuspendLayout()
        Me.SearchPanel.SuspendLayout()
        CType(Me.SideSplitter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SideSplitter.Panel1.SuspendLayout()
        Me.SideSplitter.Panel2.SuspendLayout()
        Me.SideSplitter.SuspendLayout()
        Me.TreeContextMenu.SuspendLayout()
        Me.LeftPanel.SuspendLayout()
        Me.StatusPanel.SuspendLayout()
        Me.RightPanel.SuspendLayout()
        Me.BottomPanel.SuspendLayout()
        Me.MainRibbon.SuspendLayout()
        Me.RibbonContentPanel.SuspendLayout()
        Me.RibbonPanelMain.SuspendLayout()
        Me.MenuStripMain.SuspendLayout()
        Me.ContextMenuMain.SuspendLayout()
        Me.ContextMenuSecond.SuspendLayout()
        Me.SuspendLayout()
        '
        'OpenMenuItem
        '
        Me.OpenMenuItem.Name = StringResolver.jy(1285880448)
        Me.OpenMenuItem.Size = New System.Drawing.Size(32, 19)
        '
        'SaveMenuItem
        '
        Me.SaveMenuItem.Name = StringResolver.jy(1285880479)
        Me.SaveMenuItem.Size = New System.Drawing.Size(32, 19)
        '
        'FileMenuSeparator
        '
        Me.FileMenuSeparator.Name = StringResolver.jy(1285850434)
        Me.FileMenuSeparator.Size = New System.Drawing.Size(6, 6)
        '
        'ExitMenuItem
        '
        Me.ExitMenuItem.Name = StringResolver.jy(1285850461)
        Me.ExitMenuItem.Size = New System.Drawing.Size(32, 19)
        '
        'ViewMenuItem
        '
        Me.ViewMenuItem.Name = StringResolver.jy(1285850490)
        Me.ViewMenuItem.Size = New System.Drawing.Size(32, 19)
        '
        'ToolsMenuItem
        '
        Me.ToolsMenuItem.Name = StringResolver.jy(1285850389)
        Me.ToolsMenuItem.Size = New System.Drawing.Size(32, 19)
        '
        'HelpMenuItem
        '
        Me.HelpMenuItem.Name = StringResolver.jy(1285850417)
        Me.HelpMenuItem.Size = New System.Drawing.Size(32, 19)
        '
        'FileMenuItem
        '
        Me.FileMenuItem.Name = StringResolver.jy(1285850575)
        Me.FileMenuItem.Size = New System.Drawing.Size(32, 19)
        '
        'EditMenuItem
        '
        Me.EditMenuItem.Name = StringResolver.jy(1285850598)
        Me.EditMenuItem.Size = New System.Drawing.Size(32, 19)
        '
        'MainSplitter
        '
        Me.MainSplitter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainSplitter.Location = New System.Drawing.Point(5, 158)
        Me.MainSplitter.Name = StringResolver.jy(1285850499)
        '
        'MainSplitter.Panel1
        '
        Me.MainSplitter.Panel1.Controls.Add(Me.ExplorerTree)
        Me.MainSplitter.Panel1.Controls.Add(Me.SearchPanel)
        Me.MainSplitter.Panel1.Padding = New System.Windows.Forms.Padding(5, 5, 0, 5)
        Me.MainSplitter.Panel1.UseWaitCursor = True
        '
        'MainSplitter.Panel2
        '
        Me.MainSplitter.Panel2.Controls.Add(Me.SideSplitter)
        Me.MainSplitter.Panel2.Margin = New System.Windows.Forms.Padding(3)
        Me.MainSplitter.Panel2.Padding = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.MainSplitter.Panel2.UseWaitCursor = True
        Me.MainSplitter.Size = New System.Drawing.Size(1286, 349)
        Me.MainSplitter.SplitterDistance = 421
        Me.MainSplitter.SplitterWidth = 5
        Me.MainSplitter.TabIndex = 3
        Me.MainSplitter.UseWaitCursor = True
        '
        'ExplorerTree
        '
        Me.ExplorerTree.AllowDrag = False
        Me.ExplorerTree.AllowDrop = True
        Me.ExplorerTree.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.ExplorerTree.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ExplorerTree.Location = New System.Drawing.Point(5, 28)
        Me.ExplorerTree.Name = StringResolver.jy(1285850521)
        TreeNode85.Name = ""
        TreeNode85.Text = StringResolver.jy(1285880226)
        TreeNode86.ImageIndex = 344
        TreeNode86.Name = ""
        TreeNode86.SelectedImageIndex = 344
        TreeNode86.Text = StringResolver.jy(1285880236)
        TreeNode87.Name = ""
        TreeNode87.Text = StringResolver.jy(1285880226)
        TreeNode88.ImageIndex = 345
        TreeNode88.Name = ""
        TreeNode88.SelectedImageIndex = 345
        TreeNode88.Text = StringResolver.jy(1285880252)
        TreeNode89.Name = ""
        TreeNode89.Text = StringResolver.jy(1285880226)
        TreeNode90.ImageIndex = 15
        TreeNode90.Name = ""
        TreeNode90.SelectedImageIndex = 15
        TreeNode90.Text = StringResolver.jy(1285879883)
        TreeNode91.Name = ""
        TreeNode91.Text = StringResolver.jy(1285880226)
        TreeNode92.ImageIndex = 346
        TreeNode92.Name = ""
        TreeNode92.SelectedImageIndex = 346
        TreeNode92.Text = StringResolver.jy(1285879902)
        TreeNode93.Name = ""
        TreeNode93.Text = StringResolver.jy(1285880226)
        TreeNode94.ImageIndex = 347
        TreeNode94.Name = ""
        TreeNode94.SelectedImageIndex = 347
        TreeNode94.Text = StringResolver.jy(1285879919)
        TreeNode95.Name = ""
        TreeNode95.Text = StringResolver.jy(1285880226)
        TreeNode96.ImageIndex = 348
        TreeNode96.Name = ""
        TreeNode96.SelectedImageIndex = 348
        TreeNode96.Text = StringResolver.jy(1285879933)
        TreeNode97.ImageIndex = 349
        TreeNode97.Name = ""
        TreeNode97.SelectedImageIndex = 349
        TreeNode97.Text = StringResolver.jy(1285879816)
        TreeNode98.Name = ""
        TreeNode98.Text = StringResolver.jy(1285880226)
        TreeNode99.ImageIndex = 350
        TreeNode99.Name = ""
        TreeNode99.SelectedImageIndex = 350
        TreeNode99.Text = StringResolver.jy(1285879830)
        TreeNode100.Name = ""
        TreeNode100.Text = StringResolver.jy(1285880226)
        TreeNode101.ImageIndex = 21
        TreeNode101.Name = ""
        TreeNode101.SelectedImageIndex = 21
        TreeNode101.Text = StringResolver.jy(1285879850)
        TreeNode102.Name = ""
        TreeNode102.Text = StringResolver.jy(1285880226)
        TreeNode103.ImageIndex = 351
        TreeNode103.Name = ""
        TreeNode103.SelectedImageIndex = 351
        TreeNode103.Text = StringResolver.jy(1285880000)
        TreeNode104.Name = ""
        TreeNode104.Text = StringResolver.jy(1285880226)
        TreeNode105.ImageIndex = 352
        TreeNode105.Name = ""
        TreeNode105.SelectedImageIndex = 352
        TreeNode105.Text = StringResolver.jy(1285880014)
        TreeNode106.Name = ""
        TreeNode106.Text = StringResolver.jy(1285880226)
        TreeNode107.ImageIndex = 17
        TreeNode107.Name = ""
        TreeNode107.SelectedImageIndex = 17
        TreeNode107.Text = StringResolver.jy(1285880026)
        TreeNode108.Name = ""
        TreeNode108.Text = StringResolver.jy(1285880226)
        TreeNode109.ImageIndex = 353
        TreeNode109.Name = ""
        TreeNode109.SelectedImageIndex = 353
        TreeNode109.Text = StringResolver.jy(1285880040)
        TreeNode110.ImageIndex = 31
        TreeNode110.Name = ""
        TreeNode110.SelectedImageIndex = 31
        TreeNode110.Text = StringResolver.jy(1285879938)
        TreeNode111.Name = ""
        TreeNode111.Text = StringResolver.jy(1285880226)
        TreeNode112.ImageIndex = 354
        TreeNode112.Name = ""
        TreeNode112.SelectedImageIndex = 354
        TreeNode112.Text = StringResolver.jy(1285879956)
        TreeNode113.Name = ""
        TreeNode113.Text = StringResolver.jy(1285880226)
        TreeNode114.ImageIndex = 355
        TreeNode114.Name = ""
        TreeNode114.SelectedImageIndex = 355
        TreeNode114.Text = StringResolver.jy(1285878946)
        TreeNode115.Name = ""
        TreeNode115.Text = StringResolver.jy(1285880226)
        TreeNode116.ImageIndex = 3
        TreeNode116.Name = ""
        TreeNode116.SelectedImageIndex = 3
        TreeNode116.Text = StringResolver.jy(1285879972)
        TreeNode117.Name = ""
        TreeNode117.Text = StringResolver.jy(1285880226)
        TreeNode118.ImageIndex = 3
        TreeNode118.Name = ""
        TreeNode118.SelectedImageIndex = 3
        TreeNode118.Text = StringResolver.jy(1285879991)
        TreeNode119.Name = ""
        TreeNode119.Text = StringResolver.jy(1285880226)
        TreeNode120.ImageIndex = 3
        TreeNode120.Name = ""
        TreeNode120.SelectedImageIndex = 3
        TreeNode120.Text = StringResolver.jy(1285880646)
        TreeNode121.Name = ""
        TreeNode121.Text = StringResolver.jy(1285880226)
        TreeNode122.ImageIndex = 3
        TreeNode122.Name = ""
        TreeNode122.SelectedImageIndex = 3
        TreeNode122.Text = StringResolver.jy(1285880665)
        TreeNode123.Name = ""
        TreeNode123.Text = StringResolver.jy(1285880226)
        TreeNode124.ImageIndex = 3
        TreeNode124.Name = ""
        TreeNode124.SelectedImageIndex = 3
        TreeNode124.Text = StringResolver.jy(1285880683)
        TreeNode125.ImageIndex = 3
        TreeNode125.Name = ""
        TreeNode125.SelectedImageIndex = 3
        TreeNode125.Text = StringResolver.jy(1285880698)
        TreeNode126.ImageIndex = 3
        TreeNode126.Name = ""
        TreeNode126.SelectedImageIndex = 3
        TreeNode126.Text = StringResolver.jy(1285880589)
        TreeNode127.Name = ""
        TreeNode127.Text = StringResolver.jy(1285880226)
        TreeNode128.ImageIndex = 3
        TreeNode128.Name = ""
        TreeNode128.SelectedImageIndex = 3
        TreeNode128.Text = StringResolver.jy(1285880602)
        TreeNode129.Name = ""
        TreeNode129.Text = StringResolver.jy(1285880226)
        TreeNode130.ImageIndex = 3
        TreeNode130.Name = ""
        TreeNode130.SelectedImageIndex = 3
        TreeNode130.Text = StringResolver.jy(1285880617)
        TreeNode131.ImageIndex = 3
        TreeNode131.Name = ""
        TreeNode131.SelectedImageIndex = 3
        TreeNode131.Text = StringResolver.jy(1285880631)
        TreeNode132.Name = ""
        TreeNode132.Text = StringResolver.jy(1285880226)
        TreeNode133.ImageIndex = 3
        TreeNode133.Name = ""
        TreeNode133.SelectedImageIndex = 3
        TreeNode133.Text = StringResolver.jy(1285880638)
        TreeNode134.ImageIndex = 3
        TreeNode134.Name = ""
        TreeNode134.SelectedImageIndex = 3
        TreeNode134.Text = StringResolver.jy(1285880854)
        TreeNode135.Name = ""
        TreeNode135.Text = StringResolver.jy(1285880226)
        TreeNode136.ImageIndex = 3
        TreeNode136.Name = ""
        TreeNode136.SelectedImageIndex = 3
        TreeNode136.Text = StringResolver.jy(1285880784)
        TreeNode137.Name = ""
        TreeNode137.Text = StringResolver.jy(1285880226)
        TreeNode138.ImageIndex = 3
        TreeNode138.Name = ""
        TreeNode138.SelectedImageIndex = 3
        TreeNode138.Text = StringResolver.jy(1285880814)
        TreeNode139.ImageIndex = 3
        TreeNode139.Name = ""
        TreeNode139.SelectedImageIndex = 3
        TreeNode139.Text = StringResolver.jy(1285880829)
        TreeNode140.ImageIndex = 3
        TreeNode140.Name = ""
        TreeNode140.SelectedImageIndex = 3
        TreeNode140.Text = StringResolver.jy(1285880713)
        TreeNode141.Name = ""
        TreeNode141.Text = StringResolver.jy(1285880226)
        TreeNode142.ImageIndex = 3
        TreeNode142.Name = ""
        TreeNode142.SelectedImageIndex = 3
        TreeNode142.Text = StringResolver.jy(1285880722)
        TreeNode143.Name = ""
        TreeNode143.Text = StringResolver.jy(1285880226)
        TreeNode144.ImageIndex = 3
        TreeNode144.Name = ""
        TreeNode144.SelectedImageIndex = 3
        TreeNode144.Text = StringResolver.jy(1285880742)
        TreeNode145.ImageIndex = 3
        TreeNode145.Name = ""
        TreeNode145.SelectedImageIndex = 3
        TreeNode145.Text = StringResolver.jy(1285880385)
        TreeNode146.Name = ""
        TreeNode146.Text = StringResolver.jy(1285880226)
        TreeNode147.ImageIndex = 3
        TreeNode147.Name = ""
        TreeNode147.SelectedImageIndex = 3
        TreeNode147.Text = StringResolver.jy(1285880396)
        TreeNode148.Name = ""
        TreeNode148.Text = StringResolver.jy(1285880226)
        TreeNode149.ImageIndex = 3
        TreeNode149.Name = ""
        TreeNode149.SelectedImageIndex = 3
        TreeNode149.Text = StringResolver.jy(1285880431)
        TreeNode150.Name = ""
        TreeNode150.Text = StringResolver.jy(1285880226)
        TreeNode151.ImageIndex = 3
        TreeNode151.Name = ""
        TreeNode151.SelectedImageIndex = 3
        TreeNode151.Text = StringResolver.jy(1285880441)
        TreeNode152.Name = ""
        TreeNode152.Text = StringResolver.jy(1285880226)
        TreeNode153.ImageIndex = 3
        TreeNode153.Name = ""
        TreeNode153.SelectedImageIndex = 3
        TreeNode153.Text = StringResolver.jy(1285880335)
        TreeNode154.Name = ""
        TreeNode154.Text = StringResolver.jy(1285880226)
        TreeNode155.ImageIndex = 63
        TreeNode155.Name = ""
        TreeNode155.SelectedImageIndex = 63
        TreeNode155.Text = StringResolver.jy(1285880357)
        TreeNode156.Name = ""
        TreeNode156.Text = StringResolver.jy(1285880226)
        TreeNode157.ImageIndex = 63
        TreeNode157.Name = ""
        TreeNode157.SelectedImageIndex = 63
        TreeNode157.Text = StringResolver.jy(1285880376)
        TreeNode158.Name = ""
        TreeNode158.Text = StringResolver.jy(1285880226)
        TreeNode159.ImageIndex = 63
        TreeNode159.Name = ""
        TreeNode159.SelectedImageIndex = 63
        TreeNode159.Text = StringResolver.jy(1285880523)
        TreeNode160.Name = ""
        TreeNode160.Text = StringResolver.jy(1285880226)
        TreeNode161.ImageIndex = 63
        TreeNode161.Name = ""
        TreeNode161.SelectedImageIndex = 63
        TreeNode161.Text = StringResolver.jy(1285880549)
        TreeNode162.ImageIndex = 34
        TreeNode162.Name = ""
        TreeNode162.SelectedImageIndex = 34
        TreeNode162.Text = StringResolver.jy(1285879956)
        Me.ExplorerTree.SelectedNode = TreeNode162
        Me.ExplorerTree.SelectPath = StringResolver.jy(1285850534)
        Me.ExplorerTree.ShowRootLines = False
        Me.ExplorerTree.Size = New System.Drawing.Size(416, 316)
        Me.ExplorerTree.TabIndex = 1
        Me.ExplorerTree.UseWaitCursor = True
        '
        'SearchPanel
        '
        Me.SearchPanel.Controls.Add(Me.SelectionComboBox)
        Me.SearchPanel.Controls.Add(Me.StatusLabel)
        Me.SearchPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.SearchPanel.Location = New System.Drawing.Point(5, 5)
        Me.SearchPanel.Name = StringResolver.jy(1285850199)
        Me.SearchPanel.Size = New System.Drawing.Size(416, 23)
        Me.SearchPanel.TabIndex = 4
        Me.SearchPanel.UseWaitCursor = True
        '
        'SelectionComboBox
        '
        Me.SelectionComboBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SelectionComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SelectionComboBox.FormattingEnabled = True
        Me.SelectionComboBox.Location = New System.Drawing.Point(71, 0)
        Me.SelectionComboBox.Name = StringResolver.jy(1285850210)
        Me.SelectionComboBox.Size = New System.Drawing.Size(345, 21)
        Me.SelectionComboBox.TabIndex = 0
        Me.SelectionComboBox.UseWaitCursor = True
        '
        'StatusLabel
        '
        Me.StatusLabel.Dock = System.Windows.Forms.DockStyle.Left
        Me.StatusLabel.Location = New System.Drawing.Point(0, 0)
        Me.StatusLabel.Name = StringResolver.jy(1285850228)
        Me.StatusLabel.Size = New System.Drawing.Size(71, 23)
        Me.StatusLabel.TabIndex = 3
        Me.StatusLabel.Text = StringResolver.jy(1285826193)
        Me.StatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.StatusLabel.UseWaitCursor = True
        '
        'SideSplitter
        '
        Me.SideSplitter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SideSplitter.Location = New System.Drawing.Point(6, 5)
        Me.SideSplitter.Name = StringResolver.jy(1285850116)
        Me.SideSplitter.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SideSplitter.Panel1
        '
        Me.SideSplitter.Panel1.Controls.Add(Me.InteractiveControl)
        Me.SideSplitter.Panel1.Controls.Add(Me.SearchView)
        Me.SideSplitter.Panel1.UseWaitCursor = True
        '
        'SideSplitter.Panel2
        '
        Me.SideSplitter.Panel2.Controls.Add(Me.ItemListView)
        Me.SideSplitter.Panel2.UseWaitCursor = True
        Me.SideSplitter.Size = New System.Drawing.Size(848, 339)
        Me.SideSplitter.SplitterDistance = 217
        Me.SideSplitter.TabIndex = 2
        Me.SideSplitter.UseWaitCursor = True
        '
        'InteractiveControl
        '
        Me.InteractiveControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.InteractiveControl.SetFileExtension(Nothing)
        Me.InteractiveControl.SetFileFilter(StringResolver.jy(1285831139))
        Me.InteractiveControl.SetFileMask("")
        Me.InteractiveControl.CurrentFile(CType(Nothing, String))
        Me.InteractiveControl.SetFullRowSelect(False)
        Me.InteractiveControl.SetLabelWrap(True)
        Me.InteractiveControl.Location = New System.Drawing.Point(0, 0)
        Me.InteractiveControl.SetMultiSelect(True)
        Me.InteractiveControl.Name = StringResolver.jy(1285850130)
        Me.InteractiveControl.LoadFolder("")
        Me.InteractiveControl.SetRootPathFont(New System.Drawing.Font(StringResolver.jy(1285833596), 10.0!))
        Me.InteractiveControl.SelectedItem(CType(Nothing, System.Windows.Forms.ListViewItem))
        Me.InteractiveControl.SetShowHidden(True)
        Me.InteractiveControl.SetShowSystemFiles(False)
        Me.InteractiveControl.Size = New System.Drawing.Size(848, 217)
        Me.InteractiveControl.TabIndex = 0
        Me.InteractiveControl.UseWaitCursor = True
        '
        'SearchView
        '
        Me.SearchView.SetStopRequested(False)
        Me.SearchView.ContextMenuStrip = Me.TreeContextMenu
        Me.SearchView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SearchView.SetSelectedPath(Nothing)
        Me.SearchView.SetResultCount(0)
        Me.SearchView.Location = New System.Drawing.Point(0, 0)
        Me.SearchView.Name = StringResolver.jy(1285850150)
        Me.SearchView.Size = New System.Drawing.Size(848, 217)
        Me.SearchView.TabIndex = 1
        Me.SearchView.UseWaitCursor = True
        '
        'TreeContextMenu
        '
        Me.TreeContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewFolderMenuItem, Me.PasteMenuItem, Me.ContextMenuItemThird, Me.ContextSeparator, Me.RenameMenuItem, Me.DeleteMenuItem, Me.DeleteSeparator, Me.ContextMenuItemSeventh, Me.ContextSeparatorSecond, Me.MenuItemNineteenth, Me.MenuItemTwentieth, Me.MenuItemTwentyFirst, Me.SeparatorSixth, Me.PropertiesMenuItem, Me.RefreshMenuItem, Me.RefreshSeparator, Me.MenuItemTwentyThird, Me.SeparatorEighth, Me.CopyMenuItem})
        Me.TreeContextMenu.Name = StringResolver.jy(1285850171)
        Me.TreeContextMenu.Size = New System.Drawing.Size(165, 326)
        '
        'NewFolderMenuItem
        '
        Me.NewFolderMenuItem.Name = StringResolver.jy(1285850312)
        Me.NewFolderMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.NewFolderMenuItem.Text = StringResolver.jy(1285850326)
        '
        'PasteMenuItem
        '
        Me.PasteMenuItem.Image = Resources2.GetBitmapResource20()
        Me.PasteMenuItem.Name = StringResolver.jy(1285850338)
        Me.PasteMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.PasteMenuItem.Text = StringResolver.jy(1285874559)
        '
        'ContextMenuItemThird
        '
        Me.ContextMenuItemThird.Name = StringResolver.jy(1285850357)
        Me.ContextMenuItemThird.Size = New System.Drawing.Size(164, 22)
        Me.ContextMenuItemThird.Text = StringResolver.jy(1285850244)
        '
        'ContextSeparator
        '
        Me.ContextSeparator.Name = StringResolver.jy(1285850259)
        Me.ContextSeparator.Size = New System.Drawing.Size(161, 6)
        '
        'RenameMenuItem
        '
        Me.RenameMenuItem.Image = Resources2.GetBitmapResource26()
        Me.RenameMenuItem.Name = StringResolver.jy(1285850285)
        Me.RenameMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.RenameMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.RenameMenuItem.Text = StringResolver.jy(1285871069)
        '
        'DeleteMenuItem
        '
        Me.DeleteMenuItem.Image = Resources2.GetBitmapResource04()
        Me.DeleteMenuItem.Name = StringResolver.jy(1285850299)
        Me.DeleteMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.DeleteMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.DeleteMenuItem.Text = StringResolver.jy(1285850950)
        '
        'DeleteSeparator
        '
        Me.DeleteSeparator.Name = StringResolver.jy(1285850964)
        Me.DeleteSeparator.Size = New System.Drawing.Size(161, 6)
        '
        'ContextMenuItemSeventh
        '
        Me.ContextMenuItemSeventh.Name = StringResolver.jy(1285850990)
        Me.ContextMenuItemSeventh.Size = New System.Drawing.Size(164, 22)
        Me.ContextMenuItemSeventh.Text = StringResolver.jy(1285850881)
        '
        'ContextSeparatorSecond
        '
        Me.ContextSeparatorSecond.Name = StringResolver.jy(1285850899)
        Me.ContextSeparatorSecond.Size = New System.Drawing.Size(161, 6)
        '
        'MenuItemNineteenth
        '
        Me.MenuItemNineteenth.Name = StringResolver.jy(1285850924)
        Me.MenuItemNineteenth.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X
        Me.MenuItemNineteenth.Size = New System.Drawing.Size(164, 22)
        Me.MenuItemNineteenth.Text = StringResolver.jy(1285850939)
        '
        'MenuItemTwentieth
        '
        Me.MenuItemTwentieth.Name = StringResolver.jy(1285851080)
        Me.MenuItemTwentieth.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C
        Me.MenuItemTwentieth.Size = New System.Drawing.Size(164, 22)
        Me.MenuItemTwentieth.Text = StringResolver.jy(1285851094)
        '
        'MenuItemTwentyFirst
        '
        Me.MenuItemTwentyFirst.Name = StringResolver.jy(1285851108)
        Me.MenuItemTwentyFirst.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V
        Me.MenuItemTwentyFirst.Size = New System.Drawing.Size(164, 22)
        Me.MenuItemTwentyFirst.Text = StringResolver.jy(1285851125)
        '
        'SeparatorSixth
        '
        Me.SeparatorSixth.Name = StringResolver.jy(1285851012)
        Me.SeparatorSixth.Size = New System.Drawing.Size(161, 6)
        '
        'PropertiesMenuItem
        '
        Me.PropertiesMenuItem.Image = Resources2.GetBitmapResource22()
        Me.PropertiesMenuItem.Name = StringResolver.jy(1285851038)
        Me.PropertiesMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.PropertiesMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.PropertiesMenuItem.Text = StringResolver.jy(1285851054)
        '
        'RefreshMenuItem
        '
        Me.RefreshMenuItem.Image = Resources2.GetBitmapResource03()
        Me.RefreshMenuItem.Name = StringResolver.jy(1285851071)
        Me.RefreshMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.RefreshMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.RefreshMenuItem.Text = StringResolver.jy(1285879171)
        '
        'RefreshSeparator
        '
        Me.RefreshSeparator.Name = StringResolver.jy(1285850703)
        Me.RefreshSeparator.Size = New System.Drawing.Size(161, 6)
        '
        'MenuItemTwentyThird
        '
        Me.MenuItemTwentyThird.Image = Resources2.GetBitmapResource17()
        Me.MenuItemTwentyThird.Name = StringResolver.jy(1285850729)
        Me.MenuItemTwentyThird.Size = New System.Drawing.Size(164, 22)
        Me.MenuItemTwentyThird.Text = StringResolver.jy(1285880840)
        '
        'SeparatorEighth
        '
        Me.SeparatorEighth.Name = StringResolver.jy(1285850746)
        Me.SeparatorEighth.Size = New System.Drawing.Size(161, 6)
        '
        'CopyMenuItem
        '
        Me.CopyMenuItem.Image = Resources2.GetBitmapResource06()
        Me.CopyMenuItem.Name = StringResolver.jy(1285850644)
        Me.CopyMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.CopyMenuItem.Text = StringResolver.jy(1285850664)
        '
        'ItemListView
        '
        Me.ItemListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.NameColumnHeader, Me.SizeColumnHeader, Me.ColumnHeaderThird, Me.ColumnHeaderFourth, Me.DateColumnHeader})
        Me.ItemListView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ItemListView.FullRowSelect = True
        Me.ItemListView.Location = New System.Drawing.Point(0, 0)
        Me.ItemListView.MultiSelect = False
        Me.ItemListView.Name = StringResolver.jy(1285874074)
        Me.ItemListView.Size = New System.Drawing.Size(848, 118)
        Me.ItemListView.TabIndex = 0
        Me.ItemListView.UseCompatibleStateImageBehavior = False
        Me.ItemListView.UseWaitCursor = True
        Me.ItemListView.View = System.Windows.Forms.View.Details
        '
        'NameColumnHeader
        '
        Me.NameColumnHeader.Text = StringResolver.jy(1285874090)
        Me.NameColumnHeader.Width = 88
        '
        'SizeColumnHeader
        '
        Me.SizeColumnHeader.Text = StringResolver.jy(1285826177)
        Me.SizeColumnHeader.Width = 198
        '
        'ColumnHeaderThird
        '
        Me.ColumnHeaderThird.Text = StringResolver.jy(1285826278)
        Me.ColumnHeaderThird.Width = 67
        '
        'ColumnHeaderFourth
        '
        Me.ColumnHeaderFourth.Text = StringResolver.jy(1285826204)
        Me.ColumnHeaderFourth.Width = 83
        '
        'DateColumnHeader
        '
        Me.DateColumnHeader.Text = StringResolver.jy(1285850683)
        Me.DateColumnHeader.Width = 78
        '
        'LeftPanel
        '
        Me.LeftPanel.Controls.Add(Me.StatusPanel)
        Me.LeftPanel.Controls.Add(Me.RightPanel)
        Me.LeftPanel.Controls.Add(Me.BottomPanel)
        Me.LeftPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LeftPanel.Location = New System.Drawing.Point(5, 507)
        Me.LeftPanel.Name = StringResolver.jy(1285850829)
        Me.LeftPanel.Size = New System.Drawing.Size(1286, 50)
        Me.LeftPanel.TabIndex = 5
        Me.LeftPanel.UseWaitCursor = True
        Me.LeftPanel.Visible = False
        '
        'StatusPanel
        '
        Me.StatusPanel.Controls.Add(Me.CancelButton)
        Me.StatusPanel.Dock = System.Windows.Forms.DockStyle.Left
        Me.StatusPanel.Location = New System.Drawing.Point(0, 0)
        Me.StatusPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.StatusPanel.Name = StringResolver.jy(1285868527)
        Me.StatusPanel.Padding = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.StatusPanel.Size = New System.Drawing.Size(140, 50)
        Me.StatusPanel.TabIndex = 7
        Me.StatusPanel.UseWaitCursor = True
        '
        'CancelButton
        '
        Me.CancelButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CancelButton.Image = CType(resources.GetObject(StringResolver.jy(1285850844)), System.Drawing.Image)
        Me.CancelButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CancelButton.Location = New System.Drawing.Point(6, 5)
        Me.CancelButton.Name = StringResolver.jy(1285850864)
        Me.CancelButton.Size = New System.Drawing.Size(128, 40)
        Me.CancelButton.TabIndex = 4
        Me.CancelButton.Text = StringResolver.jy(1285878032)
        Me.CancelButton.UseVisualStyleBackColor = True
        Me.CancelButton.UseWaitCursor = True
        '
        'RightPanel
        '
        Me.RightPanel.Controls.Add(Me.SecondaryButton)
        Me.RightPanel.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightPanel.Location = New System.Drawing.Point(1006, 0)
        Me.RightPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.RightPanel.Name = StringResolver.jy(1285868445)
        Me.RightPanel.Padding = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.RightPanel.Size = New System.Drawing.Size(140, 50)
        Me.RightPanel.TabIndex = 6
        Me.RightPanel.UseWaitCursor = True
        '
        'SecondaryButton
        '
        Me.SecondaryButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SecondaryButton.Image = CType(resources.GetObject(StringResolver.jy(1285850878)), System.Drawing.Image)
        Me.SecondaryButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SecondaryButton.Location = New System.Drawing.Point(6, 5)
        Me.SecondaryButton.Name = StringResolver.jy(1285850771)
        Me.SecondaryButton.Size = New System.Drawing.Size(128, 40)
        Me.SecondaryButton.TabIndex = 0
        Me.SecondaryButton.Text = StringResolver.jy(1285850950)
        Me.SecondaryButton.UseVisualStyleBackColor = True
        Me.SecondaryButton.UseWaitCursor = True
        '
        'BottomPanel
        '
        Me.BottomPanel.Controls.Add(Me.PrimaryButton)
        Me.BottomPanel.Dock = System.Windows.Forms.DockStyle.Right
        Me.BottomPanel.Location = New System.Drawing.Point(1146, 0)
        Me.BottomPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.BottomPanel.Name = StringResolver.jy(1285824791)
        Me.BottomPanel.Padding = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.BottomPanel.Size = New System.Drawing.Size(140, 50)
        Me.BottomPanel.TabIndex = 5
        Me.BottomPanel.UseWaitCursor = True
        '
        'PrimaryButton
        '
        Me.PrimaryButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PrimaryButton.Enabled = False
        Me.PrimaryButton.Image = CType(resources.GetObject(StringResolver.jy(1285850782)), System.Drawing.Image)
        Me.PrimaryButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.PrimaryButton.Location = New System.Drawing.Point(6, 5)
        Me.PrimaryButton.Name = StringResolver.jy(1285871055)
        Me.PrimaryButton.Size = New System.Drawing.Size(128, 40)
        Me.PrimaryButton.TabIndex = 0
        Me.PrimaryButton.Text = StringResolver.jy(1285871069)
        Me.PrimaryButton.UseVisualStyleBackColor = True
        Me.PrimaryButton.UseWaitCursor = True
        '
        'SaveDialog
        '
        Me.SaveDialog.DefaultExt = StringResolver.jy(1285831139)
        Me.SaveDialog.Title = StringResolver.jy(1285874502)
        '
        'MainRibbon
        '
        Me.MainRibbon.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        Me.MainRibbon.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.MainRibbon.CaptionVisible = True
        Me.MainRibbon.Controls.Add(Me.RibbonContentPanel)
        Me.MainRibbon.Controls.Add(Me.RibbonPanelMain)
        Me.MainRibbon.Dock = System.Windows.Forms.DockStyle.Top
        Me.MainRibbon.ForeColor = System.Drawing.Color.Black
        Me.MainRibbon.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.HomeTabItem, Me.RibbonTabMain})
        Me.MainRibbon.KeyTipsFont = New System.Drawing.Font(StringResolver.jy(1285850802), 7.0!)
        Me.MainRibbon.Location = New System.Drawing.Point(5, 1)
        Me.MainRibbon.Name = StringResolver.jy(1285849409)
        Me.MainRibbon.QuickToolbarItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.QuickAccessCustomizeItem})
        Me.MainRibbon.Size = New System.Drawing.Size(1286, 157)
        Me.MainRibbon.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.MainRibbon.SystemText.MaximizeRibbonText = StringResolver.jy(1285876633)
        Me.MainRibbon.SystemText.MinimizeRibbonText = StringResolver.jy(1285876307)
        Me.MainRibbon.SystemText.QatAddItemText = StringResolver.jy(1285849428)
        Me.MainRibbon.SystemText.QatCustomizeMenuLabel = StringResolver.jy(1285849349)
        Me.MainRibbon.SystemText.QatCustomizeText = StringResolver.jy(1285849396)
        Me.MainRibbon.SystemText.QatDialogAddButton = StringResolver.jy(1285849570)
        Me.MainRibbon.SystemText.QatDialogCancelButton = StringResolver.jy(1285824682)
        Me.MainRibbon.SystemText.QatDialogCaption = StringResolver.jy(1285876435)
        Me.MainRibbon.SystemText.QatDialogCategoriesLabel = StringResolver.jy(1285879056)
        Me.MainRibbon.SystemText.QatDialogOkButton = StringResolver.jy(1285867747)
        Me.MainRibbon.SystemText.QatDialogPlacementCheckbox = StringResolver.jy(1285878797)
        Me.MainRibbon.SystemText.QatDialogRemoveButton = StringResolver.jy(1285879171)
        Me.MainRibbon.SystemText.QatPlaceAboveRibbonText = StringResolver.jy(1285879215)
        Me.MainRibbon.SystemText.QatPlaceBelowRibbonText = StringResolver.jy(1285878797)
        Me.MainRibbon.SystemText.QatRemoveItemText = StringResolver.jy(1285879012)
        Me.MainRibbon.TabGroupHeight = 14
        Me.MainRibbon.TabIndex = 7
        Me.MainRibbon.Text = StringResolver.jy(1285849409)
        Me.MainRibbon.UseWaitCursor = True
        '
        'RibbonContentPanel
        '
        Me.RibbonContentPanel.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.RibbonContentPanel.Controls.Add(Me.RibbonBarSecond)
        Me.RibbonContentPanel.Controls.Add(Me.RibbonBarMain)
        Me.RibbonContentPanel.Controls.Add(Me.ToolsRibbonBar)
        Me.RibbonContentPanel.Controls.Add(Me.ViewRibbonBar)
        Me.RibbonContentPanel.Controls.Add(Me.HomeRibbonBar)
        Me.RibbonContentPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonContentPanel.Location = New System.Drawing.Point(0, 55)
        Me.RibbonContentPanel.Name = StringResolver.jy(1285849590)
        Me.RibbonContentPanel.Padding = New System.Windows.Forms.Padding(3, 0, 3, 2)
        Me.RibbonContentPanel.Size = New System.Drawing.Size(1286, 102)
        Me.RibbonContentPanel.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonContentPanel.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonContentPanel.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonContentPanel.TabIndex = 1
        Me.RibbonContentPanel.UseWaitCursor = True
        '
        'RibbonBarSecond
        '
        Me.RibbonBarSecond.AutoOverflowEnabled = True
        Me.RibbonBarSecond.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBarSecond.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBarSecond.ContainerControlProcessDialogKey = True
        Me.RibbonBarSecond.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBarSecond.DragDropSupport = True
        Me.RibbonBarSecond.HorizontalItemAlignment = DevComponents.DotNetBar.eHorizontalItemsAlignment.Center
        Me.RibbonBarSecond.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ContainerFourth, Me.ButtonItemEleventh})
        Me.RibbonBarSecond.LicenseKey = StringResolver.jy(1285849483)
        Me.RibbonBarSecond.Location = New System.Drawing.Point(1092, 0)
        Me.RibbonBarSecond.Name = StringResolver.jy(1285849524)
        Me.RibbonBarSecond.Size = New System.Drawing.Size(304, 100)
        Me.RibbonBarSecond.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.RibbonBarSecond.TabIndex = 4
        Me.RibbonBarSecond.Text = StringResolver.jy(1285849155)
        Me.RibbonBarSecond.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBarSecond.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBarSecond.UseWaitCursor = True
        '
        'ContainerFourth
        '
        Me.ContainerFourth.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ContainerFourth.HorizontalItemAlignment = DevComponents.DotNetBar.eHorizontalItemsAlignment.Center
        Me.ContainerFourth.ItemSpacing = 0
        Me.ContainerFourth.Name = StringResolver.jy(1285849167)
        Me.ContainerFourth.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItemThird, Me.ButtonItemFourth, Me.ButtonItemTenth})
        Me.ContainerFourth.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'ButtonItemThird
        '
        Me.ButtonItemThird.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItemThird.Image = Resources2.GetBitmapResource30()
        Me.ButtonItemThird.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItemThird.Name = StringResolver.jy(1285849189)
        Me.ButtonItemThird.SubItemsExpandWidth = 14
        Me.ButtonItemThird.Text = StringResolver.jy(1285849206)
        '
        'ButtonItemFourth
        '
        Me.ButtonItemFourth.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItemFourth.Image = CType(resources.GetObject(StringResolver.jy(1285849095)), System.Drawing.Image)
        Me.ButtonItemFourth.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItemFourth.Name = StringResolver.jy(1285849116)
        Me.ButtonItemFourth.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItemNinth})
        Me.ButtonItemFourth.SubItemsExpandWidth = 14
        Me.ButtonItemFourth.Text = StringResolver.jy(1285849135)
        '
        'ButtonItemNinth
        '
        Me.ButtonItemNinth.Name = StringResolver.jy(1285849287)
        Me.ButtonItemNinth.Text = StringResolver.jy(1285849309)
        '
        'ButtonItemTenth
        '
        Me.ButtonItemTenth.Cursor = System.Windows.Forms.Cursors.Default
        Me.ButtonItemTenth.Image = CType(resources.GetObject(StringResolver.jy(1285849329)), System.Drawing.Image)
        Me.ButtonItemTenth.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItemTenth.Name = StringResolver.jy(1285849220)
        Me.ButtonItemTenth.SubItemsExpandWidth = 14
        Me.ButtonItemTenth.Text = StringResolver.jy(1285849155)
        '
        'ButtonItemEleventh
        '
        Me.ButtonItemEleventh.Image = CType(resources.GetObject(StringResolver.jy(1285849237)), System.Drawing.Image)
        Me.ButtonItemEleventh.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItemEleventh.Name = StringResolver.jy(1285849260)
        Me.ButtonItemEleventh.SubItemsExpandWidth = 14
        Me.ButtonItemEleventh.Text = StringResolver.jy(1285849921)
        '
        'RibbonBarMain
        '
        Me.RibbonBarMain.AutoOverflowEnabled = True
        Me.RibbonBarMain.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBarMain.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBarMain.ContainerControlProcessDialogKey = True
        Me.RibbonBarMain.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBarMain.DragDropSupport = True
        Me.RibbonBarMain.HorizontalItemAlignment = DevComponents.DotNetBar.eHorizontalItemsAlignment.Center
        Me.RibbonBarMain.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ContainerMain})
        Me.RibbonBarMain.LicenseKey = StringResolver.jy(1285849483)
        Me.RibbonBarMain.Location = New System.Drawing.Point(995, 0)
        Me.RibbonBarMain.Name = StringResolver.jy(1285849941)
        Me.RibbonBarMain.Size = New System.Drawing.Size(97, 100)
        Me.RibbonBarMain.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.RibbonBarMain.TabIndex = 3
        Me.RibbonBarMain.Text = StringResolver.jy(1285849956)
        Me.RibbonBarMain.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBarMain.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBarMain.UseWaitCursor = True
        '
        'ContainerMain
        '
        Me.ContainerMain.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ContainerMain.HorizontalItemAlignment = DevComponents.DotNetBar.eHorizontalItemsAlignment.Center
        Me.ContainerMain.ItemSpacing = 5
        Me.ContainerMain.Name = StringResolver.jy(1285849973)
        Me.ContainerMain.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItemSecond})
        Me.ContainerMain.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'ButtonItemSecond
        '
        Me.ButtonItemSecond.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItemSecond.Image = Resources2.GetBitmapResource23()
        Me.ButtonItemSecond.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItemSecond.Name = StringResolver.jy(1285849864)
        Me.ButtonItemSecond.SubItemsExpandWidth = 14
        Me.ButtonItemSecond.Text = StringResolver.jy(1285849885)
        '
        'ToolsRibbonBar
        '
        Me.ToolsRibbonBar.AutoOverflowEnabled = True
        Me.ToolsRibbonBar.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ToolsRibbonBar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ToolsRibbonBar.ContainerControlProcessDialogKey = True
        Me.ToolsRibbonBar.Dock = System.Windows.Forms.DockStyle.Left
        Me.ToolsRibbonBar.DragDropSupport = True
        Me.ToolsRibbonBar.HorizontalItemAlignment = DevComponents.DotNetBar.eHorizontalItemsAlignment.Center
        Me.ToolsRibbonBar.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItemFifth, Me.ToolsItemContainer, Me.ContainerThird, Me.ContainerSixth, Me.ButtonItemTwelfth})
        Me.ToolsRibbonBar.LicenseKey = StringResolver.jy(1285849483)
        Me.ToolsRibbonBar.Location = New System.Drawing.Point(639, 0)
        Me.ToolsRibbonBar.Name = StringResolver.jy(1285849905)
        Me.ToolsRibbonBar.Size = New System.Drawing.Size(356, 100)
        Me.ToolsRibbonBar.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ToolsRibbonBar.TabIndex = 2
        Me.ToolsRibbonBar.Text = StringResolver.jy(1285850048)
        Me.ToolsRibbonBar.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ToolsRibbonBar.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ToolsRibbonBar.UseWaitCursor = True
        '
        'ButtonItemFifth
        '
        Me.ButtonItemFifth.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItemFifth.Image = Resources2.GetBitmapResource21()
        Me.ButtonItemFifth.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItemFifth.Name = StringResolver.jy(1285850065)
        Me.ButtonItemFifth.SubItemsExpandWidth = 14
        Me.ButtonItemFifth.Text = StringResolver.jy(1285850089)
        '
        'ToolsItemContainer
        '
        Me.ToolsItemContainer.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ToolsItemContainer.HorizontalItemAlignment = DevComponents.DotNetBar.eHorizontalItemsAlignment.Center
        Me.ToolsItemContainer.ItemSpacing = 5
        Me.ToolsItemContainer.Name = StringResolver.jy(1285850102)
        Me.ToolsItemContainer.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.HelpButtonItem})
        Me.ToolsItemContainer.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'HelpButtonItem
        '
        Me.HelpButtonItem.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.HelpButtonItem.Image = CType(resources.GetObject(StringResolver.jy(1285849997)), System.Drawing.Image)
        Me.HelpButtonItem.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.HelpButtonItem.Name = StringResolver.jy(1285850021)
        Me.HelpButtonItem.SubItemsExpandWidth = 14
        Me.HelpButtonItem.Text = StringResolver.jy(1285850039)
        '
        'ContainerThird
        '
        Me.ContainerThird.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ContainerThird.HorizontalItemAlignment = DevComponents.DotNetBar.eHorizontalItemsAlignment.Center
        Me.ContainerThird.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ContainerThird.Name = StringResolver.jy(1285849671)
        Me.ContainerThird.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.CheckBoxFirst, Me.CheckBoxSecond, Me.CheckBoxThird})
        Me.ContainerThird.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ContainerThird.VerticalItemAlignment = DevComponents.DotNetBar.eVerticalItemsAlignment.Middle
        '
        'CheckBoxFirst
        '
        Me.CheckBoxFirst.Name = StringResolver.jy(1285849693)
        Me.CheckBoxFirst.Text = StringResolver.jy(1285849710)
        '
        'CheckBoxSecond
        '
        Me.CheckBoxSecond.Name = StringResolver.jy(1285849600)
        Me.CheckBoxSecond.Text = StringResolver.jy(1285849618)
        '
        'CheckBoxThird
        '
        Me.CheckBoxThird.Name = StringResolver.jy(1285849635)
        Me.CheckBoxThird.Text = StringResolver.jy(1285849661)
        '
        'ContainerSixth
        '
        Me.ContainerSixth.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ContainerSixth.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ContainerSixth.Name = StringResolver.jy(1285849805)
        Me.ContainerSixth.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.LabelMain, Me.TextBoxItemMain})
        Me.ContainerSixth.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'LabelMain
        '
        Me.LabelMain.Name = StringResolver.jy(1285849824)
        Me.LabelMain.Text = StringResolver.jy(1285849840)
        '
        'TextBoxItemMain
        '
        Me.TextBoxItemMain.Name = StringResolver.jy(1285849854)
        Me.TextBoxItemMain.WatermarkColor = System.Drawing.SystemColors.GrayText
        '
        'ButtonItemTwelfth
        '
        Me.ButtonItemTwelfth.Image = CType(resources.GetObject(StringResolver.jy(1285849742)), System.Drawing.Image)
        Me.ButtonItemTwelfth.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItemTwelfth.Name = StringResolver.jy(1285849764)
        Me.ButtonItemTwelfth.Text = StringResolver.jy(1285849780)
        '
        'ViewRibbonBar
        '
        Me.ViewRibbonBar.AutoOverflowEnabled = True
        Me.ViewRibbonBar.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ViewRibbonBar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ViewRibbonBar.ContainerControlProcessDialogKey = True
        Me.ViewRibbonBar.Dock = System.Windows.Forms.DockStyle.Left
        Me.ViewRibbonBar.DragDropSupport = True
        Me.ViewRibbonBar.HorizontalItemAlignment = DevComponents.DotNetBar.eHorizontalItemsAlignment.Center
        Me.ViewRibbonBar.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ViewItemContainer})
        Me.ViewRibbonBar.LicenseKey = StringResolver.jy(1285849483)
        Me.ViewRibbonBar.Location = New System.Drawing.Point(140, 0)
        Me.ViewRibbonBar.Name = StringResolver.jy(1285852489)
        Me.ViewRibbonBar.Size = New System.Drawing.Size(499, 100)
        Me.ViewRibbonBar.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ViewRibbonBar.TabIndex = 1
        Me.ViewRibbonBar.Text = StringResolver.jy(1285828310)
        Me.ViewRibbonBar.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ViewRibbonBar.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ViewRibbonBar.UseWaitCursor = True
        '
        'ViewItemContainer
        '
        Me.ViewItemContainer.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ViewItemContainer.HorizontalItemAlignment = DevComponents.DotNetBar.eHorizontalItemsAlignment.Center
        Me.ViewItemContainer.ItemSpacing = 5
        Me.ViewItemContainer.Name = StringResolver.jy(1285852505)
        Me.ViewItemContainer.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ExportButtonItem, Me.PrintButtonItem, Me.AboutButtonItem, Me.ExitButtonItem, Me.ButtonItemThirteenth, Me.ButtonItemSixteenth, Me.ButtonItemNineteenth})
        Me.ViewItemContainer.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'ExportButtonItem
        '
        Me.ExportButtonItem.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ExportButtonItem.Image = CType(resources.GetObject(StringResolver.jy(1285852524)), System.Drawing.Image)
        Me.ExportButtonItem.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ExportButtonItem.Name = StringResolver.jy(1285852420)
        Me.ExportButtonItem.ShowSubItems = False
        Me.ExportButtonItem.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ContainerSecond})
        Me.ExportButtonItem.SubItemsExpandWidth = 14
        Me.ExportButtonItem.Text = StringResolver.jy(1285874559)
        '
        'ContainerSecond
        '
        Me.ContainerSecond.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ContainerSecond.Name = StringResolver.jy(1285852438)
        Me.ContainerSecond.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'PrintButtonItem
        '
        Me.PrintButtonItem.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.PrintButtonItem.Image = CType(resources.GetObject(StringResolver.jy(1285852461)), System.Drawing.Image)
        Me.PrintButtonItem.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.PrintButtonItem.Name = StringResolver.jy(1285852614)
        Me.PrintButtonItem.ShowSubItems = False
        Me.PrintButtonItem.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ComboBoxMain})
        Me.PrintButtonItem.SubItemsExpandWidth = 14
        Me.PrintButtonItem.Text = StringResolver.jy(1285850664)
        '
        'ComboBoxMain
        '
        Me.ComboBoxMain.DropDownHeight = 106
        Me.ComboBoxMain.Name = StringResolver.jy(1285852637)
        Me.ComboBoxMain.Text = StringResolver.jy(1285852637)
        '
        'AboutButtonItem
        '
        Me.AboutButtonItem.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.AboutButtonItem.Image = CType(resources.GetObject(StringResolver.jy(1285852657)), System.Drawing.Image)
        Me.AboutButtonItem.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.AboutButtonItem.Name = StringResolver.jy(1285852550)
        Me.AboutButtonItem.ShowSubItems = False
        Me.AboutButtonItem.SubItemsExpandWidth = 14
        Me.AboutButtonItem.Text = StringResolver.jy(1285851054)
        '
        'ExitButtonItem
        '
        Me.ExitButtonItem.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ExitButtonItem.Image = CType(resources.GetObject(StringResolver.jy(1285852569)), System.Drawing.Image)
        Me.ExitButtonItem.ImageFixedSize = New System.Drawing.Size(32, 32)
        Me.ExitButtonItem.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ExitButtonItem.Name = StringResolver.jy(1285852590)
        Me.ExitButtonItem.ShowSubItems = False
        Me.ExitButtonItem.SubItemsExpandWidth = 14
        Me.ExitButtonItem.Text = StringResolver.jy(1285879171)
        '
        'ButtonItemThirteenth
        '
        Me.ButtonItemThirteenth.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItemThirteenth.Image = CType(resources.GetObject(StringResolver.jy(1285852225)), System.Drawing.Image)
        Me.ButtonItemThirteenth.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItemThirteenth.Name = StringResolver.jy(1285852246)
        Me.ButtonItemThirteenth.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItemFourteenth, Me.ButtonItemFifteenth})
        Me.ButtonItemThirteenth.Text = StringResolver.jy(1285852265)
        Me.ButtonItemThirteenth.Visible = False
        '
        'ButtonItemFourteenth
        '
        Me.ButtonItemFourteenth.Name = StringResolver.jy(1285852276)
        Me.ButtonItemFourteenth.Text = StringResolver.jy(1285852177)
        '
        'ButtonItemFifteenth
        '
        Me.ButtonItemFifteenth.Name = StringResolver.jy(1285852217)
        Me.ButtonItemFifteenth.Text = StringResolver.jy(1285852365)
        '
        'ButtonItemSixteenth
        '
        Me.ButtonItemSixteenth.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItemSixteenth.Image = CType(resources.GetObject(StringResolver.jy(1285852397)), System.Drawing.Image)
        Me.ButtonItemSixteenth.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItemSixteenth.Name = StringResolver.jy(1285852295)
        Me.ButtonItemSixteenth.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItemSeventeenth, Me.ButtonItemEighteenth})
        Me.ButtonItemSixteenth.Text = StringResolver.jy(1285881679)
        '
        'ButtonItemSeventeenth
        '
        Me.ButtonItemSeventeenth.Enabled = False
        Me.ButtonItemSeventeenth.Name = StringResolver.jy(1285852315)
        Me.ButtonItemSeventeenth.Text = StringResolver.jy(1285852340)
        '
        'ButtonItemEighteenth
        '
        Me.ButtonItemEighteenth.Name = StringResolver.jy(1285853022)
        Me.ButtonItemEighteenth.Text = StringResolver.jy(1285853042)
        '
        'ButtonItemNineteenth
        '
        Me.ButtonItemNineteenth.Image = CType(resources.GetObject(StringResolver.jy(1285852948)), System.Drawing.Image)
        Me.ButtonItemNineteenth.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItemNineteenth.Name = StringResolver.jy(1285852972)
        Me.ButtonItemNineteenth.Text = StringResolver.jy(1285871878)
        '
        'HomeRibbonBar
        '
        Me.HomeRibbonBar.AutoOverflowEnabled = True
        Me.HomeRibbonBar.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.HomeRibbonBar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.HomeRibbonBar.ContainerControlProcessDialogKey = True
        Me.HomeRibbonBar.Dock = System.Windows.Forms.DockStyle.Left
        Me.HomeRibbonBar.DragDropSupport = True
        Me.HomeRibbonBar.HorizontalItemAlignment = DevComponents.DotNetBar.eHorizontalItemsAlignment.Center
        Me.HomeRibbonBar.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.HomeItemContainer})
        Me.HomeRibbonBar.LicenseKey = StringResolver.jy(1285849483)
        Me.HomeRibbonBar.Location = New System.Drawing.Point(3, 0)
        Me.HomeRibbonBar.Name = StringResolver.jy(1285852990)
        Me.HomeRibbonBar.Size = New System.Drawing.Size(137, 100)
        Me.HomeRibbonBar.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.HomeRibbonBar.TabIndex = 0
        Me.HomeRibbonBar.Text = StringResolver.jy(1285870393)
        Me.HomeRibbonBar.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.HomeRibbonBar.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.HomeRibbonBar.UseWaitCursor = True
        '
        'HomeItemContainer
        '
        Me.HomeItemContainer.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.HomeItemContainer.ItemSpacing = 5
        Me.HomeItemContainer.Name = StringResolver.jy(1285853133)
        Me.HomeItemContainer.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.NewButtonItem, Me.OpenButtonItem})
        Me.HomeItemContainer.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'NewButtonItem
        '
        Me.NewButtonItem.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.NewButtonItem.Image = CType(resources.GetObject(StringResolver.jy(1285853152)), System.Drawing.Image)
        Me.NewButtonItem.ImageFixedSize = New System.Drawing.Size(32, 32)
        Me.NewButtonItem.ImagePaddingHorizontal = 15
        Me.NewButtonItem.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.NewButtonItem.Name = StringResolver.jy(1285853172)
        Me.NewButtonItem.SubItemsExpandWidth = 14
        Me.NewButtonItem.Text = StringResolver.jy(1285850950)
        '
        'OpenButtonItem
        '
        Me.OpenButtonItem.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.OpenButtonItem.Image = CType(resources.GetObject(StringResolver.jy(1285853058)), System.Drawing.Image)
        Me.OpenButtonItem.ImageFixedSize = New System.Drawing.Size(32, 32)
        Me.OpenButtonItem.ImagePaddingHorizontal = 15
        Me.OpenButtonItem.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.OpenButtonItem.Name = StringResolver.jy(1285853081)
        Me.OpenButtonItem.SubItemsExpandWidth = 14
        Me.OpenButtonItem.Text = StringResolver.jy(1285871069)
        '
        'RibbonPanelMain
        '
        Me.RibbonPanelMain.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.RibbonPanelMain.Controls.Add(Me.RibbonBarThird)
        Me.RibbonPanelMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonPanelMain.Location = New System.Drawing.Point(0, 55)
        Me.RibbonPanelMain.Name = StringResolver.jy(1285853094)
        Me.RibbonPanelMain.Padding = New System.Windows.Forms.Padding(3, 0, 3, 2)
        Me.RibbonPanelMain.Size = New System.Drawing.Size(1210, 102)
        Me.RibbonPanelMain.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanelMain.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanelMain.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanelMain.TabIndex = 2
        Me.RibbonPanelMain.UseWaitCursor = True
        Me.RibbonPanelMain.Visible = False
        '
        'RibbonBarThird
        '
        Me.RibbonBarThird.AutoOverflowEnabled = True
        Me.RibbonBarThird.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBarThird.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBarThird.ContainerControlProcessDialogKey = True
        Me.RibbonBarThird.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBarThird.DragDropSupport = True
        Me.RibbonBarThird.HorizontalItemAlignment = DevComponents.DotNetBar.eHorizontalItemsAlignment.Center
        Me.RibbonBarThird.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ContainerFifth, Me.ButtonItemSeventh, Me.ButtonItemEighth})
        Me.RibbonBarThird.LicenseKey = StringResolver.jy(1285849483)
        Me.RibbonBarThird.Location = New System.Drawing.Point(3, 0)
        Me.RibbonBarThird.Name = StringResolver.jy(1285853115)
        Me.RibbonBarThird.Size = New System.Drawing.Size(313, 100)
        Me.RibbonBarThird.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.RibbonBarThird.TabIndex = 1
        Me.RibbonBarThird.Text = StringResolver.jy(1285852749)
        Me.RibbonBarThird.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBarThird.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBarThird.UseWaitCursor = True
        '
        'ContainerFifth
        '
        Me.ContainerFifth.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ContainerFifth.ItemSpacing = 5
        Me.ContainerFifth.Name = StringResolver.jy(1285852765)
        Me.ContainerFifth.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItemSixth})
        Me.ContainerFifth.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'ButtonItemSixth
        '
        Me.ButtonItemSixth.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItemSixth.Image = Resources2.GetBitmapResource12()
        Me.ButtonItemSixth.ImagePaddingHorizontal = 15
        Me.ButtonItemSixth.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItemSixth.Name = StringResolver.jy(1285852787)
        Me.ButtonItemSixth.SubItemsExpandWidth = 14
        Me.ButtonItemSixth.Text = StringResolver.jy(1285852674)
        '
        'ButtonItemSeventh
        '
        Me.ButtonItemSeventh.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItemSeventh.Image = Resources2.GetBitmapResource11()
        Me.ButtonItemSeventh.ImagePaddingHorizontal = 15
        Me.ButtonItemSeventh.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItemSeventh.Name = StringResolver.jy(1285852703)
        Me.ButtonItemSeventh.SubItemsExpandWidth = 14
        Me.ButtonItemSeventh.Text = StringResolver.jy(1285852719)
        '
        'ButtonItemEighth
        '
        Me.ButtonItemEighth.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItemEighth.Image = Resources2.GetBitmapResource10()
        Me.ButtonItemEighth.ImagePaddingHorizontal = 15
        Me.ButtonItemEighth.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItemEighth.Name = StringResolver.jy(1285852881)
        Me.ButtonItemEighth.SubItemsExpandWidth = 14
        Me.ButtonItemEighth.Text = StringResolver.jy(1285852903)
        '
        'HomeTabItem
        '
        Me.HomeTabItem.Checked = True
        Me.HomeTabItem.Name = StringResolver.jy(1285852802)
        Me.HomeTabItem.Panel = Me.RibbonContentPanel
        Me.HomeTabItem.Text = StringResolver.jy(1285878946)
        '
        'RibbonTabMain
        '
        Me.RibbonTabMain.Name = StringResolver.jy(1285852825)
        Me.RibbonTabMain.Panel = Me.RibbonPanelMain
        Me.RibbonTabMain.Text = StringResolver.jy(1285879619)
        '
        'QuickAccessCustomizeItem
        '
        Me.QuickAccessCustomizeItem.Name = StringResolver.jy(1285852844)
        '
        'ThemeStyleManager
        '
        Me.ThemeStyleManager.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2016
        Me.ThemeStyleManager.MetroColorParameters = New DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters(System.Drawing.Color.FromArgb(255, 255, 255), System.Drawing.Color.FromArgb(255, 102, 0))
        '
        'MenuStripMain
        '
        Me.MenuStripMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemFirst, Me.MenuItemFourth, Me.MenuItemSeventh, Me.MenuItemTenth})
        Me.MenuStripMain.Location = New System.Drawing.Point(5, 158)
        Me.MenuStripMain.Name = StringResolver.jy(1285851460)
        Me.MenuStripMain.Padding = New System.Windows.Forms.Padding(7, 2, 0, 2)
        Me.MenuStripMain.Size = New System.Drawing.Size(1286, 24)
        Me.MenuStripMain.TabIndex = 8
        Me.MenuStripMain.Text = StringResolver.jy(1285851478)
        Me.MenuStripMain.UseWaitCursor = True
        Me.MenuStripMain.Visible = False
        '
        'MenuItemFirst
        '
        Me.MenuItemFirst.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemSecond, Me.SeparatorFirst, Me.MenuItemThird})
        Me.MenuItemFirst.Name = StringResolver.jy(1285851497)
        Me.MenuItemFirst.Size = New System.Drawing.Size(46, 20)
        Me.MenuItemFirst.Text = StringResolver.jy(1285851511)
        '
        'MenuItemSecond
        '
        Me.MenuItemSecond.Name = StringResolver.jy(1285851395)
        Me.MenuItemSecond.Size = New System.Drawing.Size(139, 22)
        Me.MenuItemSecond.Text = StringResolver.jy(1285849885)
        '
        'SeparatorFirst
        '
        Me.SeparatorFirst.Name = StringResolver.jy(1285851413)
        Me.SeparatorFirst.Size = New System.Drawing.Size(136, 6)
        '
        'MenuItemThird
        '
        Me.MenuItemThird.Name = StringResolver.jy(1285851429)
        Me.MenuItemThird.Size = New System.Drawing.Size(139, 22)
        Me.MenuItemThird.Text = StringResolver.jy(1285878032)
        '
        'MenuItemFourth
        '
        Me.MenuItemFourth.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemFifth, Me.MenuItemSixth})
        Me.MenuItemFourth.Name = StringResolver.jy(1285851443)
        Me.MenuItemFourth.Size = New System.Drawing.Size(40, 20)
        Me.MenuItemFourth.Text = StringResolver.jy(1285851585)
        '
        'MenuItemFifth
        '
        Me.MenuItemFifth.Checked = True
        Me.MenuItemFifth.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MenuItemFifth.Name = StringResolver.jy(1285851594)
        Me.MenuItemFifth.Size = New System.Drawing.Size(170, 22)
        Me.MenuItemFifth.Text = StringResolver.jy(1285851616)
        '
        'MenuItemSixth
        '
        Me.MenuItemSixth.Checked = True
        Me.MenuItemSixth.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MenuItemSixth.Name = StringResolver.jy(1285851641)
        Me.MenuItemSixth.Size = New System.Drawing.Size(170, 22)
        Me.MenuItemSixth.Text = StringResolver.jy(1285851532)
        '
        'MenuItemSeventh
        '
        Me.MenuItemSeventh.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemEighth, Me.MenuItemNinth})
        Me.MenuItemSeventh.Name = StringResolver.jy(1285851552)
        Me.MenuItemSeventh.Size = New System.Drawing.Size(105, 20)
        Me.MenuItemSeventh.Text = StringResolver.jy(1285870393)
        '
        'MenuItemEighth
        '
        Me.MenuItemEighth.Image = CType(resources.GetObject(StringResolver.jy(1285851566)), System.Drawing.Image)
        Me.MenuItemEighth.Name = StringResolver.jy(1285851209)
        Me.MenuItemEighth.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.MenuItemEighth.Size = New System.Drawing.Size(187, 22)
        Me.MenuItemEighth.Text = StringResolver.jy(1285851226)
        '
        'MenuItemNinth
        '
        Me.MenuItemNinth.Image = CType(resources.GetObject(StringResolver.jy(1285851246)), System.Drawing.Image)
        Me.MenuItemNinth.Name = StringResolver.jy(1285851144)
        Me.MenuItemNinth.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.MenuItemNinth.Size = New System.Drawing.Size(187, 22)
        Me.MenuItemNinth.Text = StringResolver.jy(1285851164)
        '
        'MenuItemTenth
        '
        Me.MenuItemTenth.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemEleventh, Me.MenuItemTwelfth, Me.SeparatorSecond, Me.SeparatorThird, Me.MenuItemThirteenth, Me.SeparatorFourth, Me.MenuItemFourteenth})
        Me.MenuItemTenth.Name = StringResolver.jy(1285851189)
        Me.MenuItemTenth.Size = New System.Drawing.Size(47, 20)
        Me.MenuItemTenth.Text = StringResolver.jy(1285849155)
        '
        'MenuItemEleventh
        '
        Me.MenuItemEleventh.Name = StringResolver.jy(1285851331)
        Me.MenuItemEleventh.Size = New System.Drawing.Size(263, 22)
        Me.MenuItemEleventh.Text = StringResolver.jy(1285851357)
        '
        'MenuItemTwelfth
        '
        Me.MenuItemTwelfth.Name = StringResolver.jy(1285851380)
        Me.MenuItemTwelfth.Size = New System.Drawing.Size(263, 22)
        Me.MenuItemTwelfth.Text = StringResolver.jy(1285851267)
        '
        'SeparatorSecond
        '
        Me.SeparatorSecond.Name = StringResolver.jy(1285851308)
        Me.SeparatorSecond.Size = New System.Drawing.Size(260, 6)
        '
        'SeparatorThird
        '
        Me.SeparatorThird.Name = StringResolver.jy(1285851974)
        Me.SeparatorThird.Size = New System.Drawing.Size(260, 6)
        '
        'MenuItemThirteenth
        '
        Me.MenuItemThirteenth.Name = StringResolver.jy(1285852000)
        Me.MenuItemThirteenth.Size = New System.Drawing.Size(263, 22)
        Me.MenuItemThirteenth.Text = StringResolver.jy(1285852024)
        '
        'SeparatorFourth
        '
        Me.SeparatorFourth.Name = StringResolver.jy(1285851923)
        Me.SeparatorFourth.Size = New System.Drawing.Size(260, 6)
        '
        'MenuItemFourteenth
        '
        Me.MenuItemFourteenth.Name = StringResolver.jy(1285851949)
        Me.MenuItemFourteenth.Size = New System.Drawing.Size(263, 22)
        Me.MenuItemFourteenth.Text = StringResolver.jy(1285851962)
        '
        'PanelMain
        '
        Me.PanelMain.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelMain.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelMain.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelMain.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelMain.Location = New System.Drawing.Point(5, 557)
        Me.PanelMain.Name = StringResolver.jy(1285852102)
        Me.PanelMain.Size = New System.Drawing.Size(1286, 21)
        Me.PanelMain.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelMain.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelMain.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelMain.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelMain.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelMain.Style.GradientAngle = 90
        Me.PanelMain.TabIndex = 9
        Me.PanelMain.Text = StringResolver.jy(1285852117)
        Me.PanelMain.UseWaitCursor = True
        '
        'ContextMenuMain
        '
        Me.ContextMenuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemFifteenth, Me.SeparatorNinth, Me.MenuItemTwentyFourth, Me.SeparatorTenth, Me.MenuItemTwentyFifth, Me.MenuItemTwentySixth, Me.SeparatorSeventh, Me.MenuItemTwentySecond})
        Me.ContextMenuMain.Name = StringResolver.jy(1285852134)
        Me.ContextMenuMain.Size = New System.Drawing.Size(140, 132)
        '
        'MenuItemFifteenth
        '
        Me.MenuItemFifteenth.Image = Resources2.GetBitmapResource17()
        Me.MenuItemFifteenth.Name = StringResolver.jy(1285852153)
        Me.MenuItemFifteenth.Size = New System.Drawing.Size(139, 22)
        Me.MenuItemFifteenth.Text = StringResolver.jy(1285852047)
        '
        'SeparatorNinth
        '
        Me.SeparatorNinth.Name = StringResolver.jy(1285852062)
        Me.SeparatorNinth.Size = New System.Drawing.Size(136, 6)
        '
        'MenuItemTwentyFourth
        '
        Me.MenuItemTwentyFourth.Name = StringResolver.jy(1285852088)
        Me.MenuItemTwentyFourth.Size = New System.Drawing.Size(139, 22)
        Me.MenuItemTwentyFourth.Text = StringResolver.jy(1285850881)
        '
        'SeparatorTenth
        '
        Me.SeparatorTenth.Name = StringResolver.jy(1285851729)
        Me.SeparatorTenth.Size = New System.Drawing.Size(136, 6)
        '
        'MenuItemTwentyFifth
        '
        Me.MenuItemTwentyFifth.Image = Resources2.GetBitmapResource22()
        Me.MenuItemTwentyFifth.Name = StringResolver.jy(1285851754)
        Me.MenuItemTwentyFifth.Size = New System.Drawing.Size(139, 22)
        Me.MenuItemTwentyFifth.Text = StringResolver.jy(1285851648)
        '
        'MenuItemTwentySixth
        '
        Me.MenuItemTwentySixth.Image = Resources2.GetBitmapResource03()
        Me.MenuItemTwentySixth.Name = StringResolver.jy(1285851663)
        Me.MenuItemTwentySixth.Size = New System.Drawing.Size(139, 22)
        Me.MenuItemTwentySixth.Text = StringResolver.jy(1285851685)
        '
        'SeparatorSeventh
        '
        Me.SeparatorSeventh.Name = StringResolver.jy(1285851696)
        Me.SeparatorSeventh.Size = New System.Drawing.Size(136, 6)
        '
        'MenuItemTwentySecond
        '
        Me.MenuItemTwentySecond.Name = StringResolver.jy(1285851851)
        Me.MenuItemTwentySecond.Size = New System.Drawing.Size(139, 22)
        Me.MenuItemTwentySecond.Text = StringResolver.jy(1285851868)
        '
        'ContextMenuSecond
        '
        Me.ContextMenuSecond.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemSixteenth, Me.MenuItemSeventeenth, Me.SeparatorFifth, Me.MenuItemEighteenth})
        Me.ContextMenuSecond.Name = StringResolver.jy(1285851891)
        Me.ContextMenuSecond.Size = New System.Drawing.Size(132, 76)
        '
        'MenuItemSixteenth
        '
        Me.MenuItemSixteenth.Name = StringResolver.jy(1285851779)
        Me.MenuItemSixteenth.Size = New System.Drawing.Size(131, 22)
        Me.MenuItemSixteenth.Text = StringResolver.jy(1285851797)
        '
        'MenuItemSeventeenth
        '
        Me.MenuItemSeventeenth.Name = StringResolver.jy(1285851815)
        Me.MenuItemSeventeenth.Size = New System.Drawing.Size(131, 22)
        Me.MenuItemSeventeenth.Text = StringResolver.jy(1285851833)
        '
        'SeparatorFifth
        '
        Me.SeparatorFifth.Name = StringResolver.jy(1285854536)
        Me.SeparatorFifth.Size = New System.Drawing.Size(128, 6)
        '
        'MenuItemEighteenth
        '
        Me.MenuItemEighteenth.Name = StringResolver.jy(1285854563)
        Me.MenuItemEighteenth.Size = New System.Drawing.Size(131, 22)
        Me.MenuItemEighteenth.Text = StringResolver.jy(1285824682)
        '
        'MainTimer
        '
        Me.MainTimer.Enabled = True
        Me.MainTimer.Interval = 120000
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1296, 580)
        Me.Controls.Add(Me.MenuStripMain)
        Me.Controls.Add(Me.MainSplitter)
        Me.Controls.Add(Me.LeftPanel)
        Me.Controls.Add(Me.MainRibbon)
        Me.Controls.Add(Me.PanelMain)
        Me.Font = New System.Drawing.Font(StringResolver.jy(1285868323), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject(StringResolver.jy(1285868337)), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = StringResolver.jy(1285876720)
        Me.Text = StringResolver.jy(1285854585)
        Me.UseWaitCursor = True
        Me.MainSplitter.Panel1.ResumeLayout(False)
        Me.MainSplitter.Panel2.ResumeLayout(False)
        CType(Me.MainSplitter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainSplitter.ResumeLayout(False)
        Me.SearchPanel.ResumeLayout(False)
        Me.SideSplitter.Panel1.ResumeLayout(False)
        Me.SideSplitter.Panel2.ResumeLayout(False)
        CType(Me.SideSplitter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SideSplitter.ResumeLayout(False)
        Me.TreeContextMenu.ResumeLayout(False)
        Me.LeftPanel.ResumeLayout(False)
        Me.StatusPanel.ResumeLayout(False)
        Me.RightPanel.ResumeLayout(False)
        Me.BottomPanel.ResumeLayout(False)
        Me.MainRibbon.ResumeLayout(False)
        Me.MainRibbon.PerformLayout()
        Me.RibbonContentPanel.ResumeLayout(False)
        Me.RibbonPanelMain.ResumeLayout(False)
        Me.MenuStripMain.ResumeLayout(False)
        Me.MenuStripMain.PerformLayout()
        Me.ContextMenuMain.ResumeLayout(False)
        Me.ContextMenuSecond.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
End Namespace
