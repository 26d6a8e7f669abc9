Namespace RaldeFen
Partial Class frmMain
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    Friend WithEvents ButtonItemFirst As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RibbonBarMain As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents ContainerMain As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents ButtonItemSecond As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ContainerSecond As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents ComboBoxMain As DevComponents.DotNetBar.ComboBoxItem
    Friend WithEvents ContainerThird As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents CheckBoxFirst As DevComponents.DotNetBar.CheckBoxItem
    Friend WithEvents CheckBoxSecond As DevComponents.DotNetBar.CheckBoxItem
    Friend WithEvents RibbonBarSecond As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents ContainerFourth As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents ButtonItemThird As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItemFourth As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents MenuStripMain As System.Windows.Forms.MenuStrip
    Friend WithEvents MenuItemFirst As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemSecond As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeparatorFirst As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItemThird As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemFourth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemFifth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemSixth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemSeventh As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemEighth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemNinth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemTenth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemEleventh As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemTwelfth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeparatorSecond As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SeparatorThird As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItemThirteenth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeparatorFourth As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItemFourteenth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanelMain As DevComponents.DotNetBar.PanelEx
    Friend WithEvents ContextMenuMain As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MenuItemFifteenth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckBoxThird As DevComponents.DotNetBar.CheckBoxItem
    Friend WithEvents ContextMenuSecond As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MenuItemSixteenth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemSeventeenth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeparatorFifth As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItemEighteenth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemNineteenth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemTwentieth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemTwentyFirst As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeparatorSixth As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SeparatorSeventh As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItemTwentySecond As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ButtonItemFifth As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RibbonPanelMain As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents RibbonBarThird As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents ContainerFifth As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents ButtonItemSixth As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RibbonTabMain As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents InteractiveControl As Global.ContentHost
    Friend WithEvents MenuItemTwentyThird As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeparatorEighth As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ButtonItemSeventh As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItemEighth As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents LabelMain As DevComponents.DotNetBar.LabelItem
End Class
End Namespace
