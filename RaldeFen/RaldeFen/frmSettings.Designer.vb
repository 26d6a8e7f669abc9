#Region "Imports"

Imports System.Windows.Forms
Imports System.Drawing
Imports DevComponents.DotNetBar

#End Region

Namespace RaldeFen
Partial Public Class frmSettings
    Inherits Office2007Form

    Friend WithEvents ThemeCombo As System.Windows.Forms.ComboBox
    Friend WithEvents ThemeLabel As System.Windows.Forms.Label
    Friend WithEvents LanguageLabel As System.Windows.Forms.Label
    Friend WithEvents LanguageCombo As System.Windows.Forms.ComboBox
    Friend WithEvents FontLabel As System.Windows.Forms.Label
    Friend WithEvents FontCombo As System.Windows.Forms.ComboBox
    Friend WithEvents ApplyButton As System.Windows.Forms.Button
    Friend WithEvents SortCombo As System.Windows.Forms.ComboBox
    Friend WithEvents OptionsPanel As System.Windows.Forms.Panel
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents _cancelButton As System.Windows.Forms.Button
    Friend WithEvents FolderPathLabel As System.Windows.Forms.Label
    Friend WithEvents CacheLabel As System.Windows.Forms.Label
    Friend WithEvents CacheTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FolderPathTextBox As System.Windows.Forms.TextBox
    Friend WithEvents BackupTextBox As System.Windows.Forms.TextBox
    Friend WithEvents BackupLabel As System.Windows.Forms.Label
    Friend WithEvents FolderPathButton As System.Windows.Forms.Button
    Friend WithEvents BackupBrowseButton As System.Windows.Forms.Button
    Friend WithEvents ClearButton As System.Windows.Forms.Button
    Friend WithEvents ConfirmCheck As System.Windows.Forms.CheckBox
    Friend WithEvents CompactCheck As System.Windows.Forms.CheckBox
    Friend WithEvents ShowHiddenCheck As System.Windows.Forms.CheckBox
    Friend WithEvents ViewCombo As System.Windows.Forms.ComboBox
    Friend WithEvents ViewLabel As System.Windows.Forms.Label
    Friend WithEvents ProfileCombo As System.Windows.Forms.ComboBox
    Friend WithEvents TimeoutLabel As System.Windows.Forms.Label
    Friend WithEvents ResetButton As System.Windows.Forms.Button
    Friend WithEvents ListRadio As System.Windows.Forms.RadioButton
    Friend WithEvents GridRadio As System.Windows.Forms.RadioButton
    Friend WithEvents LogCheck As System.Windows.Forms.CheckBox
    Friend WithEvents FontPicker As System.Windows.Forms.FontDialog
    Friend WithEvents AutoSaveCheck As System.Windows.Forms.CheckBox
    Friend WithEvents PortLabel As System.Windows.Forms.Label
    Friend WithEvents LogTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SearchLabel As System.Windows.Forms.Label
    Friend WithEvents SearchTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MainTabs As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents GeneralPanel As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents AdvancedPanel As DevComponents.DotNetBar.ExpandablePanel
    Friend WithEvents GeneralTab As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents ColorsPanel As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents ColorsTab As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SupportPanel As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents SupportTab As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents AdvancedTabPanel As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents AdvancedTab As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents FontsPanel As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents FontsTab As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents PathsPanel As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents PathsTab As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents HistoryPanel As DevComponents.DotNetBar.ExpandablePanel
    Friend WithEvents StatusPanel As DevComponents.DotNetBar.ExpandablePanel
    Friend WithEvents SettingsPanel As DevComponents.DotNetBar.ExpandablePanel
    Friend WithEvents NotesPanel As DevComponents.DotNetBar.ExpandablePanel
    Friend WithEvents ThemePanel As DevComponents.DotNetBar.ExpandablePanel
    Friend WithEvents PathsGroupPanel As DevComponents.DotNetBar.ExpandablePanel
    Friend WithEvents FooterPanel As System.Windows.Forms.Panel
    Friend WithEvents HeaderPanel As DevComponents.DotNetBar.PanelEx
    Friend WithEvents HeaderLabel As DevComponents.DotNetBar.LabelX
    Friend WithEvents CacheTabPanel As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents CacheTab As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents ThemePreviewPanel As DevComponents.DotNetBar.ExpandablePanel
End Class
End Namespace
