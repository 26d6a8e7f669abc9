Namespace RaldeFen
Partial Class frmMain
    Inherits DevComponents.DotNetBar.Office2007RibbonForm


    Friend WithEvents PrimaryButton As System.Windows.Forms.Button
    Friend WithEvents ExplorerTree As ExpTreeLib.ExpTree
    Friend WithEvents MainSplitter As System.Windows.Forms.SplitContainer
    Friend WithEvents SecondaryButton As System.Windows.Forms.Button
    Friend WithEvents SelectionComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ItemListView As System.Windows.Forms.ListView
    Friend WithEvents NameColumnHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents SizeColumnHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents TypeColumnHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents DateColumnHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents LeftPanel As System.Windows.Forms.Panel
    Friend WithEvents RightPanel As System.Windows.Forms.Panel
    Friend WithEvents BottomPanel As System.Windows.Forms.Panel
    Friend WithEvents FileMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SideSplitter As System.Windows.Forms.SplitContainer
    Friend WithEvents ViewMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusPanel As System.Windows.Forms.Panel
    Friend WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents SaveDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents SearchPanel As System.Windows.Forms.Panel
    Friend WithEvents OpenMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileMenuSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TreeContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents NewFolderMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RenameMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PropertiesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RefreshMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RefreshSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CopyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents HintToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ListToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents StatusToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents PanelToolTip As System.Windows.Forms.ToolTip

    Friend WithEvents MainRibbon As DevComponents.DotNetBar.RibbonControl
    Friend WithEvents RibbonContentPanel As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents HomeRibbonBar As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents NewButtonItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents OpenButtonItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents HomeTabItem As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents QuickAccessCustomizeItem As DevComponents.DotNetBar.QatCustomizeItem
    Friend WithEvents ThemeStyleManager As DevComponents.DotNetBar.StyleManager
    Friend WithEvents HomeItemContainer As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents ViewRibbonBar As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents ViewItemContainer As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents ExportButtonItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents PrintButtonItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ToolsRibbonBar As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents ToolsItemContainer As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents HelpButtonItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents AboutButtonItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ExitButtonItem As DevComponents.DotNetBar.ButtonItem
End Class
End Namespace
