#Region "Imports"

Imports System.Windows.Forms
Imports System.Drawing
Imports Cysaza.Language
Imports DevComponents.DotNetBar

#End Region

Namespace RaldeFen
Partial Public Class frmSettings
    Inherits Office2007Form

    Friend WithEvents _styleComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _styleLabel As System.Windows.Forms.Label
    Friend WithEvents _languageLabel As System.Windows.Forms.Label
    Friend WithEvents _languageComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _fontLabel As System.Windows.Forms.Label
    Friend WithEvents _fontComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _fontButton As System.Windows.Forms.Button
    Friend WithEvents _sizeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _previewPanel As System.Windows.Forms.Panel
    Friend WithEvents _okButton As System.Windows.Forms.Button
    Friend WithEvents _cancelButton As System.Windows.Forms.Button
    Friend WithEvents _pathLabel As System.Windows.Forms.Label
    Friend WithEvents _nameLabel As System.Windows.Forms.Label
    Friend WithEvents _nameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _pathTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _hostTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _hostLabel As System.Windows.Forms.Label
    Friend WithEvents _browseButton As System.Windows.Forms.Button
    Friend WithEvents _browseThirdButton As System.Windows.Forms.Button
    Friend WithEvents _removeButton As System.Windows.Forms.Button
    Friend WithEvents _autoStartCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _minimizeCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _trayCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _formatComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _formatLabel As System.Windows.Forms.Label
    Friend WithEvents _intervalComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _intervalLabel As System.Windows.Forms.Label
    Friend WithEvents _resetButton As System.Windows.Forms.Button
    Friend WithEvents _firstRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents _secondRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents _logCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _fontDialog As System.Windows.Forms.FontDialog
    Friend WithEvents _verboseCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _portLabel As System.Windows.Forms.Label
    Friend WithEvents _portTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _userLabel As System.Windows.Forms.Label
    Friend WithEvents _userTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _settingsTabControl As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents _generalTabPanel As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents _generalExpandablePanel As DevComponents.DotNetBar.ExpandablePanel
    Friend WithEvents _generalTab As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents _networkTabPanel As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents _networkTab As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents _displayTabPanel As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents _displayTab As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents _advancedTabPanel As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents _advancedTab As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents _loggingTabPanel As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents _loggingTab As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents _aboutTabPanel As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents _aboutTab As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents _connectionPanel As DevComponents.DotNetBar.ExpandablePanel
    Friend WithEvents _optionsPanel As DevComponents.DotNetBar.ExpandablePanel
    Friend WithEvents _filesPanel As DevComponents.DotNetBar.ExpandablePanel
    Friend WithEvents _notesPanel As DevComponents.DotNetBar.ExpandablePanel
    Friend WithEvents _startupPanel As DevComponents.DotNetBar.ExpandablePanel
    Friend WithEvents _proxyPanel As DevComponents.DotNetBar.ExpandablePanel
    Friend WithEvents _contentPanel As System.Windows.Forms.Panel
    Friend WithEvents _footerPanel As DevComponents.DotNetBar.PanelEx
    Friend WithEvents _footerLabel As DevComponents.DotNetBar.LabelX
    Friend WithEvents _extraTabPanel As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents _extraTab As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents _extraPanel As DevComponents.DotNetBar.ExpandablePanel
End Class
End Namespace
