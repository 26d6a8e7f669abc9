Namespace RaldeFen
Partial Public Class frmSettings
    Inherits DevComponents.DotNetBar.Office2007Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
        Me.LanguageCombo = New System.Windows.Forms.ComboBox()
        Me.LanguageLabel = New System.Windows.Forms.Label()
        Me.ThemeLabel = New System.Windows.Forms.Label()
        Me.ThemeCombo = New System.Windows.Forms.ComboBox()
        Me.FontLabel = New System.Windows.Forms.Label()
        Me.FontCombo = New System.Windows.Forms.ComboBox()
        Me.FolderPathButton = New System.Windows.Forms.Button()
        Me.BackupBrowseButton = New System.Windows.Forms.Button()
        Me.ClearButton = New System.Windows.Forms.Button()
        Me.CacheTextBox = New System.Windows.Forms.TextBox()
        Me.CacheLabel = New System.Windows.Forms.Label()
        Me.FolderPathTextBox = New System.Windows.Forms.TextBox()
        Me.BackupTextBox = New System.Windows.Forms.TextBox()
        Me.FolderPathLabel = New System.Windows.Forms.Label()
        Me.BackupLabel = New System.Windows.Forms.Label()
        Me.LogTextBox = New System.Windows.Forms.TextBox()
        Me.LogLabel = New System.Windows.Forms.Label()
        Me.SearchTextBox = New System.Windows.Forms.TextBox()
        Me.SearchLabel = New System.Windows.Forms.Label()
        Me.LogCheck = New System.Windows.Forms.CheckBox()
        Me.SortCombo = New System.Windows.Forms.ComboBox()
        Me.SortLabel = New System.Windows.Forms.Label()
        Me.RefreshButton = New System.Windows.Forms.Button()
        Me.ListRadio = New System.Windows.Forms.RadioButton()
        Me.GridRadio = New System.Windows.Forms.RadioButton()
        Me.ConfirmCheck = New System.Windows.Forms.CheckBox()
        Me.ViewLabel = New System.Windows.Forms.Label()
        Me.ViewCombo = New System.Windows.Forms.ComboBox()
        Me.CompactCheck = New System.Windows.Forms.CheckBox()
        Me.ShowHiddenCheck = New System.Windows.Forms.CheckBox()
        Me.AutoSaveCheck = New System.Windows.Forms.CheckBox()
        Me.ApplyButton = New System.Windows.Forms.Button()
        Me.ProfileCombo = New System.Windows.Forms.ComboBox()
        Me.OptionsPanel = New System.Windows.Forms.Panel()
        Me.FooterPanel = New System.Windows.Forms.Panel()
        Me.OkButton = New System.Windows.Forms.Button()
        Me.ResetButton = New System.Windows.Forms.Button()
        Me.FontPicker = New System.Windows.Forms.FontDialog()
        Me.MainTabs = New DevComponents.DotNetBar.SuperTabControl()
        Me.GeneralPanel = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.PortListView = New System.Windows.Forms.ListView()
        Me.TimeoutLabel = New System.Windows.Forms.Label()
        Me.AutoConnectCheckBox = New System.Windows.Forms.CheckBox()
        Me.AdvancedPanel = New DevComponents.DotNetBar.ExpandablePanel()
        Me.GeneralTab = New DevComponents.DotNetBar.SuperTabItem()
        Me.ColorsPanel = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.HistoryPanel = New DevComponents.DotNetBar.ExpandablePanel()
        Me.PortLabel = New System.Windows.Forms.Label()
        Me.BaudComboBox = New System.Windows.Forms.ComboBox()
        Me.StatusPanel = New DevComponents.DotNetBar.ExpandablePanel()
        Me.ColorsTab = New DevComponents.DotNetBar.SuperTabItem()
        Me.SupportPanel = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.SettingsPanel = New DevComponents.DotNetBar.ExpandablePanel()
        Me.FolderHintLabel = New System.Windows.Forms.Label()
        Me.SectionComboBox = New System.Windows.Forms.ComboBox()
        Me.PathLabel = New System.Windows.Forms.Label()
        Me.FolderTextBox = New System.Windows.Forms.TextBox()
        Me.BrowseButton = New System.Windows.Forms.Button()
        Me.SupportTab = New DevComponents.DotNetBar.SuperTabItem()
        Me.FontsPanel = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.ThemePanel = New DevComponents.DotNetBar.ExpandablePanel()
        Me.FontsTab = New DevComponents.DotNetBar.SuperTabItem()
        Me.PathsPanel = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.PathsGroupPanel = New DevComponents.DotNetBar.ExpandablePanel()
        Me.PathsTab = New DevComponents.DotNetBar.SuperTabItem()
        Me.AdvancedTabPanel = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.NotesPanel = New DevComponents.DotNetBar.ExpandablePanel()
        Me.AdvancedTab = New DevComponents.DotNetBar.SuperTabItem()
        Me.CacheTabPanel = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.ThemePreviewPanel = New DevComponents.DotNetBar.ExpandablePanel()
        Me.CacheTab = New DevComponents.DotNetBar.SuperTabItem()
        Me.HeaderPanel = New DevComponents.DotNetBar.PanelEx()
        Me.HeaderLabel = New DevComponents.DotNetBar.LabelX()
        Me.DetailsPanel = New DevComponents.DotNetBar.PanelEx()
        Me.ListPanel = New DevComponents.DotNetBar.ExpandablePanel()
        Me.NameLabel = New System.Windows.Forms.Label()
        Me.ListCancelButton = New System.Windows.Forms.Button()
        Me.ListHintLabel = New System.Windows.Forms.Label()
        Me.ListInfoLabel = New System.Windows.Forms.Label()
        Me.SaveButton = New System.Windows.Forms.Button()
        Me.OptionsPanel.SuspendLayout()
        Me.FooterPanel.SuspendLayout()
        CType(Me.MainTabs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainTabs.SuspendLayout()
        Me.GeneralPanel.SuspendLayout()
        Me.AdvancedPanel.SuspendLayout()
        Me.ColorsPanel.SuspendLayout()
        Me.HistoryPanel.SuspendLayout()
        Me.StatusPanel.SuspendLayout()
        Me.SupportPanel.SuspendLayout()
        Me.SettingsPanel.SuspendLayout()
        Me.FontsPanel.SuspendLayout()
        Me.ThemePanel.SuspendLayout()
        Me.PathsPanel.SuspendLayout()
        Me.PathsGroupPanel.SuspendLayout()
        Me.AdvancedTabPanel.SuspendLayout()
        Me.NotesPanel.SuspendLayout()
        Me.CacheTabPanel.SuspendLayout()
        Me.ThemePreviewPanel.SuspendLayout()
        Me.HeaderPanel.SuspendLayout()
        Me.DetailsPanel.SuspendLayout()
        Me.ListPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'LanguageCombo
        '
        Me.LanguageCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LanguageCombo.FormattingEnabled = True
        Me.LanguageCombo.Items.AddRange(New Object() {StringResolver.GetString(1285835798), StringResolver.GetString(1285835806), StringResolver.GetString(1285835814), StringResolver.GetString(1285835822), StringResolver.GetString(1285835830), StringResolver.GetString(1285835838), StringResolver.GetString(1285835974), StringResolver.GetString(1285835982), StringResolver.GetString(1285835990), StringResolver.GetString(1285833758), StringResolver.GetString(1285837159), StringResolver.GetString(1285837166), StringResolver.GetString(1285840229), StringResolver.GetString(1285837056), StringResolver.GetString(1285840236), StringResolver.GetString(1285846998), StringResolver.GetString(1285844121)})
        Me.LanguageCombo.Location = New System.Drawing.Point(22, 52)
        Me.LanguageCombo.Name = StringResolver.GetString(1285855021)
        Me.LanguageCombo.Size = New System.Drawing.Size(187, 21)
        Me.LanguageCombo.TabIndex = 0
        '
        'LanguageLabel
        '
        Me.LanguageLabel.AutoSize = True
        Me.LanguageLabel.BackColor = System.Drawing.Color.Transparent
        Me.LanguageLabel.Location = New System.Drawing.Point(19, 36)
        Me.LanguageLabel.Name = StringResolver.GetString(1285855035)
        Me.LanguageLabel.Size = New System.Drawing.Size(66, 13)
        Me.LanguageLabel.TabIndex = 1
        Me.LanguageLabel.Text = StringResolver.GetString(1285855178)
        '
        'ThemeLabel
        '
        Me.ThemeLabel.AutoSize = True
        Me.ThemeLabel.BackColor = System.Drawing.Color.Transparent
        Me.ThemeLabel.Location = New System.Drawing.Point(19, 76)
        Me.ThemeLabel.Name = StringResolver.GetString(1285855194)
        Me.ThemeLabel.Size = New System.Drawing.Size(64, 13)
        Me.ThemeLabel.TabIndex = 3
        Me.ThemeLabel.Text = StringResolver.GetString(1285855212)
        '
        'ThemeCombo
        '
        Me.ThemeCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ThemeCombo.FormattingEnabled = True
        Me.ThemeCombo.Items.AddRange(New Object() {StringResolver.GetString(1285855228), StringResolver.GetString(1285855110), StringResolver.GetString(1285855120), StringResolver.GetString(1285827149), StringResolver.GetString(1285855133), StringResolver.GetString(1285855142), StringResolver.GetString(1285855155), StringResolver.GetString(1285855167), StringResolver.GetString(1285854795), StringResolver.GetString(1285854807)})
        Me.ThemeCombo.Location = New System.Drawing.Point(22, 92)
        Me.ThemeCombo.Name = StringResolver.GetString(1285854818)
        Me.ThemeCombo.Size = New System.Drawing.Size(140, 21)
        Me.ThemeCombo.TabIndex = 1
        '
        'FontLabel
        '
        Me.FontLabel.AutoSize = True
        Me.FontLabel.BackColor = System.Drawing.Color.Transparent
        Me.FontLabel.Location = New System.Drawing.Point(19, 118)
        Me.FontLabel.Name = StringResolver.GetString(1285854832)
        Me.FontLabel.Size = New System.Drawing.Size(77, 13)
        Me.FontLabel.TabIndex = 5
        Me.FontLabel.Text = StringResolver.GetString(1285854723)
        '
        'FontCombo
        '
        Me.FontCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FontCombo.FormattingEnabled = True
        Me.FontCombo.Items.AddRange(New Object() {StringResolver.GetString(1285833378), StringResolver.GetString(1285844337), StringResolver.GetString(1285837206), StringResolver.GetString(1285827632), StringResolver.GetString(1285827781), StringResolver.GetString(1285827643), StringResolver.GetString(1285845206), StringResolver.GetString(1285827803), StringResolver.GetString(1285838762), StringResolver.GetString(1285836518), StringResolver.GetString(1285838780), StringResolver.GetString(1285827665), StringResolver.GetString(1285827710), StringResolver.GetString(1285827701), StringResolver.GetString(1285827593), StringResolver.GetString(1285827605), StringResolver.GetString(1285827812), StringResolver.GetString(1285827830), StringResolver.GetString(1285844146), StringResolver.GetString(1285828432), StringResolver.GetString(1285827720), StringResolver.GetString(1285827735)})
        Me.FontCombo.Location = New System.Drawing.Point(22, 134)
        Me.FontCombo.Name = StringResolver.GetString(1285854741)
        Me.FontCombo.Size = New System.Drawing.Size(140, 21)
        Me.FontCombo.TabIndex = 2
        '
        'FolderPathButton
        '
        Me.FolderPathButton.Location = New System.Drawing.Point(405, 163)
        Me.FolderPathButton.Name = StringResolver.GetString(1285854756)
        Me.FolderPathButton.Size = New System.Drawing.Size(28, 20)
        Me.FolderPathButton.TabIndex = 5
        Me.FolderPathButton.Text = StringResolver.GetString(1285872542)
        Me.FolderPathButton.UseVisualStyleBackColor = True
        '
        'BackupBrowseButton
        '
        Me.BackupBrowseButton.Location = New System.Drawing.Point(405, 109)
        Me.BackupBrowseButton.Name = StringResolver.GetString(1285854776)
        Me.BackupBrowseButton.Size = New System.Drawing.Size(28, 20)
        Me.BackupBrowseButton.TabIndex = 3
        Me.BackupBrowseButton.Text = StringResolver.GetString(1285872542)
        Me.BackupBrowseButton.UseVisualStyleBackColor = True
        '
        'ClearButton
        '
        Me.ClearButton.Location = New System.Drawing.Point(405, 58)
        Me.ClearButton.Name = StringResolver.GetString(1285854925)
        Me.ClearButton.Size = New System.Drawing.Size(28, 20)
        Me.ClearButton.TabIndex = 1
        Me.ClearButton.Text = StringResolver.GetString(1285872542)
        Me.ClearButton.UseVisualStyleBackColor = True
        '
        'CacheTextBox
        '
        Me.CacheTextBox.Location = New System.Drawing.Point(16, 58)
        Me.CacheTextBox.Name = StringResolver.GetString(1285854945)
        Me.CacheTextBox.Size = New System.Drawing.Size(383, 21)
        Me.CacheTextBox.TabIndex = 0
        '
        'CacheLabel
        '
        Me.CacheLabel.AutoSize = True
        Me.CacheLabel.BackColor = System.Drawing.Color.Transparent
        Me.CacheLabel.Location = New System.Drawing.Point(13, 42)
        Me.CacheLabel.Name = StringResolver.GetString(1285854963)
        Me.CacheLabel.Size = New System.Drawing.Size(88, 13)
        Me.CacheLabel.TabIndex = 6
        Me.CacheLabel.Text = StringResolver.GetString(1285854853)
        '
        'FolderPathTextBox
        '
        Me.FolderPathTextBox.Location = New System.Drawing.Point(16, 161)
        Me.FolderPathTextBox.Name = StringResolver.GetString(1285854870)
        Me.FolderPathTextBox.Size = New System.Drawing.Size(383, 21)
        Me.FolderPathTextBox.TabIndex = 4
        '
        'BackupTextBox
        '
        Me.BackupTextBox.Location = New System.Drawing.Point(16, 108)
        Me.BackupTextBox.Name = StringResolver.GetString(1285854888)
        Me.BackupTextBox.Size = New System.Drawing.Size(383, 21)
        Me.BackupTextBox.TabIndex = 2
        '
        'FolderPathLabel
        '
        Me.FolderPathLabel.AutoSize = True
        Me.FolderPathLabel.BackColor = System.Drawing.Color.Transparent
        Me.FolderPathLabel.Location = New System.Drawing.Point(13, 145)
        Me.FolderPathLabel.Name = StringResolver.GetString(1285854907)
        Me.FolderPathLabel.Size = New System.Drawing.Size(113, 13)
        Me.FolderPathLabel.TabIndex = 3
        Me.FolderPathLabel.Text = StringResolver.GetString(1285853517)
        '
        'BackupLabel
        '
        Me.BackupLabel.AutoSize = True
        Me.BackupLabel.BackColor = System.Drawing.Color.Transparent
        Me.BackupLabel.Location = New System.Drawing.Point(13, 92)
        Me.BackupLabel.Name = StringResolver.GetString(1285853538)
        Me.BackupLabel.Size = New System.Drawing.Size(112, 13)
        Me.BackupLabel.TabIndex = 2
        Me.BackupLabel.Text = StringResolver.GetString(1285853557)
        '
        'LogTextBox
        '
        Me.LogTextBox.Location = New System.Drawing.Point(23, 112)
        Me.LogTextBox.Name = StringResolver.GetString(1285853450)
        Me.LogTextBox.Size = New System.Drawing.Size(390, 21)
        Me.LogTextBox.TabIndex = 1
        Me.LogTextBox.Text = StringResolver.GetString(1285853474)
        '
        'LogLabel
        '
        Me.LogLabel.AutoSize = True
        Me.LogLabel.BackColor = System.Drawing.Color.Transparent
        Me.LogLabel.Location = New System.Drawing.Point(20, 96)
        Me.LogLabel.Name = StringResolver.GetString(1285853492)
        Me.LogLabel.Size = New System.Drawing.Size(73, 13)
        Me.LogLabel.TabIndex = 13
        Me.LogLabel.Text = StringResolver.GetString(1285853644)
        '
        'SearchTextBox
        '
        Me.SearchTextBox.Location = New System.Drawing.Point(23, 63)
        Me.SearchTextBox.Name = StringResolver.GetString(1285853665)
        Me.SearchTextBox.Size = New System.Drawing.Size(100, 21)
        Me.SearchTextBox.TabIndex = 0
        Me.SearchTextBox.Text = StringResolver.GetString(1285832027)
        '
        'SearchLabel
        '
        Me.SearchLabel.AutoSize = True
        Me.SearchLabel.BackColor = System.Drawing.Color.Transparent
        Me.SearchLabel.Location = New System.Drawing.Point(20, 47)
        Me.SearchLabel.Name = StringResolver.GetString(1285853686)
        Me.SearchLabel.Size = New System.Drawing.Size(68, 13)
        Me.SearchLabel.TabIndex = 11
        Me.SearchLabel.Text = StringResolver.GetString(1285853583)
        '
        'LogCheck
        '
        Me.LogCheck.AutoSize = True
        Me.LogCheck.BackColor = System.Drawing.Color.Transparent
        Me.LogCheck.Location = New System.Drawing.Point(21, 109)
        Me.LogCheck.Name = StringResolver.GetString(1285875265)
        Me.LogCheck.Size = New System.Drawing.Size(135, 17)
        Me.LogCheck.TabIndex = 1
        Me.LogCheck.Text = StringResolver.GetString(1285853601)
        Me.LogCheck.UseVisualStyleBackColor = False
        '
        'SortCombo
        '
        Me.SortCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SortCombo.FormattingEnabled = True
        Me.SortCombo.Location = New System.Drawing.Point(21, 59)
        Me.SortCombo.Name = StringResolver.GetString(1285875314)
        Me.SortCombo.Size = New System.Drawing.Size(187, 21)
        Me.SortCombo.TabIndex = 0
        '
        'SortLabel
        '
        Me.SortLabel.AutoSize = True
        Me.SortLabel.BackColor = System.Drawing.Color.Transparent
        Me.SortLabel.Location = New System.Drawing.Point(18, 43)
        Me.SortLabel.Name = StringResolver.GetString(1285875591)
        Me.SortLabel.Size = New System.Drawing.Size(46, 13)
        Me.SortLabel.TabIndex = 8
        Me.SortLabel.Text = StringResolver.GetString(1285853625)
        '
        'RefreshButton
        '
        Me.RefreshButton.Location = New System.Drawing.Point(219, 66)
        Me.RefreshButton.Name = StringResolver.GetString(1285853252)
        Me.RefreshButton.Size = New System.Drawing.Size(75, 23)
        Me.RefreshButton.TabIndex = 2
        Me.RefreshButton.Text = StringResolver.GetString(1285853266)
        Me.RefreshButton.UseVisualStyleBackColor = True
        '
        'ListRadio
        '
        Me.ListRadio.AutoSize = True
        Me.ListRadio.BackColor = System.Drawing.Color.Transparent
        Me.ListRadio.Location = New System.Drawing.Point(23, 69)
        Me.ListRadio.Name = StringResolver.GetString(1285853283)
        Me.ListRadio.Size = New System.Drawing.Size(152, 17)
        Me.ListRadio.TabIndex = 1
        Me.ListRadio.Text = StringResolver.GetString(1285853299)
        Me.ListRadio.UseVisualStyleBackColor = False
        '
        'GridRadio
        '
        Me.GridRadio.AutoSize = True
        Me.GridRadio.BackColor = System.Drawing.Color.Transparent
        Me.GridRadio.Checked = True
        Me.GridRadio.Location = New System.Drawing.Point(23, 46)
        Me.GridRadio.Name = StringResolver.GetString(1285853198)
        Me.GridRadio.Size = New System.Drawing.Size(200, 17)
        Me.GridRadio.TabIndex = 0
        Me.GridRadio.TabStop = True
        Me.GridRadio.Text = StringResolver.GetString(1285853218)
        Me.GridRadio.UseVisualStyleBackColor = False
        '
        'ConfirmCheck
        '
        Me.ConfirmCheck.AutoSize = True
        Me.ConfirmCheck.BackColor = System.Drawing.Color.Transparent
        Me.ConfirmCheck.Location = New System.Drawing.Point(23, 106)
        Me.ConfirmCheck.Name = StringResolver.GetString(1285853384)
        Me.ConfirmCheck.Size = New System.Drawing.Size(256, 17)
        Me.ConfirmCheck.TabIndex = 3
        Me.ConfirmCheck.Text = StringResolver.GetString(1285853404)
        Me.ConfirmCheck.UseVisualStyleBackColor = False
        '
        'ViewLabel
        '
        Me.ViewLabel.AutoSize = True
        Me.ViewLabel.BackColor = System.Drawing.Color.Transparent
        Me.ViewLabel.Location = New System.Drawing.Point(22, 43)
        Me.ViewLabel.Name = StringResolver.GetString(1285875656)
        Me.ViewLabel.Size = New System.Drawing.Size(46, 13)
        Me.ViewLabel.TabIndex = 8
        Me.ViewLabel.Text = StringResolver.GetString(1285853625)
        '
        'ViewCombo
        '
        Me.ViewCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ViewCombo.FormattingEnabled = True
        Me.ViewCombo.Location = New System.Drawing.Point(25, 59)
        Me.ViewCombo.Name = StringResolver.GetString(1285875701)
        Me.ViewCombo.Size = New System.Drawing.Size(202, 21)
        Me.ViewCombo.TabIndex = 0
        '
        'CompactCheck
        '
        Me.CompactCheck.AutoSize = True
        Me.CompactCheck.BackColor = System.Drawing.Color.Transparent
        Me.CompactCheck.Location = New System.Drawing.Point(15, 37)
        Me.CompactCheck.Name = StringResolver.GetString(1285853322)
        Me.CompactCheck.Size = New System.Drawing.Size(175, 17)
        Me.CompactCheck.TabIndex = 1
        Me.CompactCheck.Text = StringResolver.GetString(1285853344)
        Me.CompactCheck.UseVisualStyleBackColor = False
        '
        'ShowHiddenCheck
        '
        Me.ShowHiddenCheck.AutoSize = True
        Me.ShowHiddenCheck.BackColor = System.Drawing.Color.Transparent
        Me.ShowHiddenCheck.Location = New System.Drawing.Point(15, 70)
        Me.ShowHiddenCheck.Name = StringResolver.GetString(1285854017)
        Me.ShowHiddenCheck.Size = New System.Drawing.Size(275, 17)
        Me.ShowHiddenCheck.TabIndex = 2
        Me.ShowHiddenCheck.Text = StringResolver.GetString(1285854039)
        Me.ShowHiddenCheck.UseVisualStyleBackColor = False
        '
        'AutoSaveCheck
        '
        Me.AutoSaveCheck.AutoSize = True
        Me.AutoSaveCheck.BackColor = System.Drawing.Color.Transparent
        Me.AutoSaveCheck.Location = New System.Drawing.Point(15, 102)
        Me.AutoSaveCheck.Name = StringResolver.GetString(1285853963)
        Me.AutoSaveCheck.Size = New System.Drawing.Size(174, 17)
        Me.AutoSaveCheck.TabIndex = 3
        Me.AutoSaveCheck.Text = StringResolver.GetString(1285853982)
        Me.AutoSaveCheck.UseVisualStyleBackColor = False
        '
        'ApplyButton
        '
        Me.ApplyButton.Location = New System.Drawing.Point(456, 18)
        Me.ApplyButton.Name = StringResolver.GetString(1285854144)
        Me.ApplyButton.Size = New System.Drawing.Size(75, 23)
        Me.ApplyButton.TabIndex = 1
        Me.ApplyButton.Text = StringResolver.GetString(1285854159)
        Me.ApplyButton.UseVisualStyleBackColor = True
        '
        'ProfileCombo
        '
        Me.ProfileCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ProfileCombo.FormattingEnabled = True
        Me.ProfileCombo.Location = New System.Drawing.Point(130, 18)
        Me.ProfileCombo.Name = StringResolver.GetString(1285850210)
        Me.ProfileCombo.Size = New System.Drawing.Size(320, 21)
        Me.ProfileCombo.TabIndex = 0
        '
        'OptionsPanel
        '
        Me.OptionsPanel.Controls.Add(Me.FooterPanel)
        Me.OptionsPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.OptionsPanel.Location = New System.Drawing.Point(5, 444)
        Me.OptionsPanel.Margin = New System.Windows.Forms.Padding(10)
        Me.OptionsPanel.Name = StringResolver.GetString(1285826216)
        Me.OptionsPanel.Size = New System.Drawing.Size(743, 33)
        Me.OptionsPanel.TabIndex = 2
        '
        'FooterPanel
        '
        Me.FooterPanel.Controls.Add(Me.OkButton)
        Me.FooterPanel.Controls.Add(Me.ResetButton)
        Me.FooterPanel.Dock = System.Windows.Forms.DockStyle.Right
        Me.FooterPanel.Location = New System.Drawing.Point(543, 0)
        Me.FooterPanel.Name = StringResolver.GetString(1285824791)
        Me.FooterPanel.Size = New System.Drawing.Size(200, 33)
        Me.FooterPanel.TabIndex = 2
        '
        'OkButton
        '
        Me.OkButton.Enabled = False
        Me.OkButton.Location = New System.Drawing.Point(37, 6)
        Me.OkButton.Name = StringResolver.GetString(1285873766)
        Me.OkButton.Size = New System.Drawing.Size(75, 23)
        Me.OkButton.TabIndex = 0
        Me.OkButton.Text = StringResolver.GetString(1285854171)
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'ResetButton
        '
        Me.ResetButton.Location = New System.Drawing.Point(118, 6)
        Me.ResetButton.Name = StringResolver.GetString(1285824882)
        Me.ResetButton.Size = New System.Drawing.Size(75, 23)
        Me.ResetButton.TabIndex = 1
        Me.ResetButton.Text = StringResolver.GetString(1285825353)
        Me.ResetButton.UseVisualStyleBackColor = True
        '
        'FontPicker
        '
        Me.FontPicker.Color = System.Drawing.SystemColors.ControlText
        Me.FontPicker.FixedPitchOnly = True
        Me.FontPicker.Font = New System.Drawing.Font(StringResolver.GetString(1285833596), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FontPicker.ShowEffects = False
        '
        'MainTabs
        '
        Me.MainTabs.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.MainTabs.ControlBox.CloseBox.Name = ""
        '
        '
        '
        Me.MainTabs.ControlBox.MenuBox.Name = ""
        Me.MainTabs.ControlBox.Name = ""
        Me.MainTabs.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.MainTabs.ControlBox.MenuBox, Me.MainTabs.ControlBox.CloseBox})
        Me.MainTabs.Controls.Add(Me.AdvancedTabPanel)
        Me.MainTabs.Controls.Add(Me.GeneralPanel)
        Me.MainTabs.Controls.Add(Me.CacheTabPanel)
        Me.MainTabs.Controls.Add(Me.ColorsPanel)
        Me.MainTabs.Controls.Add(Me.SupportPanel)
        Me.MainTabs.Controls.Add(Me.FontsPanel)
        Me.MainTabs.Controls.Add(Me.PathsPanel)
        Me.MainTabs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainTabs.FixedTabSize = New System.Drawing.Size(150, 0)
        Me.MainTabs.ForeColor = System.Drawing.Color.Black
        Me.MainTabs.Location = New System.Drawing.Point(0, 0)
        Me.MainTabs.Name = StringResolver.GetString(1285854183)
        Me.MainTabs.Padding = New System.Windows.Forms.Padding(1)
        Me.MainTabs.ReorderTabsEnabled = True
        Me.MainTabs.SelectedTabFont = New System.Drawing.Font(StringResolver.GetString(1285868323), 8.25!, System.Drawing.FontStyle.Bold)
        Me.MainTabs.SelectedTabIndex = 6
        Me.MainTabs.Size = New System.Drawing.Size(743, 381)
        Me.MainTabs.TabAlignment = DevComponents.DotNetBar.eTabStripAlignment.Left
        Me.MainTabs.TabFont = New System.Drawing.Font(StringResolver.GetString(1285868323), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainTabs.TabIndex = 3
        Me.MainTabs.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.GeneralTab, Me.CacheTab, Me.AdvancedTab, Me.PathsTab, Me.FontsTab, Me.ColorsTab, Me.SupportTab})
        '
        'GeneralPanel
        '
        Me.GeneralPanel.Controls.Add(Me.PortListView)
        Me.GeneralPanel.Controls.Add(Me.TimeoutLabel)
        Me.GeneralPanel.Controls.Add(Me.AutoConnectCheckBox)
        Me.GeneralPanel.Controls.Add(Me.AdvancedPanel)
        Me.GeneralPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GeneralPanel.Location = New System.Drawing.Point(152, 0)
        Me.GeneralPanel.Name = StringResolver.GetString(1285854200)
        Me.GeneralPanel.Size = New System.Drawing.Size(591, 381)
        Me.GeneralPanel.TabIndex = 1
        Me.GeneralPanel.TabItem = Me.GeneralTab
        '
        'PortListView
        '
        Me.PortListView.Location = New System.Drawing.Point(22, 236)
        Me.PortListView.Name = StringResolver.GetString(1285854094)
        Me.PortListView.Size = New System.Drawing.Size(387, 117)
        Me.PortListView.TabIndex = 6
        Me.PortListView.UseCompatibleStateImageBehavior = False
        Me.PortListView.View = System.Windows.Forms.View.Details
        '
        'TimeoutLabel
        '
        Me.TimeoutLabel.AutoSize = True
        Me.TimeoutLabel.BackColor = System.Drawing.Color.Transparent
        Me.TimeoutLabel.Location = New System.Drawing.Point(37, 204)
        Me.TimeoutLabel.Name = StringResolver.GetString(1285854115)
        Me.TimeoutLabel.Size = New System.Drawing.Size(342, 13)
        Me.TimeoutLabel.TabIndex = 5
        Me.TimeoutLabel.Text = StringResolver.GetString(1285854130)
        '
        'AutoConnectCheckBox
        '
        Me.AutoConnectCheckBox.AutoSize = True
        Me.AutoConnectCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.AutoConnectCheckBox.Location = New System.Drawing.Point(22, 184)
        Me.AutoConnectCheckBox.Name = StringResolver.GetString(1285853812)
        Me.AutoConnectCheckBox.Size = New System.Drawing.Size(311, 17)
        Me.AutoConnectCheckBox.TabIndex = 4
        Me.AutoConnectCheckBox.Text = StringResolver.GetString(1285853699)
        Me.AutoConnectCheckBox.UseVisualStyleBackColor = False
        '
        'AdvancedPanel
        '
        Me.AdvancedPanel.CanvasColor = System.Drawing.SystemColors.Control
        Me.AdvancedPanel.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.AdvancedPanel.Controls.Add(Me.LanguageLabel)
        Me.AdvancedPanel.Controls.Add(Me.ThemeLabel)
        Me.AdvancedPanel.Controls.Add(Me.FontLabel)
        Me.AdvancedPanel.Controls.Add(Me.ThemeCombo)
        Me.AdvancedPanel.Controls.Add(Me.LanguageCombo)
        Me.AdvancedPanel.Controls.Add(Me.FontCombo)
        Me.AdvancedPanel.DisabledBackColor = System.Drawing.Color.Empty
        Me.AdvancedPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.AdvancedPanel.Location = New System.Drawing.Point(0, 0)
        Me.AdvancedPanel.Name = StringResolver.GetString(1285853750)
        Me.AdvancedPanel.Size = New System.Drawing.Size(591, 178)
        Me.AdvancedPanel.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.AdvancedPanel.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.AdvancedPanel.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.AdvancedPanel.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.AdvancedPanel.Style.GradientAngle = 90
        Me.AdvancedPanel.TabIndex = 0
        Me.AdvancedPanel.TitleStyle.Alignment = System.Drawing.StringAlignment.Center
        Me.AdvancedPanel.TitleStyle.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.AdvancedPanel.TitleStyle.Border = DevComponents.DotNetBar.eBorderType.RaisedInner
        Me.AdvancedPanel.TitleStyle.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.AdvancedPanel.TitleStyle.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.AdvancedPanel.TitleStyle.GradientAngle = 90
        Me.AdvancedPanel.TitleText = StringResolver.GetString(1285870393)
        '
        'GeneralTab
        '
        Me.GeneralTab.AttachedControl = Me.GeneralPanel
        Me.GeneralTab.GlobalItem = False
        Me.GeneralTab.Name = StringResolver.GetString(1285853903)
        Me.GeneralTab.Text = StringResolver.GetString(1285870393)
        '
        'ColorsPanel
        '
        Me.ColorsPanel.Controls.Add(Me.HistoryPanel)
        Me.ColorsPanel.Controls.Add(Me.StatusPanel)
        Me.ColorsPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ColorsPanel.Location = New System.Drawing.Point(152, 0)
        Me.ColorsPanel.Name = StringResolver.GetString(1285853925)
        Me.ColorsPanel.Size = New System.Drawing.Size(591, 381)
        Me.ColorsPanel.TabIndex = 0
        Me.ColorsPanel.TabItem = Me.ColorsTab
        '
        'HistoryPanel
        '
        Me.HistoryPanel.CanvasColor = System.Drawing.SystemColors.Control
        Me.HistoryPanel.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.HistoryPanel.Controls.Add(Me.PortLabel)
        Me.HistoryPanel.Controls.Add(Me.BaudComboBox)
        Me.HistoryPanel.Controls.Add(Me.CompactCheck)
        Me.HistoryPanel.Controls.Add(Me.ShowHiddenCheck)
        Me.HistoryPanel.Controls.Add(Me.AutoSaveCheck)
        Me.HistoryPanel.DisabledBackColor = System.Drawing.Color.Empty
        Me.HistoryPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.HistoryPanel.Location = New System.Drawing.Point(0, 113)
        Me.HistoryPanel.Name = StringResolver.GetString(1285853936)
        Me.HistoryPanel.Size = New System.Drawing.Size(591, 180)
        Me.HistoryPanel.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.HistoryPanel.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.HistoryPanel.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.HistoryPanel.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.HistoryPanel.Style.GradientAngle = 90
        Me.HistoryPanel.TabIndex = 3
        Me.HistoryPanel.TitleStyle.Alignment = System.Drawing.StringAlignment.Center
        Me.HistoryPanel.TitleStyle.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.HistoryPanel.TitleStyle.Border = DevComponents.DotNetBar.eBorderType.RaisedInner
        Me.HistoryPanel.TitleStyle.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.HistoryPanel.TitleStyle.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.HistoryPanel.TitleStyle.GradientAngle = 90
        Me.HistoryPanel.TitleText = StringResolver.GetString(1285853950)
        '
        'PortLabel
        '
        Me.PortLabel.AutoSize = True
        Me.PortLabel.BackColor = System.Drawing.Color.Transparent
        Me.PortLabel.Location = New System.Drawing.Point(20, 137)
        Me.PortLabel.Name = StringResolver.GetString(1285853851)
        Me.PortLabel.Size = New System.Drawing.Size(120, 13)
        Me.PortLabel.TabIndex = 5
        Me.PortLabel.Text = StringResolver.GetString(1285853870)
        '
        'BaudComboBox
        '
        Me.BaudComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BaudComboBox.FormattingEnabled = True
        Me.BaudComboBox.Items.AddRange(New Object() {StringResolver.GetString(1285856587), StringResolver.GetString(1285856602), StringResolver.GetString(1285856616)})
        Me.BaudComboBox.Location = New System.Drawing.Point(169, 134)
        Me.BaudComboBox.Name = StringResolver.GetString(1285856629)
        Me.BaudComboBox.Size = New System.Drawing.Size(151, 21)
        Me.BaudComboBox.TabIndex = 4
        '
        'StatusPanel
        '
        Me.StatusPanel.CanvasColor = System.Drawing.SystemColors.Control
        Me.StatusPanel.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.StatusPanel.Controls.Add(Me.ViewLabel)
        Me.StatusPanel.Controls.Add(Me.ViewCombo)
        Me.StatusPanel.DisabledBackColor = System.Drawing.Color.Empty
        Me.StatusPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.StatusPanel.Location = New System.Drawing.Point(0, 0)
        Me.StatusPanel.Name = StringResolver.GetString(1285856526)
        Me.StatusPanel.Size = New System.Drawing.Size(591, 113)
        Me.StatusPanel.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.StatusPanel.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.StatusPanel.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.StatusPanel.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.StatusPanel.Style.GradientAngle = 90
        Me.StatusPanel.TabIndex = 2
        Me.StatusPanel.TitleStyle.Alignment = System.Drawing.StringAlignment.Center
        Me.StatusPanel.TitleStyle.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.StatusPanel.TitleStyle.Border = DevComponents.DotNetBar.eBorderType.RaisedInner
        Me.StatusPanel.TitleStyle.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.StatusPanel.TitleStyle.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.StatusPanel.TitleStyle.GradientAngle = 90
        Me.StatusPanel.TitleText = StringResolver.GetString(1285856544)
        Me.StatusPanel.Visible = False
        '
        'ColorsTab
        '
        Me.ColorsTab.AttachedControl = Me.ColorsPanel
        Me.ColorsTab.GlobalItem = False
        Me.ColorsTab.Name = StringResolver.GetString(1285856571)
        Me.ColorsTab.Text = StringResolver.GetString(1285856710)
        '
        'SupportPanel
        '
        Me.SupportPanel.Controls.Add(Me.SettingsPanel)
        Me.SupportPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SupportPanel.Location = New System.Drawing.Point(152, 0)
        Me.SupportPanel.Name = StringResolver.GetString(1285856725)
        Me.SupportPanel.Size = New System.Drawing.Size(591, 381)
        Me.SupportPanel.TabIndex = 0
        Me.SupportPanel.TabItem = Me.SupportTab
        '
        'SettingsPanel
        '
        Me.SettingsPanel.CanvasColor = System.Drawing.SystemColors.Control
        Me.SettingsPanel.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.SettingsPanel.Controls.Add(Me.FolderHintLabel)
        Me.SettingsPanel.Controls.Add(Me.SectionComboBox)
        Me.SettingsPanel.Controls.Add(Me.PathLabel)
        Me.SettingsPanel.Controls.Add(Me.FolderTextBox)
        Me.SettingsPanel.Controls.Add(Me.BrowseButton)
        Me.SettingsPanel.DisabledBackColor = System.Drawing.Color.Empty
        Me.SettingsPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.SettingsPanel.Location = New System.Drawing.Point(0, 0)
        Me.SettingsPanel.Name = StringResolver.GetString(1285856738)
        Me.SettingsPanel.Size = New System.Drawing.Size(591, 176)
        Me.SettingsPanel.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.SettingsPanel.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.SettingsPanel.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.SettingsPanel.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.SettingsPanel.Style.GradientAngle = 90
        Me.SettingsPanel.TabIndex = 0
        Me.SettingsPanel.TitleStyle.Alignment = System.Drawing.StringAlignment.Center
        Me.SettingsPanel.TitleStyle.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.SettingsPanel.TitleStyle.Border = DevComponents.DotNetBar.eBorderType.RaisedInner
        Me.SettingsPanel.TitleStyle.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.SettingsPanel.TitleStyle.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.SettingsPanel.TitleStyle.GradientAngle = 90
        Me.SettingsPanel.TitleText = StringResolver.GetString(1285856760)
        '
        'FolderHintLabel
        '
        Me.FolderHintLabel.AutoSize = True
        Me.FolderHintLabel.BackColor = System.Drawing.Color.Transparent
        Me.FolderHintLabel.Location = New System.Drawing.Point(15, 96)
        Me.FolderHintLabel.Name = StringResolver.GetString(1285856654)
        Me.FolderHintLabel.Size = New System.Drawing.Size(91, 13)
        Me.FolderHintLabel.TabIndex = 11
        Me.FolderHintLabel.Text = StringResolver.GetString(1285856679)
        '
        'SectionComboBox
        '
        Me.SectionComboBox.FormattingEnabled = True
        Me.SectionComboBox.Location = New System.Drawing.Point(18, 112)
        Me.SectionComboBox.Name = StringResolver.GetString(1285856699)
        Me.SectionComboBox.Size = New System.Drawing.Size(332, 21)
        Me.SectionComboBox.TabIndex = 10
        '
        'PathLabel
        '
        Me.PathLabel.AutoSize = True
        Me.PathLabel.BackColor = System.Drawing.Color.Transparent
        Me.PathLabel.Location = New System.Drawing.Point(15, 43)
        Me.PathLabel.Name = StringResolver.GetString(1285856337)
        Me.PathLabel.Size = New System.Drawing.Size(134, 13)
        Me.PathLabel.TabIndex = 9
        Me.PathLabel.Text = StringResolver.GetString(1285856358)
        '
        'FolderTextBox
        '
        Me.FolderTextBox.Location = New System.Drawing.Point(18, 59)
        Me.FolderTextBox.Name = StringResolver.GetString(1285856260)
        Me.FolderTextBox.Size = New System.Drawing.Size(383, 21)
        Me.FolderTextBox.TabIndex = 7
        '
        'BrowseButton
        '
        Me.BrowseButton.Location = New System.Drawing.Point(407, 59)
        Me.BrowseButton.Name = StringResolver.GetString(1285867733)
        Me.BrowseButton.Size = New System.Drawing.Size(28, 20)
        Me.BrowseButton.TabIndex = 8
        Me.BrowseButton.Text = StringResolver.GetString(1285872542)
        Me.BrowseButton.UseVisualStyleBackColor = True
        '
        'SupportTab
        '
        Me.SupportTab.AttachedControl = Me.SupportPanel
        Me.SupportTab.GlobalItem = False
        Me.SupportTab.Name = StringResolver.GetString(1285856281)
        Me.SupportTab.Text = StringResolver.GetString(1285856294)
        Me.SupportTab.Visible = False
        '
        'FontsPanel
        '
        Me.FontsPanel.Controls.Add(Me.ThemePanel)
        Me.FontsPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FontsPanel.Location = New System.Drawing.Point(152, 0)
        Me.FontsPanel.Name = StringResolver.GetString(1285856309)
        Me.FontsPanel.Size = New System.Drawing.Size(591, 381)
        Me.FontsPanel.TabIndex = 0
        Me.FontsPanel.TabItem = Me.FontsTab
        '
        'ThemePanel
        '
        Me.ThemePanel.CanvasColor = System.Drawing.SystemColors.Control
        Me.ThemePanel.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ThemePanel.Controls.Add(Me.GridRadio)
        Me.ThemePanel.Controls.Add(Me.RefreshButton)
        Me.ThemePanel.Controls.Add(Me.ConfirmCheck)
        Me.ThemePanel.Controls.Add(Me.ListRadio)
        Me.ThemePanel.DisabledBackColor = System.Drawing.Color.Empty
        Me.ThemePanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.ThemePanel.Location = New System.Drawing.Point(0, 0)
        Me.ThemePanel.Name = StringResolver.GetString(1285856451)
        Me.ThemePanel.Size = New System.Drawing.Size(591, 166)
        Me.ThemePanel.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.ThemePanel.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.ThemePanel.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.ThemePanel.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.ThemePanel.Style.GradientAngle = 90
        Me.ThemePanel.TabIndex = 4
        Me.ThemePanel.TitleStyle.Alignment = System.Drawing.StringAlignment.Center
        Me.ThemePanel.TitleStyle.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.ThemePanel.TitleStyle.Border = DevComponents.DotNetBar.eBorderType.RaisedInner
        Me.ThemePanel.TitleStyle.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.ThemePanel.TitleStyle.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.ThemePanel.TitleStyle.GradientAngle = 90
        Me.ThemePanel.TitleText = StringResolver.GetString(1285856464)
        '
        'FontsTab
        '
        Me.FontsTab.AttachedControl = Me.FontsPanel
        Me.FontsTab.GlobalItem = False
        Me.FontsTab.Name = StringResolver.GetString(1285856481)
        Me.FontsTab.Text = StringResolver.GetString(1285856464)
        '
        'PathsPanel
        '
        Me.PathsPanel.Controls.Add(Me.PathsGroupPanel)
        Me.PathsPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PathsPanel.Location = New System.Drawing.Point(152, 0)
        Me.PathsPanel.Name = StringResolver.GetString(1285856495)
        Me.PathsPanel.Size = New System.Drawing.Size(591, 381)
        Me.PathsPanel.TabIndex = 0
        Me.PathsPanel.TabItem = Me.PathsTab
        '
        'PathsGroupPanel
        '
        Me.PathsGroupPanel.CanvasColor = System.Drawing.SystemColors.Control
        Me.PathsGroupPanel.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PathsGroupPanel.Controls.Add(Me.SortLabel)
        Me.PathsGroupPanel.Controls.Add(Me.LogCheck)
        Me.PathsGroupPanel.Controls.Add(Me.SortCombo)
        Me.PathsGroupPanel.DisabledBackColor = System.Drawing.Color.Empty
        Me.PathsGroupPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.PathsGroupPanel.Location = New System.Drawing.Point(0, 0)
        Me.PathsGroupPanel.Name = StringResolver.GetString(1285856508)
        Me.PathsGroupPanel.Size = New System.Drawing.Size(591, 167)
        Me.PathsGroupPanel.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PathsGroupPanel.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PathsGroupPanel.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PathsGroupPanel.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.PathsGroupPanel.Style.GradientAngle = 90
        Me.PathsGroupPanel.TabIndex = 9
        Me.PathsGroupPanel.TitleStyle.Alignment = System.Drawing.StringAlignment.Center
        Me.PathsGroupPanel.TitleStyle.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PathsGroupPanel.TitleStyle.Border = DevComponents.DotNetBar.eBorderType.RaisedInner
        Me.PathsGroupPanel.TitleStyle.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PathsGroupPanel.TitleStyle.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PathsGroupPanel.TitleStyle.GradientAngle = 90
        Me.PathsGroupPanel.TitleText = StringResolver.GetString(1285856399)
        '
        'PathsTab
        '
        Me.PathsTab.AttachedControl = Me.PathsPanel
        Me.PathsTab.GlobalItem = False
        Me.PathsTab.Name = StringResolver.GetString(1285856422)
        Me.PathsTab.Text = StringResolver.GetString(1285856399)
        '
        'AdvancedTabPanel
        '
        Me.AdvancedTabPanel.Controls.Add(Me.ListPanel)
        Me.AdvancedTabPanel.Controls.Add(Me.NotesPanel)
        Me.AdvancedTabPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AdvancedTabPanel.Location = New System.Drawing.Point(152, 0)
        Me.AdvancedTabPanel.Name = StringResolver.GetString(1285856439)
        Me.AdvancedTabPanel.Size = New System.Drawing.Size(591, 381)
        Me.AdvancedTabPanel.TabIndex = 0
        Me.AdvancedTabPanel.TabItem = Me.AdvancedTab
        '
        'NotesPanel
        '
        Me.NotesPanel.CanvasColor = System.Drawing.SystemColors.Control
        Me.NotesPanel.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.NotesPanel.Controls.Add(Me.SearchLabel)
        Me.NotesPanel.Controls.Add(Me.LogTextBox)
        Me.NotesPanel.Controls.Add(Me.SearchTextBox)
        Me.NotesPanel.Controls.Add(Me.LogLabel)
        Me.NotesPanel.DisabledBackColor = System.Drawing.Color.Empty
        Me.NotesPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.NotesPanel.Location = New System.Drawing.Point(0, 0)
        Me.NotesPanel.Name = StringResolver.GetString(1285857100)
        Me.NotesPanel.Size = New System.Drawing.Size(591, 168)
        Me.NotesPanel.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.NotesPanel.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.NotesPanel.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.NotesPanel.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.NotesPanel.Style.GradientAngle = 90
        Me.NotesPanel.TabIndex = 14
        Me.NotesPanel.TitleStyle.Alignment = System.Drawing.StringAlignment.Center
        Me.NotesPanel.TitleStyle.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.NotesPanel.TitleStyle.Border = DevComponents.DotNetBar.eBorderType.RaisedInner
        Me.NotesPanel.TitleStyle.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.NotesPanel.TitleStyle.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.NotesPanel.TitleStyle.GradientAngle = 90
        Me.NotesPanel.TitleText = StringResolver.GetString(1285857120)
        '
        'AdvancedTab
        '
        Me.AdvancedTab.AttachedControl = Me.AdvancedTabPanel
        Me.AdvancedTab.GlobalItem = False
        Me.AdvancedTab.Name = StringResolver.GetString(1285857138)
        Me.AdvancedTab.Text = StringResolver.GetString(1285857120)
        '
        'CacheTabPanel
        '
        Me.CacheTabPanel.Controls.Add(Me.ThemePreviewPanel)
        Me.CacheTabPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CacheTabPanel.Location = New System.Drawing.Point(152, 0)
        Me.CacheTabPanel.Name = StringResolver.GetString(1285857035)
        Me.CacheTabPanel.Size = New System.Drawing.Size(591, 381)
        Me.CacheTabPanel.TabIndex = 0
        Me.CacheTabPanel.TabItem = Me.CacheTab
        '
        'ThemePreviewPanel
        '
        Me.ThemePreviewPanel.CanvasColor = System.Drawing.SystemColors.Control
        Me.ThemePreviewPanel.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ThemePreviewPanel.Controls.Add(Me.CacheLabel)
        Me.ThemePreviewPanel.Controls.Add(Me.FolderPathTextBox)
        Me.ThemePreviewPanel.Controls.Add(Me.FolderPathButton)
        Me.ThemePreviewPanel.Controls.Add(Me.CacheTextBox)
        Me.ThemePreviewPanel.Controls.Add(Me.BackupLabel)
        Me.ThemePreviewPanel.Controls.Add(Me.BackupTextBox)
        Me.ThemePreviewPanel.Controls.Add(Me.BackupBrowseButton)
        Me.ThemePreviewPanel.Controls.Add(Me.ClearButton)
        Me.ThemePreviewPanel.Controls.Add(Me.FolderPathLabel)
        Me.ThemePreviewPanel.DisabledBackColor = System.Drawing.Color.Empty
        Me.ThemePreviewPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.ThemePreviewPanel.Location = New System.Drawing.Point(0, 0)
        Me.ThemePreviewPanel.Name = StringResolver.GetString(1285857049)
        Me.ThemePreviewPanel.Size = New System.Drawing.Size(591, 214)
        Me.ThemePreviewPanel.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.ThemePreviewPanel.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.ThemePreviewPanel.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.ThemePreviewPanel.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.ThemePreviewPanel.Style.GradientAngle = 90
        Me.ThemePreviewPanel.TabIndex = 7
        Me.ThemePreviewPanel.TitleStyle.Alignment = System.Drawing.StringAlignment.Center
        Me.ThemePreviewPanel.TitleStyle.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.ThemePreviewPanel.TitleStyle.Border = DevComponents.DotNetBar.eBorderType.RaisedInner
        Me.ThemePreviewPanel.TitleStyle.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.ThemePreviewPanel.TitleStyle.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.ThemePreviewPanel.TitleStyle.GradientAngle = 90
        Me.ThemePreviewPanel.TitleText = StringResolver.GetString(1285857063)
        '
        'CacheTab
        '
        Me.CacheTab.AttachedControl = Me.CacheTabPanel
        Me.CacheTab.GlobalItem = False
        Me.CacheTab.Name = StringResolver.GetString(1285857076)
        Me.CacheTab.Text = StringResolver.GetString(1285857063)
        '
        'HeaderPanel
        '
        Me.HeaderPanel.CanvasColor = System.Drawing.SystemColors.Control
        Me.HeaderPanel.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.HeaderPanel.Controls.Add(Me.HeaderLabel)
        Me.HeaderPanel.Controls.Add(Me.ProfileCombo)
        Me.HeaderPanel.Controls.Add(Me.ApplyButton)
        Me.HeaderPanel.DisabledBackColor = System.Drawing.Color.Empty
        Me.HeaderPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.HeaderPanel.Location = New System.Drawing.Point(5, 3)
        Me.HeaderPanel.Name = StringResolver.GetString(1285857218)
        Me.HeaderPanel.Padding = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.HeaderPanel.Size = New System.Drawing.Size(743, 60)
        Me.HeaderPanel.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.HeaderPanel.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.HeaderPanel.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.HeaderPanel.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.HeaderPanel.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.HeaderPanel.Style.GradientAngle = 90
        Me.HeaderPanel.TabIndex = 4
        Me.HeaderPanel.Text = StringResolver.GetString(1285833460)
        '
        'HeaderLabel
        '
        '
        '
        '
        Me.HeaderLabel.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.HeaderLabel.Location = New System.Drawing.Point(12, 18)
        Me.HeaderLabel.Name = StringResolver.GetString(1285857237)
        Me.HeaderLabel.Size = New System.Drawing.Size(112, 23)
        Me.HeaderLabel.TabIndex = 2
        Me.HeaderLabel.Text = StringResolver.GetString(1285857252)
        '
        'DetailsPanel
        '
        Me.DetailsPanel.CanvasColor = System.Drawing.SystemColors.Control
        Me.DetailsPanel.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.DetailsPanel.Controls.Add(Me.MainTabs)
        Me.DetailsPanel.DisabledBackColor = System.Drawing.Color.Empty
        Me.DetailsPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DetailsPanel.Location = New System.Drawing.Point(5, 63)
        Me.DetailsPanel.Name = StringResolver.GetString(1285857274)
        Me.DetailsPanel.Size = New System.Drawing.Size(743, 381)
        Me.DetailsPanel.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.DetailsPanel.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.DetailsPanel.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.DetailsPanel.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.DetailsPanel.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.DetailsPanel.Style.GradientAngle = 90
        Me.DetailsPanel.TabIndex = 5
        Me.DetailsPanel.Text = StringResolver.GetString(1285857274)
        '
        'ListPanel
        '
        Me.ListPanel.CanvasColor = System.Drawing.SystemColors.Control
        Me.ListPanel.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ListPanel.Controls.Add(Me.ListInfoLabel)
        Me.ListPanel.Controls.Add(Me.SaveButton)
        Me.ListPanel.Controls.Add(Me.ListHintLabel)
        Me.ListPanel.Controls.Add(Me.ListCancelButton)
        Me.ListPanel.Controls.Add(Me.NameLabel)
        Me.ListPanel.DisabledBackColor = System.Drawing.Color.Empty
        Me.ListPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.ListPanel.HideControlsWhenCollapsed = True
        Me.ListPanel.Location = New System.Drawing.Point(0, 168)
        Me.ListPanel.Name = StringResolver.GetString(1285857163)
        Me.ListPanel.Size = New System.Drawing.Size(591, 142)
        Me.ListPanel.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.ListPanel.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.ListPanel.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.ListPanel.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.ListPanel.Style.GradientAngle = 90
        Me.ListPanel.TabIndex = 21
        Me.ListPanel.TitleStyle.Alignment = System.Drawing.StringAlignment.Center
        Me.ListPanel.TitleStyle.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.ListPanel.TitleStyle.Border = DevComponents.DotNetBar.eBorderType.RaisedInner
        Me.ListPanel.TitleStyle.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.ListPanel.TitleStyle.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.ListPanel.TitleStyle.GradientAngle = 90
        Me.ListPanel.TitleText = StringResolver.GetString(1285857176)
        '
        'NameLabel
        '
        Me.NameLabel.AutoSize = True
        Me.NameLabel.BackColor = System.Drawing.Color.Transparent
        Me.NameLabel.Location = New System.Drawing.Point(20, 36)
        Me.NameLabel.Name = StringResolver.GetString(1285857201)
        Me.NameLabel.Size = New System.Drawing.Size(430, 13)
        Me.NameLabel.TabIndex = 14
        Me.NameLabel.Text = StringResolver.GetString(1285856838)
        '
        'ListCancelButton
        '
        Me.ListCancelButton.Location = New System.Drawing.Point(22, 68)
        Me.ListCancelButton.Name = StringResolver.GetString(1285856791)
        Me.ListCancelButton.Size = New System.Drawing.Size(105, 22)
        Me.ListCancelButton.TabIndex = 15
        Me.ListCancelButton.Text = StringResolver.GetString(1285856809)
        Me.ListCancelButton.UseVisualStyleBackColor = True
        '
        'ListHintLabel
        '
        Me.ListHintLabel.AutoSize = True
        Me.ListHintLabel.BackColor = System.Drawing.Color.Transparent
        Me.ListHintLabel.Location = New System.Drawing.Point(133, 73)
        Me.ListHintLabel.Name = StringResolver.GetString(1285856824)
        Me.ListHintLabel.Size = New System.Drawing.Size(266, 13)
        Me.ListHintLabel.TabIndex = 16
        Me.ListHintLabel.Text = StringResolver.GetString(1285856970)
        '
        'ListInfoLabel
        '
        Me.ListInfoLabel.AutoSize = True
        Me.ListInfoLabel.BackColor = System.Drawing.Color.Transparent
        Me.ListInfoLabel.Location = New System.Drawing.Point(133, 104)
        Me.ListInfoLabel.Name = StringResolver.GetString(1285856897)
        Me.ListInfoLabel.Size = New System.Drawing.Size(327, 13)
        Me.ListInfoLabel.TabIndex = 18
        Me.ListInfoLabel.Text = StringResolver.GetString(1285856919)
        '
        'SaveButton
        '
        Me.SaveButton.Location = New System.Drawing.Point(22, 99)
        Me.SaveButton.Name = StringResolver.GetString(1285855572)
        Me.SaveButton.Size = New System.Drawing.Size(105, 22)
        Me.SaveButton.TabIndex = 17
        Me.SaveButton.Text = StringResolver.GetString(1285856809)
        Me.SaveButton.UseVisualStyleBackColor = True
        '
        'frmSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(753, 480)
        Me.Controls.Add(Me.DetailsPanel)
        Me.Controls.Add(Me.OptionsPanel)
        Me.Controls.Add(Me.HeaderPanel)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font(StringResolver.GetString(1285868323), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject(StringResolver.GetString(1285868337)), System.Drawing.Icon)
        Me.Name = StringResolver.GetString(1285855594)
        Me.Padding = New System.Windows.Forms.Padding(5, 3, 5, 3)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = StringResolver.GetString(1285849885)
        Me.OptionsPanel.ResumeLayout(False)
        Me.FooterPanel.ResumeLayout(False)
        CType(Me.MainTabs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainTabs.ResumeLayout(False)
        Me.GeneralPanel.ResumeLayout(False)
        Me.GeneralPanel.PerformLayout()
        Me.AdvancedPanel.ResumeLayout(False)
        Me.AdvancedPanel.PerformLayout()
        Me.ColorsPanel.ResumeLayout(False)
        Me.HistoryPanel.ResumeLayout(False)
        Me.HistoryPanel.PerformLayout()
        Me.StatusPanel.ResumeLayout(False)
        Me.StatusPanel.PerformLayout()
        Me.SupportPanel.ResumeLayout(False)
        Me.SettingsPanel.ResumeLayout(False)
        Me.SettingsPanel.PerformLayout()
        Me.FontsPanel.ResumeLayout(False)
        Me.ThemePanel.ResumeLayout(False)
        Me.ThemePanel.PerformLayout()
        Me.PathsPanel.ResumeLayout(False)
        Me.PathsGroupPanel.ResumeLayout(False)
        Me.PathsGroupPanel.PerformLayout()
        Me.AdvancedTabPanel.ResumeLayout(False)
        Me.NotesPanel.ResumeLayout(False)
        Me.NotesPanel.PerformLayout()
        Me.CacheTabPanel.ResumeLayout(False)
        Me.ThemePreviewPanel.ResumeLayout(False)
        Me.ThemePreviewPanel.PerformLayout()
        Me.HeaderPanel.ResumeLayout(False)
        Me.DetailsPanel.ResumeLayout(False)
        Me.ListPanel.ResumeLayout(False)
        Me.ListPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
