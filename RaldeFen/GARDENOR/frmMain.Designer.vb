Namespace GARDENOR
Partial Class frmMain
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("WAIT")
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Programming", 399, 399, New System.Windows.Forms.TreeNode() {TreeNode1})
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("WAIT")
        Dim TreeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("TOOLS", 15, 15, New System.Windows.Forms.TreeNode() {TreeNode3})
        Dim TreeNode5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("WAIT")
        Dim TreeNode6 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Interaction", 400, 400, New System.Windows.Forms.TreeNode() {TreeNode5})
        Dim TreeNode7 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("WAIT")
        Dim TreeNode8 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Selector", 21, 21, New System.Windows.Forms.TreeNode() {TreeNode7})
        Dim TreeNode9 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("WAIT")
        Dim TreeNode10 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Movement", 401, 401, New System.Windows.Forms.TreeNode() {TreeNode9})
        Dim TreeNode11 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("WAIT")
        Dim TreeNode12 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Animation", 17, 17, New System.Windows.Forms.TreeNode() {TreeNode11})
        Dim TreeNode13 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("WAIT")
        Dim TreeNode14 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Sounds", 402, 402, New System.Windows.Forms.TreeNode() {TreeNode13})
        Dim TreeNode15 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Teacher", 32, 32)
        Dim TreeNode16 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Mouse", 3, 3)
        Dim TreeNode17 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Dog", 3, 3)
        Dim TreeNode18 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Radio Controlled Car", 3, 3)
        Dim TreeNode19 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("WAIT")
        Dim TreeNode20 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Beetle", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode19})
        Dim TreeNode21 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Boy Jumps", 3, 3)
        Dim TreeNode22 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Cat", 3, 3)
        Dim TreeNode23 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Gecko", 3, 3)
        Dim TreeNode24 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("WAIT")
        Dim TreeNode25 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Butterfly", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode24})
        Dim TreeNode26 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Hamster Toy", 3, 3)
        Dim TreeNode27 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("WAIT")
        Dim TreeNode28 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Horse", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode27})
        Dim TreeNode29 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("WAIT")
        Dim TreeNode30 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Rhino", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode29})
        Dim TreeNode31 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Node31", 3, 3)
        Dim TreeNode32 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("WAIT")
        Dim TreeNode33 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Turtle", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode32})
        Dim TreeNode34 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("WAIT")
        Dim TreeNode35 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Node35", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode34})
        Dim TreeNode36 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("WAIT")
        Dim TreeNode37 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Node37", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode36})
        Dim TreeNode38 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Wolf", 3, 3)
        Dim TreeNode39 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("WAIT")
        Dim TreeNode40 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Actors", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode39})
        Dim TreeNode41 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("WAIT")
        Dim TreeNode42 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Node42", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode41})
        Dim TreeNode43 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Sprite", 3, 3)
        Dim TreeNode44 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Texteditor", 3, 3)
        Dim TreeNode45 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Node45", 3, 3)
        Dim TreeNode46 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("WAIT")
        Dim TreeNode47 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Node47", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode46})
        Dim TreeNode48 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Node48", 3, 3)
        Dim TreeNode49 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Node49", 3, 3)
        Dim TreeNode50 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("WAIT")
        Dim TreeNode51 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Node51", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode50})
        Dim TreeNode52 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("WAIT")
        Dim TreeNode53 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Node53", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode52})
        Dim TreeNode54 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("WAIT")
        Dim TreeNode55 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Node55", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode54})
        Dim TreeNode56 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("WAIT")
        Dim TreeNode57 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Node57", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode56})
        Dim TreeNode58 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Node58", 3, 3)
        Dim TreeNode59 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("WAIT")
        Dim TreeNode60 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Node60", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode59})
        Dim TreeNode61 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("WAIT")
        Dim TreeNode62 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Node62", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode61})
        Dim TreeNode63 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Tortoise", 68, 68)
        Dim TreeNode64 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("WAIT")
        Dim TreeNode65 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("MicroWorlds", 68, 68, New System.Windows.Forms.TreeNode() {TreeNode64})
        Dim TreeNode66 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("WAIT")
        Dim TreeNode67 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("ClickTheSuspect", 68, 68, New System.Windows.Forms.TreeNode() {TreeNode66})
        Dim TreeNode68 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("WAIT")
        Dim TreeNode69 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("GRAPHICS", 68, 68, New System.Windows.Forms.TreeNode() {TreeNode68})
        Dim TreeNode70 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("GARDENOR200", 34, 34, New System.Windows.Forms.TreeNode() {TreeNode2, TreeNode4, TreeNode6, TreeNode8, TreeNode10, TreeNode12, TreeNode14, TreeNode15, TreeNode16, TreeNode17, TreeNode18, TreeNode20, TreeNode21, TreeNode22, TreeNode23, TreeNode25, TreeNode26, TreeNode28, TreeNode30, TreeNode31, TreeNode33, TreeNode35, TreeNode37, TreeNode38, TreeNode40, TreeNode42, TreeNode43, TreeNode44, TreeNode45, TreeNode47, TreeNode48, TreeNode49, TreeNode51, TreeNode53, TreeNode55, TreeNode57, TreeNode58, TreeNode60, TreeNode62, TreeNode63, TreeNode65, TreeNode67, TreeNode69})
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.expTree = New ExpTreeLib.ExpTree
        Me.pnlBrowser = New System.Windows.Forms.Panel
        Me.cmbMachines = New System.Windows.Forms.ComboBox
        Me.lblClearSearch = New System.Windows.Forms.Label
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer
        Me.wb = New ContentHost
        Me.lst = New System.Windows.Forms.ListView
        Me.colType = New System.Windows.Forms.ColumnHeader
        Me.colName = New System.Windows.Forms.ColumnHeader
        Me.colSize = New System.Windows.Forms.ColumnHeader
        Me.colModified = New System.Windows.Forms.ColumnHeader
        Me.colComment = New System.Windows.Forms.ColumnHeader
        Me.mnuLst = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuOpen = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFetch = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuCut = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuNewFolder = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuNew = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRename = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuTrash = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRemove = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuOther = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuProperties = New System.Windows.Forms.ToolStripMenuItem
        Me.pnlCapture = New System.Windows.Forms.Panel
        Me.pnlR = New System.Windows.Forms.Panel
        Me.btnSwitch = New System.Windows.Forms.Button
        Me.pnlCapturePic_Toolbar = New System.Windows.Forms.Panel
        Me.btnAddSave = New System.Windows.Forms.Button
        Me.pnlHdr = New System.Windows.Forms.Panel
        Me.btnCloseCapture = New System.Windows.Forms.Button
        Me.saveFile = New System.Windows.Forms.SaveFileDialog
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.toIcons = New System.Windows.Forms.ToolTip(Me.components)
        Me.toClose = New System.Windows.Forms.ToolTip(Me.components)
        Me.toRename = New System.Windows.Forms.ToolTip(Me.components)
        Me.toMakeFolder = New System.Windows.Forms.ToolTip(Me.components)
        Me.ribbon = New DevComponents.DotNetBar.RibbonControl
        Me.RibbonPanel1 = New DevComponents.DotNetBar.RibbonPanel
        Me.brSingle = New DevComponents.DotNetBar.RibbonBar
        Me.icExpand = New DevComponents.DotNetBar.ItemContainer
        Me.IC_Left2 = New DevComponents.DotNetBar.ButtonItem
        Me.IC_Right2 = New DevComponents.DotNetBar.ButtonItem
        Me.IC_Help = New DevComponents.DotNetBar.ButtonItem
        Me.IC_Home = New DevComponents.DotNetBar.ButtonItem
        Me.brGardenor = New DevComponents.DotNetBar.RibbonBar
        Me.icGeneral = New DevComponents.DotNetBar.ItemContainer
        Me.IC_Home2 = New DevComponents.DotNetBar.ButtonItem
        Me.RibbonBar5 = New DevComponents.DotNetBar.RibbonBar
        Me.IC_Grid = New DevComponents.DotNetBar.ButtonItem
        Me.icR_Out = New DevComponents.DotNetBar.ItemContainer
        Me.icIconSize = New DevComponents.DotNetBar.ButtonItem
        Me.ItemContainer33 = New DevComponents.DotNetBar.ItemContainer
        Me.chbSmallImages = New DevComponents.DotNetBar.CheckBoxItem
        Me.chbLargeImages = New DevComponents.DotNetBar.CheckBoxItem
        Me.chbDetails = New DevComponents.DotNetBar.CheckBoxItem
        Me.icFav = New DevComponents.DotNetBar.ItemContainer
        Me.LabelItem3 = New DevComponents.DotNetBar.LabelItem
        Me.ti = New DevComponents.DotNetBar.TextBoxItem
        Me.rbHistory = New DevComponents.DotNetBar.RibbonBar
        Me.ItemContainer4 = New DevComponents.DotNetBar.ItemContainer
        Me.icFetch = New DevComponents.DotNetBar.ButtonItem
        Me.ItemContainer87 = New DevComponents.DotNetBar.ItemContainer
        Me.btnWB = New DevComponents.DotNetBar.ButtonItem
        Me.ci = New DevComponents.DotNetBar.ComboBoxItem
        Me.ButtonItem10 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem11 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem16 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem26 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem30 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem31 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem32 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem34 = New DevComponents.DotNetBar.ButtonItem
        Me.RibbonBar6 = New DevComponents.DotNetBar.RibbonBar
        Me.ItemContainer1 = New DevComponents.DotNetBar.ItemContainer
        Me.IC_Empty2 = New DevComponents.DotNetBar.ButtonItem
        Me.icDoOpen = New DevComponents.DotNetBar.ButtonItem
        Me.RibbonPanel2 = New DevComponents.DotNetBar.RibbonPanel
        Me.RibbonBar1 = New DevComponents.DotNetBar.RibbonBar
        Me.icFile = New DevComponents.DotNetBar.ItemContainer
        Me.IC_File = New DevComponents.DotNetBar.ButtonItem
        Me.IC_Clear_EF = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem1 = New DevComponents.DotNetBar.ButtonItem
        Me.im_naveMain = New DevComponents.DotNetBar.Office2007StartButton
        Me.RibbonTabContextMenu = New DevComponents.DotNetBar.ItemContainer
        Me.icBottom = New DevComponents.DotNetBar.ItemContainer
        Me.icBottom2 = New DevComponents.DotNetBar.ItemContainer
        Me.ButtonItem2 = New DevComponents.DotNetBar.ButtonItem
        Me.RibbonTabItem1 = New DevComponents.DotNetBar.RibbonTabItem
        Me.RibbonTabItem2 = New DevComponents.DotNetBar.RibbonTabItem
        Me.QatCustomizeItem1 = New DevComponents.DotNetBar.QatCustomizeItem
        Me.sm = New DevComponents.DotNetBar.StyleManager(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.CloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.SpecialToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.IconSizeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.InformationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.pnlMain = New DevComponents.DotNetBar.PanelEx
        Me.im_ctxPreview = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.im_mnuRemoveFromList = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.im_mnuRename = New System.Windows.Forms.ToolStripMenuItem
        Me.im_ctxSelectSafetyHelp = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.im_mnuShow = New System.Windows.Forms.ToolStripMenuItem
        Me.im_mnuHide = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.im_mnuCancel = New System.Windows.Forms.ToolStripMenuItem
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.pnlBrowser.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.mnuLst.SuspendLayout()
        Me.pnlCapture.SuspendLayout()
        Me.pnlR.SuspendLayout()
        Me.pnlCapturePic_Toolbar.SuspendLayout()
        Me.pnlHdr.SuspendLayout()
        Me.ribbon.SuspendLayout()
        Me.RibbonPanel1.SuspendLayout()
        Me.RibbonPanel2.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.im_ctxPreview.SuspendLayout()
        Me.im_ctxSelectSafetyHelp.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(32, 19)
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(32, 19)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 6)
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(32, 19)
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(32, 19)
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(32, 19)
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(32, 19)
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(32, 19)
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(32, 19)
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(5, 158)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.expTree)
        Me.SplitContainer1.Panel1.Controls.Add(Me.pnlBrowser)
        Me.SplitContainer1.Panel1.Padding = New System.Windows.Forms.Padding(5, 5, 0, 5)
        Me.SplitContainer1.Panel1.UseWaitCursor = True
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Panel2.Margin = New System.Windows.Forms.Padding(3)
        Me.SplitContainer1.Panel2.Padding = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.SplitContainer1.Panel2.UseWaitCursor = True
        Me.SplitContainer1.Size = New System.Drawing.Size(1210, 349)
        Me.SplitContainer1.SplitterDistance = 397
        Me.SplitContainer1.SplitterWidth = 5
        Me.SplitContainer1.TabIndex = 3
        Me.SplitContainer1.UseWaitCursor = True
        '
        'expTree
        '
        Me.expTree.AllowDrag = False
        Me.expTree.AllowDrop = True
        Me.expTree.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.expTree.Dock = System.Windows.Forms.DockStyle.Fill
        Me.expTree.Location = New System.Drawing.Point(5, 28)
        Me.expTree.Name = "expTree"
        TreeNode1.Name = ""
        TreeNode1.Text = "WAIT"
        TreeNode2.ImageIndex = 399
        TreeNode2.Name = ""
        TreeNode2.SelectedImageIndex = 399
        TreeNode2.Text = "Programming"
        TreeNode3.Name = ""
        TreeNode3.Text = "WAIT"
        TreeNode4.ImageIndex = 15
        TreeNode4.Name = ""
        TreeNode4.SelectedImageIndex = 15
        TreeNode4.Text = "TOOLS"
        TreeNode5.Name = ""
        TreeNode5.Text = "WAIT"
        TreeNode6.ImageIndex = 400
        TreeNode6.Name = ""
        TreeNode6.SelectedImageIndex = 400
        TreeNode6.Text = "Interaction"
        TreeNode7.Name = ""
        TreeNode7.Text = "WAIT"
        TreeNode8.ImageIndex = 21
        TreeNode8.Name = ""
        TreeNode8.SelectedImageIndex = 21
        TreeNode8.Text = "Selector"
        TreeNode9.Name = ""
        TreeNode9.Text = "WAIT"
        TreeNode10.ImageIndex = 401
        TreeNode10.Name = ""
        TreeNode10.SelectedImageIndex = 401
        TreeNode10.Text = "Movement"
        TreeNode11.Name = ""
        TreeNode11.Text = "WAIT"
        TreeNode12.ImageIndex = 17
        TreeNode12.Name = ""
        TreeNode12.SelectedImageIndex = 17
        TreeNode12.Text = "Animation"
        TreeNode13.Name = ""
        TreeNode13.Text = "WAIT"
        TreeNode14.ImageIndex = 402
        TreeNode14.Name = ""
        TreeNode14.SelectedImageIndex = 402
        TreeNode14.Text = "Sounds"
        TreeNode15.ImageIndex = 32
        TreeNode15.Name = ""
        TreeNode15.SelectedImageIndex = 32
        TreeNode15.Text = "Teacher"
        TreeNode16.ImageIndex = 3
        TreeNode16.Name = ""
        TreeNode16.SelectedImageIndex = 3
        TreeNode16.Text = "Mouse"
        TreeNode17.ImageIndex = 3
        TreeNode17.Name = ""
        TreeNode17.SelectedImageIndex = 3
        TreeNode17.Text = "Dog"
        TreeNode18.ImageIndex = 3
        TreeNode18.Name = ""
        TreeNode18.SelectedImageIndex = 3
        TreeNode18.Text = "Radio Controlled Car"
        TreeNode19.Name = ""
        TreeNode19.Text = "WAIT"
        TreeNode20.ImageIndex = 3
        TreeNode20.Name = ""
        TreeNode20.SelectedImageIndex = 3
        TreeNode20.Text = "Beetle"
        TreeNode21.ImageIndex = 3
        TreeNode21.Name = ""
        TreeNode21.SelectedImageIndex = 3
        TreeNode21.Text = "Boy Jumps"
        TreeNode22.ImageIndex = 3
        TreeNode22.Name = ""
        TreeNode22.SelectedImageIndex = 3
        TreeNode22.Text = "Cat"
        TreeNode23.ImageIndex = 3
        TreeNode23.Name = ""
        TreeNode23.SelectedImageIndex = 3
        TreeNode23.Text = "Gecko"
        TreeNode24.Name = ""
        TreeNode24.Text = "WAIT"
        TreeNode25.ImageIndex = 3
        TreeNode25.Name = ""
        TreeNode25.SelectedImageIndex = 3
        TreeNode25.Text = "Butterfly"
        TreeNode26.ImageIndex = 3
        TreeNode26.Name = ""
        TreeNode26.SelectedImageIndex = 3
        TreeNode26.Text = "Hamster Toy"
        TreeNode27.Name = ""
        TreeNode27.Text = "WAIT"
        TreeNode28.ImageIndex = 3
        TreeNode28.Name = ""
        TreeNode28.SelectedImageIndex = 3
        TreeNode28.Text = "Horse"
        TreeNode29.Name = ""
        TreeNode29.Text = "WAIT"
        TreeNode30.ImageIndex = 3
        TreeNode30.Name = ""
        TreeNode30.SelectedImageIndex = 3
        TreeNode30.Text = "Rhino"
        TreeNode31.ImageIndex = 3
        TreeNode31.Name = ""
        TreeNode31.SelectedImageIndex = 3
        TreeNode31.Text = "Node31"
        TreeNode32.Name = ""
        TreeNode32.Text = "WAIT"
        TreeNode33.ImageIndex = 3
        TreeNode33.Name = ""
        TreeNode33.SelectedImageIndex = 3
        TreeNode33.Text = "Turtle"
        TreeNode34.Name = ""
        TreeNode34.Text = "WAIT"
        TreeNode35.ImageIndex = 3
        TreeNode35.Name = ""
        TreeNode35.SelectedImageIndex = 3
        TreeNode35.Text = "Node35"
        TreeNode36.Name = ""
        TreeNode36.Text = "WAIT"
        TreeNode37.ImageIndex = 3
        TreeNode37.Name = ""
        TreeNode37.SelectedImageIndex = 3
        TreeNode37.Text = "Node37"
        TreeNode38.ImageIndex = 3
        TreeNode38.Name = ""
        TreeNode38.SelectedImageIndex = 3
        TreeNode38.Text = "Wolf"
        TreeNode39.Name = ""
        TreeNode39.Text = "WAIT"
        TreeNode40.ImageIndex = 3
        TreeNode40.Name = ""
        TreeNode40.SelectedImageIndex = 3
        TreeNode40.Text = "Actors"
        TreeNode41.Name = ""
        TreeNode41.Text = "WAIT"
        TreeNode42.ImageIndex = 3
        TreeNode42.Name = ""
        TreeNode42.SelectedImageIndex = 3
        TreeNode42.Text = "Node42"
        TreeNode43.ImageIndex = 3
        TreeNode43.Name = ""
        TreeNode43.SelectedImageIndex = 3
        TreeNode43.Text = "Sprite"
        TreeNode44.ImageIndex = 3
        TreeNode44.Name = ""
        TreeNode44.SelectedImageIndex = 3
        TreeNode44.Text = "Texteditor"
        TreeNode45.ImageIndex = 3
        TreeNode45.Name = ""
        TreeNode45.SelectedImageIndex = 3
        TreeNode45.Text = "Node45"
        TreeNode46.Name = ""
        TreeNode46.Text = "WAIT"
        TreeNode47.ImageIndex = 3
        TreeNode47.Name = ""
        TreeNode47.SelectedImageIndex = 3
        TreeNode47.Text = "Node47"
        TreeNode48.ImageIndex = 3
        TreeNode48.Name = ""
        TreeNode48.SelectedImageIndex = 3
        TreeNode48.Text = "Node48"
        TreeNode49.ImageIndex = 3
        TreeNode49.Name = ""
        TreeNode49.SelectedImageIndex = 3
        TreeNode49.Text = "Node49"
        TreeNode50.Name = ""
        TreeNode50.Text = "WAIT"
        TreeNode51.ImageIndex = 3
        TreeNode51.Name = ""
        TreeNode51.SelectedImageIndex = 3
        TreeNode51.Text = "Node51"
        TreeNode52.Name = ""
        TreeNode52.Text = "WAIT"
        TreeNode53.ImageIndex = 3
        TreeNode53.Name = ""
        TreeNode53.SelectedImageIndex = 3
        TreeNode53.Text = "Node53"
        TreeNode54.Name = ""
        TreeNode54.Text = "WAIT"
        TreeNode55.ImageIndex = 3
        TreeNode55.Name = ""
        TreeNode55.SelectedImageIndex = 3
        TreeNode55.Text = "Node55"
        TreeNode56.Name = ""
        TreeNode56.Text = "WAIT"
        TreeNode57.ImageIndex = 3
        TreeNode57.Name = ""
        TreeNode57.SelectedImageIndex = 3
        TreeNode57.Text = "Node57"
        TreeNode58.ImageIndex = 3
        TreeNode58.Name = ""
        TreeNode58.SelectedImageIndex = 3
        TreeNode58.Text = "Node58"
        TreeNode59.Name = ""
        TreeNode59.Text = "WAIT"
        TreeNode60.ImageIndex = 3
        TreeNode60.Name = ""
        TreeNode60.SelectedImageIndex = 3
        TreeNode60.Text = "Node60"
        TreeNode61.Name = ""
        TreeNode61.Text = "WAIT"
        TreeNode62.ImageIndex = 3
        TreeNode62.Name = ""
        TreeNode62.SelectedImageIndex = 3
        TreeNode62.Text = "Node62"
        TreeNode63.ImageIndex = 68
        TreeNode63.Name = ""
        TreeNode63.SelectedImageIndex = 68
        TreeNode63.Text = "Tortoise"
        TreeNode64.Name = ""
        TreeNode64.Text = "WAIT"
        TreeNode65.ImageIndex = 68
        TreeNode65.Name = ""
        TreeNode65.SelectedImageIndex = 68
        TreeNode65.Text = "MicroWorlds"
        TreeNode66.Name = ""
        TreeNode66.Text = "WAIT"
        TreeNode67.ImageIndex = 68
        TreeNode67.Name = ""
        TreeNode67.SelectedImageIndex = 68
        TreeNode67.Text = "ClickTheSuspect"
        TreeNode68.Name = ""
        TreeNode68.Text = "WAIT"
        TreeNode69.ImageIndex = 68
        TreeNode69.Name = ""
        TreeNode69.SelectedImageIndex = 68
        TreeNode69.Text = "GRAPHICS"
        TreeNode70.ImageIndex = 34
        TreeNode70.Name = ""
        TreeNode70.SelectedImageIndex = 34
        TreeNode70.Text = "GARDENOR200"
        Me.expTree.SelectedNode = TreeNode70
        Me.expTree.SelectPath = "@configRt:\runtime\system\Settings"
        Me.expTree.ShowRootLines = False
        Me.expTree.Size = New System.Drawing.Size(392, 316)
        Me.expTree.TabIndex = 1
        Me.expTree.UseWaitCursor = True
        '
        'pnlBrowser
        '
        Me.pnlBrowser.Controls.Add(Me.cmbMachines)
        Me.pnlBrowser.Controls.Add(Me.lblClearSearch)
        Me.pnlBrowser.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlBrowser.Location = New System.Drawing.Point(5, 5)
        Me.pnlBrowser.Name = "pnlBrowser"
        Me.pnlBrowser.Size = New System.Drawing.Size(392, 23)
        Me.pnlBrowser.TabIndex = 4
        Me.pnlBrowser.UseWaitCursor = True
        '
        'cmbMachines
        '
        Me.cmbMachines.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbMachines.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMachines.FormattingEnabled = True
        Me.cmbMachines.Location = New System.Drawing.Point(71, 0)
        Me.cmbMachines.Name = "cmbMachines"
        Me.cmbMachines.Size = New System.Drawing.Size(321, 21)
        Me.cmbMachines.TabIndex = 0
        Me.cmbMachines.UseWaitCursor = True
        '
        'lblClearSearch
        '
        Me.lblClearSearch.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblClearSearch.Location = New System.Drawing.Point(0, 0)
        Me.lblClearSearch.Name = "lblClearSearch"
        Me.lblClearSearch.Size = New System.Drawing.Size(71, 23)
        Me.lblClearSearch.TabIndex = 3
        Me.lblClearSearch.Text = "Search In:"
        Me.lblClearSearch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblClearSearch.UseWaitCursor = True
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(6, 5)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.wb)
        Me.SplitContainer2.Panel1.UseWaitCursor = True
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.lst)
        Me.SplitContainer2.Panel2.UseWaitCursor = True
        Me.SplitContainer2.Size = New System.Drawing.Size(796, 339)
        Me.SplitContainer2.SplitterDistance = 217
        Me.SplitContainer2.TabIndex = 2
        Me.SplitContainer2.UseWaitCursor = True
        '
        'wb
        '
        Me.wb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wb.SetFileExtension(Nothing)
        Me.wb.SetFileFilter("MicroWorld")
        Me.wb.SetFileMask("")
        Me.wb.CurrentFile(CType(Nothing, String))
        Me.wb.SetFullRowSelect(False)
        Me.wb.SetLabelWrap(True)
        Me.wb.Location = New System.Drawing.Point(0, 0)
        Me.wb.SetMultiSelect(False)
        Me.wb.Name = "wb"
        Me.wb.LoadFolder("")
        Me.wb.SetRootPathFont(New System.Drawing.Font("Arial", 10.0!))
        Me.wb.SelectedItem(CType(Nothing, System.Windows.Forms.ListViewItem))
        Me.wb.SetShowHidden(True)
        Me.wb.SetShowSystemFiles(False)
        Me.wb.Size = New System.Drawing.Size(796, 217)
        Me.wb.TabIndex = 0
        Me.wb.UseWaitCursor = True
        '
        'lst
        '
        Me.lst.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colType, Me.colName, Me.colSize, Me.colModified, Me.colComment})
        Me.lst.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lst.FullRowSelect = True
        Me.lst.Location = New System.Drawing.Point(0, 0)
        Me.lst.MultiSelect = False
        Me.lst.Name = "lst"
        Me.lst.Size = New System.Drawing.Size(796, 118)
        Me.lst.TabIndex = 0
        Me.lst.UseCompatibleStateImageBehavior = False
        Me.lst.UseWaitCursor = True
        Me.lst.View = System.Windows.Forms.View.Details
        '
        'colType
        '
        Me.colType.Text = "Type"
        Me.colType.Width = 88
        '
        'colName
        '
        Me.colName.Text = "Name"
        Me.colName.Width = 198
        '
        'colSize
        '
        Me.colSize.Text = "Size.(MB)"
        Me.colSize.Width = 67
        '
        'colModified
        '
        Me.colModified.Text = "Last Modified"
        Me.colModified.Width = 83
        '
        'colComment
        '
        Me.colComment.Text = "Comment"
        Me.colComment.Width = 78
        '
        'mnuLst
        '
        Me.mnuLst.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpen, Me.mnuFetch, Me.ToolStripSeparator2, Me.mnuCut, Me.mnuCopy, Me.ToolStripSeparator3, Me.mnuNewFolder, Me.mnuNew, Me.mnuRename, Me.ToolStripSeparator4, Me.mnuTrash, Me.mnuRemove, Me.ToolStripSeparator5, Me.mnuOther, Me.ToolStripSeparator6, Me.mnuProperties})
        Me.mnuLst.Name = "mnuLst"
        Me.mnuLst.Size = New System.Drawing.Size(165, 276)
        '
        'mnuOpen
        '
        Me.mnuOpen.Name = "mnuOpen"
        Me.mnuOpen.Size = New System.Drawing.Size(164, 22)
        Me.mnuOpen.Text = "Open"
        '
        'mnuFetch
        '
        Me.mnuFetch.Name = "mnuFetch"
        Me.mnuFetch.Size = New System.Drawing.Size(164, 22)
        Me.mnuFetch.Text = "Fetch"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(161, 6)
        '
        'mnuCut
        '
        Me.mnuCut.Name = "mnuCut"
        Me.mnuCut.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.mnuCut.Size = New System.Drawing.Size(164, 22)
        Me.mnuCut.Text = "&Cut"
        '
        'mnuCopy
        '
        Me.mnuCopy.Name = "mnuCopy"
        Me.mnuCopy.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.mnuCopy.Size = New System.Drawing.Size(164, 22)
        Me.mnuCopy.Text = "C&opy"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(161, 6)
        '
        'mnuNewFolder
        '
        Me.mnuNewFolder.Name = "mnuNewFolder"
        Me.mnuNewFolder.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.mnuNewFolder.Size = New System.Drawing.Size(164, 22)
        Me.mnuNewFolder.Text = "New Folder"
        '
        'mnuNew
        '
        Me.mnuNew.Name = "mnuNew"
        Me.mnuNew.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.mnuNew.Size = New System.Drawing.Size(164, 22)
        Me.mnuNew.Text = "New File"
        '
        'mnuRename
        '
        Me.mnuRename.Name = "mnuRename"
        Me.mnuRename.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.mnuRename.Size = New System.Drawing.Size(164, 22)
        Me.mnuRename.Text = "Rename"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(161, 6)
        '
        'mnuTrash
        '
        Me.mnuTrash.Name = "mnuTrash"
        Me.mnuTrash.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.mnuTrash.Size = New System.Drawing.Size(164, 22)
        Me.mnuTrash.Text = "Delete"
        '
        'mnuRemove
        '
        Me.mnuRemove.Name = "mnuRemove"
        Me.mnuRemove.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.mnuRemove.Size = New System.Drawing.Size(164, 22)
        Me.mnuRemove.Text = "&Remove"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(161, 6)
        '
        'mnuOther
        '
        Me.mnuOther.Name = "mnuOther"
        Me.mnuOther.Size = New System.Drawing.Size(164, 22)
        Me.mnuOther.Text = "Other"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(161, 6)
        '
        'mnuProperties
        '
        Me.mnuProperties.Name = "mnuProperties"
        Me.mnuProperties.Size = New System.Drawing.Size(164, 22)
        Me.mnuProperties.Text = "Properties"
        '
        'pnlCapture
        '
        Me.pnlCapture.Controls.Add(Me.pnlR)
        Me.pnlCapture.Controls.Add(Me.pnlCapturePic_Toolbar)
        Me.pnlCapture.Controls.Add(Me.pnlHdr)
        Me.pnlCapture.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlCapture.Location = New System.Drawing.Point(5, 507)
        Me.pnlCapture.Name = "pnlCapture"
        Me.pnlCapture.Size = New System.Drawing.Size(1210, 50)
        Me.pnlCapture.TabIndex = 5
        Me.pnlCapture.UseWaitCursor = True
        Me.pnlCapture.Visible = False
        '
        'pnlR
        '
        Me.pnlR.Controls.Add(Me.btnSwitch)
        Me.pnlR.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlR.Location = New System.Drawing.Point(0, 0)
        Me.pnlR.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlR.Name = "pnlR"
        Me.pnlR.Padding = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.pnlR.Size = New System.Drawing.Size(140, 50)
        Me.pnlR.TabIndex = 7
        Me.pnlR.UseWaitCursor = True
        '
        'btnSwitch
        '
        Me.btnSwitch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSwitch.Image = CType(resources.GetObject("btnSwitch.Image"), System.Drawing.Image)
        Me.btnSwitch.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSwitch.Location = New System.Drawing.Point(6, 5)
        Me.btnSwitch.Name = "btnSwitch"
        Me.btnSwitch.Size = New System.Drawing.Size(128, 40)
        Me.btnSwitch.TabIndex = 4
        Me.btnSwitch.Text = "Close Capture"
        Me.btnSwitch.UseVisualStyleBackColor = True
        Me.btnSwitch.UseWaitCursor = True
        '
        'pnlCapturePic_Toolbar
        '
        Me.pnlCapturePic_Toolbar.Controls.Add(Me.btnAddSave)
        Me.pnlCapturePic_Toolbar.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlCapturePic_Toolbar.Location = New System.Drawing.Point(930, 0)
        Me.pnlCapturePic_Toolbar.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlCapturePic_Toolbar.Name = "pnlCapturePic_Toolbar"
        Me.pnlCapturePic_Toolbar.Padding = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.pnlCapturePic_Toolbar.Size = New System.Drawing.Size(140, 50)
        Me.pnlCapturePic_Toolbar.TabIndex = 6
        Me.pnlCapturePic_Toolbar.UseWaitCursor = True
        '
        'btnAddSave
        '
        Me.btnAddSave.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnAddSave.Image = CType(resources.GetObject("btnAddSave.Image"), System.Drawing.Image)
        Me.btnAddSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddSave.Location = New System.Drawing.Point(6, 5)
        Me.btnAddSave.Name = "btnAddSave"
        Me.btnAddSave.Size = New System.Drawing.Size(128, 40)
        Me.btnAddSave.TabIndex = 0
        Me.btnAddSave.Text = "C&opy"
        Me.btnAddSave.UseVisualStyleBackColor = True
        Me.btnAddSave.UseWaitCursor = True
        '
        'pnlHdr
        '
        Me.pnlHdr.Controls.Add(Me.btnCloseCapture)
        Me.pnlHdr.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlHdr.Location = New System.Drawing.Point(1070, 0)
        Me.pnlHdr.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlHdr.Name = "pnlHdr"
        Me.pnlHdr.Padding = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.pnlHdr.Size = New System.Drawing.Size(140, 50)
        Me.pnlHdr.TabIndex = 5
        Me.pnlHdr.UseWaitCursor = True
        '
        'btnCloseCapture
        '
        Me.btnCloseCapture.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnCloseCapture.Enabled = False
        Me.btnCloseCapture.Image = CType(resources.GetObject("btnCloseCapture.Image"), System.Drawing.Image)
        Me.btnCloseCapture.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCloseCapture.Location = New System.Drawing.Point(6, 5)
        Me.btnCloseCapture.Name = "btnCloseCapture"
        Me.btnCloseCapture.Size = New System.Drawing.Size(128, 40)
        Me.btnCloseCapture.TabIndex = 0
        Me.btnCloseCapture.Text = "&Cut"
        Me.btnCloseCapture.UseVisualStyleBackColor = True
        Me.btnCloseCapture.UseWaitCursor = True
        '
        'saveFile
        '
        Me.saveFile.DefaultExt = "MicroWorld"
        Me.saveFile.Title = "Save Attachment"
        '
        'ribbon
        '
        '
        '
        '
        Me.ribbon.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ribbon.CaptionVisible = True
        Me.ribbon.Controls.Add(Me.RibbonPanel1)
        Me.ribbon.Controls.Add(Me.RibbonPanel2)
        Me.ribbon.Dock = System.Windows.Forms.DockStyle.Top
        Me.ribbon.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.im_naveMain, Me.RibbonTabItem1, Me.RibbonTabItem2})
        Me.ribbon.KeyTipsFont = New System.Drawing.Font("Tahoma", 7.0!)
        Me.ribbon.Location = New System.Drawing.Point(5, 1)
        Me.ribbon.Name = "ribbon"
        Me.ribbon.Padding = New System.Windows.Forms.Padding(0, 0, 0, 3)
        Me.ribbon.QuickToolbarItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.QatCustomizeItem1})
        Me.ribbon.Size = New System.Drawing.Size(1210, 157)
        Me.ribbon.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ribbon.SystemText.MaximizeRibbonText = "&Maximize the Ribbon"
        Me.ribbon.SystemText.MinimizeRibbonText = "Mi&nimize the Ribbon"
        Me.ribbon.SystemText.QatAddItemText = "&Add to Quick Access Toolbar"
        Me.ribbon.SystemText.QatCustomizeMenuLabel = "<b>Customize Quick Access Toolbar</b>"
        Me.ribbon.SystemText.QatCustomizeText = "&Customize Quick Access Toolbar..."
        Me.ribbon.SystemText.QatDialogAddButton = "&Add >>"
        Me.ribbon.SystemText.QatDialogCancelButton = "Cancel"
        Me.ribbon.SystemText.QatDialogCaption = "Customize Quick Access Toolbar"
        Me.ribbon.SystemText.QatDialogCategoriesLabel = "&Choose commands from:"
        Me.ribbon.SystemText.QatDialogOkButton = "OK"
        Me.ribbon.SystemText.QatDialogPlacementCheckbox = "&Place Quick Access Toolbar below the Ribbon"
        Me.ribbon.SystemText.QatDialogRemoveButton = "&Remove"
        Me.ribbon.SystemText.QatPlaceAboveRibbonText = "&Place Quick Access Toolbar above the Ribbon"
        Me.ribbon.SystemText.QatPlaceBelowRibbonText = "&Place Quick Access Toolbar below the Ribbon"
        Me.ribbon.SystemText.QatRemoveItemText = "&Remove from Quick Access Toolbar"
        Me.ribbon.TabGroupHeight = 14
        Me.ribbon.TabIndex = 7
        Me.ribbon.Text = "ribbon"
        Me.ribbon.UseWaitCursor = True
        '
        'RibbonPanel1
        '
        Me.RibbonPanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.RibbonPanel1.Controls.Add(Me.brSingle)
        Me.RibbonPanel1.Controls.Add(Me.brGardenor)
        Me.RibbonPanel1.Controls.Add(Me.RibbonBar5)
        Me.RibbonPanel1.Controls.Add(Me.rbHistory)
        Me.RibbonPanel1.Controls.Add(Me.RibbonBar6)
        Me.RibbonPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonPanel1.Location = New System.Drawing.Point(0, 51)
        Me.RibbonPanel1.Name = "RibbonPanel1"
        Me.RibbonPanel1.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.RibbonPanel1.Size = New System.Drawing.Size(1210, 103)
        Me.RibbonPanel1.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel1.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel1.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel1.TabIndex = 1
        Me.RibbonPanel1.UseWaitCursor = True
        '
        'brSingle
        '
        Me.brSingle.AutoOverflowEnabled = True
        Me.brSingle.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.brSingle.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.brSingle.ContainerControlProcessDialogKey = True
        Me.brSingle.Dock = System.Windows.Forms.DockStyle.Left
        Me.brSingle.DragDropSupport = True
        Me.brSingle.HorizontalItemAlignment = DevComponents.DotNetBar.eHorizontalItemsAlignment.Center
        Me.brSingle.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.icExpand, Me.IC_Home})
        Me.brSingle.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAE39DB2DC9F"
        Me.brSingle.Location = New System.Drawing.Point(931, 0)
        Me.brSingle.Name = "brSingle"
        Me.brSingle.Size = New System.Drawing.Size(291, 100)
        Me.brSingle.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.brSingle.TabIndex = 4
        Me.brSingle.Text = "Help"
        Me.brSingle.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.brSingle.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.brSingle.UseWaitCursor = True
        '
        'icExpand
        '
        Me.icExpand.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.icExpand.HorizontalItemAlignment = DevComponents.DotNetBar.eHorizontalItemsAlignment.Center
        Me.icExpand.ItemSpacing = 0
        Me.icExpand.Name = "icExpand"
        Me.icExpand.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.IC_Left2, Me.IC_Right2, Me.IC_Help})
        Me.icExpand.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'IC_Left2
        '
        Me.IC_Left2.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.IC_Left2.Image = Global.My.Resources.Resources.VB_PreviewDocumentGridView
        Me.IC_Left2.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.IC_Left2.Name = "IC_Left2"
        Me.IC_Left2.SubItemsExpandWidth = 14
        Me.IC_Left2.Text = "Previous Folder"
        '
        'IC_Right2
        '
        Me.IC_Right2.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.IC_Right2.Image = CType(resources.GetObject("IC_Right2.Image"), System.Drawing.Image)
        Me.IC_Right2.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.IC_Right2.Name = "IC_Right2"
        Me.IC_Right2.ShowSubItems = False
        Me.IC_Right2.SubItemsExpandWidth = 14
        Me.IC_Right2.Text = "Next Folder"
        '
        'IC_Help
        '
        Me.IC_Help.Cursor = System.Windows.Forms.Cursors.Default
        Me.IC_Help.Image = CType(resources.GetObject("IC_Help.Image"), System.Drawing.Image)
        Me.IC_Help.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.IC_Help.Name = "IC_Help"
        Me.IC_Help.SubItemsExpandWidth = 14
        Me.IC_Help.Text = "Help"
        '
        'IC_Home
        '
        Me.IC_Home.Image = CType(resources.GetObject("IC_Home.Image"), System.Drawing.Image)
        Me.IC_Home.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.IC_Home.Name = "IC_Home"
        Me.IC_Home.SubItemsExpandWidth = 14
        Me.IC_Home.Text = "Home Folder"
        '
        'brGardenor
        '
        Me.brGardenor.AutoOverflowEnabled = True
        Me.brGardenor.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.brGardenor.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.brGardenor.ContainerControlProcessDialogKey = True
        Me.brGardenor.Dock = System.Windows.Forms.DockStyle.Left
        Me.brGardenor.DragDropSupport = True
        Me.brGardenor.HorizontalItemAlignment = DevComponents.DotNetBar.eHorizontalItemsAlignment.Center
        Me.brGardenor.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.icGeneral})
        Me.brGardenor.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAE39DB2DC9F"
        Me.brGardenor.Location = New System.Drawing.Point(834, 0)
        Me.brGardenor.Name = "brGardenor"
        Me.brGardenor.Size = New System.Drawing.Size(97, 100)
        Me.brGardenor.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.brGardenor.TabIndex = 3
        Me.brGardenor.Text = "TaskBar"
        Me.brGardenor.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.brGardenor.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.brGardenor.UseWaitCursor = True
        '
        'icGeneral
        '
        Me.icGeneral.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.icGeneral.HorizontalItemAlignment = DevComponents.DotNetBar.eHorizontalItemsAlignment.Center
        Me.icGeneral.ItemSpacing = 5
        Me.icGeneral.Name = "icGeneral"
        Me.icGeneral.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.IC_Home2})
        Me.icGeneral.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'IC_Home2
        '
        Me.IC_Home2.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.IC_Home2.Image = Global.My.Resources.Resources.VB_Exit
        Me.IC_Home2.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.IC_Home2.Name = "IC_Home2"
        Me.IC_Home2.SubItemsExpandWidth = 14
        Me.IC_Home2.Text = "Exit"
        '
        'RibbonBar5
        '
        Me.RibbonBar5.AutoOverflowEnabled = True
        Me.RibbonBar5.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar5.ContainerControlProcessDialogKey = True
        Me.RibbonBar5.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar5.DragDropSupport = True
        Me.RibbonBar5.HorizontalItemAlignment = DevComponents.DotNetBar.eHorizontalItemsAlignment.Center
        Me.RibbonBar5.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.IC_Grid, Me.icR_Out, Me.ItemContainer33, Me.icFav})
        Me.RibbonBar5.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAE39DB2DC9F"
        Me.RibbonBar5.Location = New System.Drawing.Point(529, 0)
        Me.RibbonBar5.Name = "RibbonBar5"
        Me.RibbonBar5.Size = New System.Drawing.Size(305, 100)
        Me.RibbonBar5.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.RibbonBar5.TabIndex = 2
        Me.RibbonBar5.Text = "Settings"
        Me.RibbonBar5.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar5.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar5.UseWaitCursor = True
        '
        'IC_Grid
        '
        Me.IC_Grid.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.IC_Grid.Image = Global.My.Resources.Resources.VB_Grid
        Me.IC_Grid.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.IC_Grid.Name = "IC_Grid"
        Me.IC_Grid.SubItemsExpandWidth = 14
        Me.IC_Grid.Text = "Grid"
        '
        'icR_Out
        '
        Me.icR_Out.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.icR_Out.HorizontalItemAlignment = DevComponents.DotNetBar.eHorizontalItemsAlignment.Center
        Me.icR_Out.ItemSpacing = 5
        Me.icR_Out.Name = "icR_Out"
        Me.icR_Out.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.icIconSize})
        Me.icR_Out.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'icIconSize
        '
        Me.icIconSize.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.icIconSize.Image = CType(resources.GetObject("icIconSize.Image"), System.Drawing.Image)
        Me.icIconSize.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.icIconSize.Name = "icIconSize"
        Me.icIconSize.SubItemsExpandWidth = 14
        Me.icIconSize.Text = "Layouts"
        '
        'ItemContainer33
        '
        Me.ItemContainer33.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer33.HorizontalItemAlignment = DevComponents.DotNetBar.eHorizontalItemsAlignment.Center
        Me.ItemContainer33.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer33.Name = "ItemContainer33"
        Me.ItemContainer33.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.chbSmallImages, Me.chbLargeImages, Me.chbDetails})
        Me.ItemContainer33.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer33.VerticalItemAlignment = DevComponents.DotNetBar.eVerticalItemsAlignment.Middle
        '
        'chbSmallImages
        '
        Me.chbSmallImages.Name = "chbSmallImages"
        Me.chbSmallImages.Text = "Small Images"
        '
        'chbLargeImages
        '
        Me.chbLargeImages.Name = "chbLargeImages"
        Me.chbLargeImages.Text = "Large Images"
        '
        'chbDetails
        '
        Me.chbDetails.Name = "chbDetails"
        Me.chbDetails.Text = "Details"
        '
        'icFav
        '
        Me.icFav.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.icFav.HorizontalItemAlignment = DevComponents.DotNetBar.eHorizontalItemsAlignment.Center
        Me.icFav.ItemSpacing = 5
        Me.icFav.MultiLine = True
        Me.icFav.Name = "icFav"
        Me.icFav.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.LabelItem3, Me.ti})
        Me.icFav.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.icFav.VerticalItemAlignment = DevComponents.DotNetBar.eVerticalItemsAlignment.Middle
        '
        'LabelItem3
        '
        Me.LabelItem3.Name = "LabelItem3"
        Me.LabelItem3.Text = "set fav name"
        '
        'ti
        '
        Me.ti.Name = "ti"
        Me.ti.WatermarkColor = System.Drawing.SystemColors.GrayText
        '
        'rbHistory
        '
        Me.rbHistory.AutoOverflowEnabled = True
        Me.rbHistory.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.rbHistory.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.rbHistory.ContainerControlProcessDialogKey = True
        Me.rbHistory.Dock = System.Windows.Forms.DockStyle.Left
        Me.rbHistory.DragDropSupport = True
        Me.rbHistory.HorizontalItemAlignment = DevComponents.DotNetBar.eHorizontalItemsAlignment.Center
        Me.rbHistory.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer4})
        Me.rbHistory.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAE39DB2DC9F"
        Me.rbHistory.Location = New System.Drawing.Point(140, 0)
        Me.rbHistory.Name = "rbHistory"
        Me.rbHistory.Size = New System.Drawing.Size(389, 100)
        Me.rbHistory.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.rbHistory.TabIndex = 1
        Me.rbHistory.Text = "Pages"
        Me.rbHistory.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.rbHistory.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.rbHistory.UseWaitCursor = True
        '
        'ItemContainer4
        '
        Me.ItemContainer4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer4.HorizontalItemAlignment = DevComponents.DotNetBar.eHorizontalItemsAlignment.Center
        Me.ItemContainer4.ItemSpacing = 5
        Me.ItemContainer4.Name = "ItemContainer4"
        Me.ItemContainer4.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.icFetch, Me.btnWB, Me.ButtonItem10, Me.ButtonItem11, Me.ButtonItem16, Me.ButtonItem31})
        Me.ItemContainer4.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'icFetch
        '
        Me.icFetch.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.icFetch.Image = Global.My.Resources.Resources.VB_RibbonExtensibilityDesigner
        Me.icFetch.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.icFetch.Name = "icFetch"
        Me.icFetch.ShowSubItems = False
        Me.icFetch.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer87})
        Me.icFetch.SubItemsExpandWidth = 14
        Me.icFetch.Text = "Fetch"
        '
        'ItemContainer87
        '
        Me.ItemContainer87.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer87.Name = "ItemContainer87"
        Me.ItemContainer87.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'btnWB
        '
        Me.btnWB.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnWB.Image = Global.My.Resources.Resources.VB_Properties
        Me.btnWB.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnWB.Name = "btnWB"
        Me.btnWB.ShowSubItems = False
        Me.btnWB.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ci})
        Me.btnWB.SubItemsExpandWidth = 14
        Me.btnWB.Text = "Properties"
        '
        'ci
        '
        Me.ci.DropDownHeight = 106
        Me.ci.Name = "ci"
        Me.ci.Text = "ci"
        '
        'ButtonItem10
        '
        Me.ButtonItem10.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem10.Image = Global.My.Resources.Resources.VB_Delete
        Me.ButtonItem10.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItem10.Name = "ButtonItem10"
        Me.ButtonItem10.ShowSubItems = False
        Me.ButtonItem10.SubItemsExpandWidth = 14
        Me.ButtonItem10.Text = "Delete"
        '
        'ButtonItem11
        '
        Me.ButtonItem11.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem11.Image = Global.My.Resources.Resources.VB_Remove
        Me.ButtonItem11.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItem11.Name = "ButtonItem11"
        Me.ButtonItem11.ShowSubItems = False
        Me.ButtonItem11.SubItemsExpandWidth = 14
        Me.ButtonItem11.Text = "&Remove"
        '
        'ButtonItem16
        '
        Me.ButtonItem16.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem16.Image = CType(resources.GetObject("ButtonItem16.Image"), System.Drawing.Image)
        Me.ButtonItem16.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItem16.Name = "ButtonItem16"
        Me.ButtonItem16.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem26, Me.ButtonItem30})
        Me.ButtonItem16.Text = "Aaa"
        Me.ButtonItem16.Visible = False
        '
        'ButtonItem26
        '
        Me.ButtonItem26.Name = "ButtonItem26"
        Me.ButtonItem26.Text = "Remove"
        '
        'ButtonItem30
        '
        Me.ButtonItem30.Name = "ButtonItem30"
        Me.ButtonItem30.Text = "Cut"
        '
        'ButtonItem31
        '
        Me.ButtonItem31.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem31.Image = CType(resources.GetObject("ButtonItem31.Image"), System.Drawing.Image)
        Me.ButtonItem31.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItem31.Name = "ButtonItem31"
        Me.ButtonItem31.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem32, Me.ButtonItem34})
        Me.ButtonItem31.Text = "Copy"
        '
        'ButtonItem32
        '
        Me.ButtonItem32.Name = "ButtonItem32"
        Me.ButtonItem32.Text = "Rename"
        '
        'ButtonItem34
        '
        Me.ButtonItem34.Name = "ButtonItem34"
        Me.ButtonItem34.Text = "Fetch"
        '
        'RibbonBar6
        '
        Me.RibbonBar6.AutoOverflowEnabled = True
        Me.RibbonBar6.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar6.ContainerControlProcessDialogKey = True
        Me.RibbonBar6.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar6.DragDropSupport = True
        Me.RibbonBar6.HorizontalItemAlignment = DevComponents.DotNetBar.eHorizontalItemsAlignment.Center
        Me.RibbonBar6.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer1})
        Me.RibbonBar6.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAE39DB2DC9F"
        Me.RibbonBar6.Location = New System.Drawing.Point(3, 0)
        Me.RibbonBar6.Name = "RibbonBar6"
        Me.RibbonBar6.Size = New System.Drawing.Size(137, 100)
        Me.RibbonBar6.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.RibbonBar6.TabIndex = 0
        Me.RibbonBar6.Text = "Special"
        Me.RibbonBar6.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar6.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar6.UseWaitCursor = True
        '
        'ItemContainer1
        '
        Me.ItemContainer1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer1.ItemSpacing = 5
        Me.ItemContainer1.Name = "ItemContainer1"
        Me.ItemContainer1.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.IC_Empty2, Me.icDoOpen})
        Me.ItemContainer1.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'IC_Empty2
        '
        Me.IC_Empty2.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.IC_Empty2.Image = Global.My.Resources.Resources.VB_Copy
        Me.IC_Empty2.ImagePaddingHorizontal = 15
        Me.IC_Empty2.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.IC_Empty2.Name = "IC_Empty2"
        Me.IC_Empty2.SubItemsExpandWidth = 14
        Me.IC_Empty2.Text = "C&opy"
        '
        'icDoOpen
        '
        Me.icDoOpen.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.icDoOpen.Image = CType(resources.GetObject("icDoOpen.Image"), System.Drawing.Image)
        Me.icDoOpen.ImagePaddingHorizontal = 15
        Me.icDoOpen.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.icDoOpen.Name = "icDoOpen"
        Me.icDoOpen.SubItemsExpandWidth = 14
        Me.icDoOpen.Text = "&Cut"
        '
        'RibbonPanel2
        '
        Me.RibbonPanel2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.RibbonPanel2.Controls.Add(Me.RibbonBar1)
        Me.RibbonPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonPanel2.Location = New System.Drawing.Point(0, 0)
        Me.RibbonPanel2.Name = "RibbonPanel2"
        Me.RibbonPanel2.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.RibbonPanel2.Size = New System.Drawing.Size(1210, 154)
        Me.RibbonPanel2.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel2.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel2.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel2.TabIndex = 2
        Me.RibbonPanel2.UseWaitCursor = True
        Me.RibbonPanel2.Visible = False
        '
        'RibbonBar1
        '
        Me.RibbonBar1.AutoOverflowEnabled = True
        Me.RibbonBar1.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar1.ContainerControlProcessDialogKey = True
        Me.RibbonBar1.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar1.DragDropSupport = True
        Me.RibbonBar1.HorizontalItemAlignment = DevComponents.DotNetBar.eHorizontalItemsAlignment.Center
        Me.RibbonBar1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.icFile, Me.IC_Clear_EF, Me.ButtonItem1})
        Me.RibbonBar1.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAE39DB2DC9F"
        Me.RibbonBar1.Location = New System.Drawing.Point(3, 0)
        Me.RibbonBar1.Name = "RibbonBar1"
        Me.RibbonBar1.Size = New System.Drawing.Size(313, 151)
        Me.RibbonBar1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.RibbonBar1.TabIndex = 1
        Me.RibbonBar1.Text = "Selector"
        Me.RibbonBar1.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar1.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar1.UseWaitCursor = True
        '
        'icFile
        '
        Me.icFile.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.icFile.ItemSpacing = 5
        Me.icFile.Name = "icFile"
        Me.icFile.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.IC_File})
        Me.icFile.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'IC_File
        '
        Me.IC_File.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.IC_File.Image = Global.My.Resources.Resources.VB_NewSharingUploadFile
        Me.IC_File.ImagePaddingHorizontal = 15
        Me.IC_File.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.IC_File.Name = "IC_File"
        Me.IC_File.SubItemsExpandWidth = 14
        Me.IC_File.Text = "File"
        '
        'IC_Clear_EF
        '
        Me.IC_Clear_EF.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.IC_Clear_EF.Image = Global.My.Resources.Resources.VB_Clear
        Me.IC_Clear_EF.ImagePaddingHorizontal = 15
        Me.IC_Clear_EF.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.IC_Clear_EF.Name = "IC_Clear_EF"
        Me.IC_Clear_EF.SubItemsExpandWidth = 14
        Me.IC_Clear_EF.Text = "Clear"
        '
        'ButtonItem1
        '
        Me.ButtonItem1.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem1.Image = Global.My.Resources.Resources.VB_Add
        Me.ButtonItem1.ImagePaddingHorizontal = 15
        Me.ButtonItem1.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItem1.Name = "ButtonItem1"
        Me.ButtonItem1.SubItemsExpandWidth = 14
        Me.ButtonItem1.Text = "ButtonItem1"
        '
        'im_naveMain
        '
        Me.im_naveMain.AutoExpandOnClick = True
        Me.im_naveMain.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.im_naveMain.CanCustomize = False
        Me.im_naveMain.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.im_naveMain.Image = CType(resources.GetObject("im_naveMain.Image"), System.Drawing.Image)
        Me.im_naveMain.ImageFixedSize = New System.Drawing.Size(16, 16)
        Me.im_naveMain.ImagePaddingHorizontal = 0
        Me.im_naveMain.ImagePaddingVertical = 0
        Me.im_naveMain.Name = "im_naveMain"
        Me.im_naveMain.ShowSubItems = False
        Me.im_naveMain.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.RibbonTabContextMenu})
        '
        'RibbonTabContextMenu
        '
        '
        '
        '
        Me.RibbonTabContextMenu.BackgroundStyle.Class = "RibbonFileMenuContainer"
        Me.RibbonTabContextMenu.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonTabContextMenu.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.RibbonTabContextMenu.Name = "RibbonTabContextMenu"
        Me.RibbonTabContextMenu.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.icBottom})
        Me.RibbonTabContextMenu.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'icBottom
        '
        '
        '
        '
        Me.icBottom.BackgroundStyle.Class = "RibbonFileMenuTwoColumnContainer"
        Me.icBottom.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.icBottom.ItemSpacing = 0
        Me.icBottom.Name = "icBottom"
        Me.icBottom.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.icBottom2})
        Me.icBottom.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'icBottom2
        '
        '
        '
        '
        Me.icBottom2.BackgroundStyle.Class = "RibbonFileMenuColumnOneContainer"
        Me.icBottom2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.icBottom2.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.icBottom2.MinimumSize = New System.Drawing.Size(120, 0)
        Me.icBottom2.Name = "icBottom2"
        Me.icBottom2.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem2})
        Me.icBottom2.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'ButtonItem2
        '
        Me.ButtonItem2.BeginGroup = True
        Me.ButtonItem2.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem2.Name = "ButtonItem2"
        Me.ButtonItem2.SubItemsExpandWidth = 24
        Me.ButtonItem2.Text = "ButtonItem2"
        '
        'RibbonTabItem1
        '
        Me.RibbonTabItem1.Checked = True
        Me.RibbonTabItem1.Name = "RibbonTabItem1"
        Me.RibbonTabItem1.Panel = Me.RibbonPanel1
        Me.RibbonTabItem1.Text = "Folder-Chooser"
        '
        'RibbonTabItem2
        '
        Me.RibbonTabItem2.Name = "RibbonTabItem2"
        Me.RibbonTabItem2.Panel = Me.RibbonPanel2
        Me.RibbonTabItem2.Text = "Import"
        '
        'QatCustomizeItem1
        '
        Me.QatCustomizeItem1.Name = "QatCustomizeItem1"
        '
        'sm
        '
        Me.sm.ManagerStyle = DevComponents.DotNetBar.eStyle.Windows7Blue
        Me.sm.MetroColorParameters = New DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters(System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(163, Byte), Integer), CType(CType(26, Byte), Integer)))
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.EditToolStripMenuItem, Me.SpecialToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(5, 158)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(7, 2, 0, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(878, 24)
        Me.MenuStrip1.TabIndex = 8
        Me.MenuStrip1.Text = "MenuStrip1"
        Me.MenuStrip1.UseWaitCursor = True
        Me.MenuStrip1.Visible = False
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem, Me.ToolStripSeparator7, Me.CloseToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(46, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(136, 6)
        '
        'CloseToolStripMenuItem
        '
        Me.CloseToolStripMenuItem.Name = "CloseToolStripMenuItem"
        Me.CloseToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.CloseToolStripMenuItem.Text = "Close Capture"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.ToolStripMenuItem3})
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.EditToolStripMenuItem.Text = "Edit"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Checked = True
        Me.ToolStripMenuItem2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(170, 22)
        Me.ToolStripMenuItem2.Text = "ToolStripMenuItem2"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Checked = True
        Me.ToolStripMenuItem3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(170, 22)
        Me.ToolStripMenuItem3.Text = "ToolStripMenuItem3"
        '
        'SpecialToolStripMenuItem
        '
        Me.SpecialToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CutToolStripMenuItem, Me.CopyToolStripMenuItem})
        Me.SpecialToolStripMenuItem.Name = "SpecialToolStripMenuItem"
        Me.SpecialToolStripMenuItem.Size = New System.Drawing.Size(105, 20)
        Me.SpecialToolStripMenuItem.Text = "Special"
        '
        'CutToolStripMenuItem
        '
        Me.CutToolStripMenuItem.Image = CType(resources.GetObject("CutToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CutToolStripMenuItem.Name = "CutToolStripMenuItem"
        Me.CutToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.CutToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.CutToolStripMenuItem.Text = "Cut"
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Image = CType(resources.GetObject("CopyToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.CopyToolStripMenuItem.Text = "Copy"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportToolStripMenuItem, Me.ToolStripMenuItem4, Me.ToolStripSeparator8, Me.ToolStripSeparator9, Me.IconSizeToolStripMenuItem, Me.ToolStripSeparator10, Me.InformationToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(47, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'ExportToolStripMenuItem
        '
        Me.ExportToolStripMenuItem.Name = "ExportToolStripMenuItem"
        Me.ExportToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.ExportToolStripMenuItem.Text = "Export"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem4.Text = "ToolStripMenuItem4"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(200, 6)
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(200, 6)
        '
        'IconSizeToolStripMenuItem
        '
        Me.IconSizeToolStripMenuItem.Name = "IconSizeToolStripMenuItem"
        Me.IconSizeToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.IconSizeToolStripMenuItem.Text = "Icon Size"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(200, 6)
        '
        'InformationToolStripMenuItem
        '
        Me.InformationToolStripMenuItem.Name = "InformationToolStripMenuItem"
        Me.InformationToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.InformationToolStripMenuItem.Text = "Information"
        '
        'pnlMain
        '
        Me.pnlMain.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnlMain.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.pnlMain.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlMain.Location = New System.Drawing.Point(5, 557)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(1210, 21)
        Me.pnlMain.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnlMain.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.pnlMain.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.pnlMain.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.pnlMain.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnlMain.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnlMain.Style.GradientAngle = 90
        Me.pnlMain.TabIndex = 9
        Me.pnlMain.Text = "Ready."
        Me.pnlMain.UseWaitCursor = True
        '
        'im_ctxPreview
        '
        Me.im_ctxPreview.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.im_mnuRemoveFromList, Me.ToolStripSeparator11, Me.im_mnuRename})
        Me.im_ctxPreview.Name = "index_ctxPreview"
        Me.im_ctxPreview.Size = New System.Drawing.Size(140, 54)
        '
        'im_mnuRemoveFromList
        '
        Me.im_mnuRemoveFromList.Name = "im_mnuRemoveFromList"
        Me.im_mnuRemoveFromList.Size = New System.Drawing.Size(139, 22)
        Me.im_mnuRemoveFromList.Text = "Remove"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(136, 6)
        '
        'im_mnuRename
        '
        Me.im_mnuRename.Name = "im_mnuRename"
        Me.im_mnuRename.Size = New System.Drawing.Size(139, 22)
        Me.im_mnuRename.Text = "Properties"
        '
        'im_ctxSelectSafetyHelp
        '
        Me.im_ctxSelectSafetyHelp.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.im_mnuShow, Me.im_mnuHide, Me.ToolStripSeparator12, Me.im_mnuCancel})
        Me.im_ctxSelectSafetyHelp.Name = "im_ctxSelectSafetyHelp"
        Me.im_ctxSelectSafetyHelp.Size = New System.Drawing.Size(132, 76)
        '
        'im_mnuShow
        '
        Me.im_mnuShow.Name = "im_mnuShow"
        Me.im_mnuShow.Size = New System.Drawing.Size(131, 22)
        Me.im_mnuShow.Text = "Rename"
        '
        'im_mnuHide
        '
        Me.im_mnuHide.Name = "im_mnuHide"
        Me.im_mnuHide.Size = New System.Drawing.Size(131, 22)
        Me.im_mnuHide.Text = "Hide"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(128, 6)
        '
        'im_mnuCancel
        '
        Me.im_mnuCancel.Name = "im_mnuCancel"
        Me.im_mnuCancel.Size = New System.Drawing.Size(131, 22)
        Me.im_mnuCancel.Text = "Cancel"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1220, 580)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.pnlCapture)
        Me.Controls.Add(Me.ribbon)
        Me.Controls.Add(Me.pnlMain)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmMain"
        Me.Text = "MazView"
        Me.UseWaitCursor = True
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.pnlBrowser.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        Me.mnuLst.ResumeLayout(False)
        Me.pnlCapture.ResumeLayout(False)
        Me.pnlR.ResumeLayout(False)
        Me.pnlCapturePic_Toolbar.ResumeLayout(False)
        Me.pnlHdr.ResumeLayout(False)
        Me.ribbon.ResumeLayout(False)
        Me.ribbon.PerformLayout()
        Me.RibbonPanel1.ResumeLayout(False)
        Me.RibbonPanel2.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.im_ctxPreview.ResumeLayout(False)
        Me.im_ctxSelectSafetyHelp.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents expTree As ExpTreeLib.ExpTree
    Friend WithEvents pnlBrowser As System.Windows.Forms.Panel
    Friend WithEvents lblClearSearch As System.Windows.Forms.Label
    Friend WithEvents wb As ContentHost
    Friend WithEvents lst As System.Windows.Forms.ListView
    Friend WithEvents colType As System.Windows.Forms.ColumnHeader
    Friend WithEvents colName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colSize As System.Windows.Forms.ColumnHeader
    Friend WithEvents colModified As System.Windows.Forms.ColumnHeader
    Friend WithEvents colComment As System.Windows.Forms.ColumnHeader
    Friend WithEvents mnuLst As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFetch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNewFolder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRename As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTrash As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRemove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOther As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuProperties As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pnlCapture As System.Windows.Forms.Panel
    Friend WithEvents pnlR As System.Windows.Forms.Panel
    Friend WithEvents btnSwitch As System.Windows.Forms.Button
    Friend WithEvents pnlCapturePic_Toolbar As System.Windows.Forms.Panel
    Friend WithEvents btnAddSave As System.Windows.Forms.Button
    Friend WithEvents pnlHdr As System.Windows.Forms.Panel
    Friend WithEvents btnCloseCapture As System.Windows.Forms.Button
    Friend WithEvents saveFile As System.Windows.Forms.SaveFileDialog
    Friend WithEvents toIcons As System.Windows.Forms.ToolTip
    Friend WithEvents toClose As System.Windows.Forms.ToolTip
    Friend WithEvents toRename As System.Windows.Forms.ToolTip
    Friend WithEvents toMakeFolder As System.Windows.Forms.ToolTip
    Friend WithEvents ribbon As DevComponents.DotNetBar.RibbonControl
    Friend WithEvents brSingle As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents icExpand As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents IC_Left2 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents IC_Right2 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents IC_Help As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents IC_Home As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents brGardenor As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents icGeneral As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents IC_Home2 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RibbonBar5 As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents IC_Grid As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents icR_Out As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents icIconSize As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ItemContainer33 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents chbSmallImages As DevComponents.DotNetBar.CheckBoxItem
    Friend WithEvents chbLargeImages As DevComponents.DotNetBar.CheckBoxItem
    Friend WithEvents chbDetails As DevComponents.DotNetBar.CheckBoxItem
    Friend WithEvents icFav As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents LabelItem3 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents ti As DevComponents.DotNetBar.TextBoxItem
    Friend WithEvents rbHistory As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents icFetch As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ItemContainer87 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents btnWB As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ci As DevComponents.DotNetBar.ComboBoxItem
    Friend WithEvents ButtonItem10 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem11 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem16 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem26 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem30 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem31 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem32 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem34 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RibbonBar6 As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents IC_Empty2 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents icDoOpen As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents icFile As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents IC_File As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents IC_Clear_EF As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents im_naveMain As DevComponents.DotNetBar.Office2007StartButton
    Friend WithEvents RibbonTabContextMenu As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents icBottom As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents icBottom2 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents sm As DevComponents.DotNetBar.StyleManager
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpecialToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents IconSizeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents InformationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pnlMain As DevComponents.DotNetBar.PanelEx
    Friend WithEvents im_ctxPreview As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents im_mnuRemoveFromList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents im_mnuRename As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents im_ctxSelectSafetyHelp As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents im_mnuShow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents im_mnuHide As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents im_mnuCancel As System.Windows.Forms.ToolStripMenuItem
End Class
End Namespace
