Namespace GARDENOR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
    Inherits DevComponents.DotNetBar.Office2007Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
        Me.cmbPort = New System.Windows.Forms.ComboBox()
        Me.lblCOMPort = New System.Windows.Forms.Label()
        Me.lblBaudRate = New System.Windows.Forms.Label()
        Me.cmbBaud = New System.Windows.Forms.ComboBox()
        Me.lblControl = New System.Windows.Forms.Label()
        Me.cmbControl = New System.Windows.Forms.ComboBox()
        Me.btnSendBrowse = New System.Windows.Forms.Button()
        Me.btnRecBrowse = New System.Windows.Forms.Button()
        Me.btnRootBrowse = New System.Windows.Forms.Button()
        Me.txtRootPath = New System.Windows.Forms.TextBox()
        Me.lblRootPath = New System.Windows.Forms.Label()
        Me.txtSendPath = New System.Windows.Forms.TextBox()
        Me.txtRecPath = New System.Windows.Forms.TextBox()
        Me.lblSendPath = New System.Windows.Forms.Label()
        Me.lblRecPath = New System.Windows.Forms.Label()
        Me.txtFileExtensions = New System.Windows.Forms.TextBox()
        Me.lblFileExtensions = New System.Windows.Forms.Label()
        Me.txtFileExtension = New System.Windows.Forms.TextBox()
        Me.lblFileExtension = New System.Windows.Forms.Label()
        Me.chkInch = New System.Windows.Forms.CheckBox()
        Me.cmbPreviewLanguage = New System.Windows.Forms.ComboBox()
        Me.lblPreviewLanguage = New System.Windows.Forms.Label()
        Me.btnFont = New System.Windows.Forms.Button()
        Me.rbUseFont = New System.Windows.Forms.RadioButton()
        Me.rbAdjustWidth = New System.Windows.Forms.RadioButton()
        Me.chkPrintIndex = New System.Windows.Forms.CheckBox()
        Me.lblLanguage = New System.Windows.Forms.Label()
        Me.cmbLanguage = New System.Windows.Forms.ComboBox()
        Me.chkUseRevisions = New System.Windows.Forms.CheckBox()
        Me.chkLeadingZeros = New System.Windows.Forms.CheckBox()
        Me.chkSortNumeric = New System.Windows.Forms.CheckBox()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.cmbMachines = New System.Windows.Forms.ComboBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.fdPrintFont = New System.Windows.Forms.FontDialog()
        Me.tcTabControl = New DevComponents.DotNetBar.SuperTabControl()
        Me.tpCommunication = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.pnlCommunication = New DevComponents.DotNetBar.ExpandablePanel()
        Me.tiCommunication = New DevComponents.DotNetBar.SuperTabItem()
        Me.tpCncnet = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.pnlCncNetRemote = New DevComponents.DotNetBar.ExpandablePanel()
        Me.lblCncNetMachine = New System.Windows.Forms.Label()
        Me.cmbCncNetMaskin = New System.Windows.Forms.ComboBox()
        Me.lblCncNetIniPath = New System.Windows.Forms.Label()
        Me.txtCncNetIni = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.tiCncNet = New DevComponents.DotNetBar.SuperTabItem()
        Me.tpMisc = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.pnlMisc = New DevComponents.DotNetBar.ExpandablePanel()
        Me.pnlLanguage = New DevComponents.DotNetBar.ExpandablePanel()
        Me.tiMisc = New DevComponents.DotNetBar.SuperTabItem()
        Me.tpPrint = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.pnlPrint = New DevComponents.DotNetBar.ExpandablePanel()
        Me.tiPrint = New DevComponents.DotNetBar.SuperTabItem()
        Me.tpViewer = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.pnlPreview = New DevComponents.DotNetBar.ExpandablePanel()
        Me.tiViewer = New DevComponents.DotNetBar.SuperTabItem()
        Me.tpFileExtensions = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.pnlExtensions = New DevComponents.DotNetBar.ExpandablePanel()
        Me.tiFileExtensions = New DevComponents.DotNetBar.SuperTabItem()
        Me.tpPaths = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.pnlPath = New DevComponents.DotNetBar.ExpandablePanel()
        Me.tiPaths = New DevComponents.DotNetBar.SuperTabItem()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.lblPresets = New DevComponents.DotNetBar.LabelX()
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.tcTabControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tcTabControl.SuspendLayout()
        Me.tpCommunication.SuspendLayout()
        Me.pnlCommunication.SuspendLayout()
        Me.tpCncnet.SuspendLayout()
        Me.pnlCncNetRemote.SuspendLayout()
        Me.tpMisc.SuspendLayout()
        Me.pnlMisc.SuspendLayout()
        Me.pnlLanguage.SuspendLayout()
        Me.tpPrint.SuspendLayout()
        Me.pnlPrint.SuspendLayout()
        Me.tpViewer.SuspendLayout()
        Me.pnlPreview.SuspendLayout()
        Me.tpFileExtensions.SuspendLayout()
        Me.pnlExtensions.SuspendLayout()
        Me.tpPaths.SuspendLayout()
        Me.pnlPath.SuspendLayout()
        Me.PanelEx1.SuspendLayout()
        Me.PanelEx2.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmbPort
        '
        Me.cmbPort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPort.FormattingEnabled = True
        Me.cmbPort.Items.AddRange(New Object() {Global.ac.oe(-1020394801), Global.ac.oe(-1020388185), Global.ac.oe(-1020388177), Global.ac.oe(-1020390626), Global.ac.oe(-1020388537), Global.ac.oe(-1020357953), Global.ac.oe(-1020388169), Global.ac.oe(-1020358009), Global.ac.oe(-1020388529), Global.ac.oe(-1020383481), Global.ac.oe(-1020383472), Global.ac.oe(-1020383463), Global.ac.oe(-1020383390), Global.ac.oe(-1020383381), Global.ac.oe(-1020383372), Global.ac.oe(-1020382975), Global.ac.oe(-1020376332)})
        Me.cmbPort.Location = New System.Drawing.Point(22, 52)
        Me.cmbPort.Name = "cmbPort"
        Me.cmbPort.Size = New System.Drawing.Size(187, 21)
        Me.cmbPort.TabIndex = 0
        '
        'lblCOMPort
        '
        Me.lblCOMPort.AutoSize = True
        Me.lblCOMPort.BackColor = System.Drawing.Color.Transparent
        Me.lblCOMPort.Location = New System.Drawing.Point(19, 36)
        Me.lblCOMPort.Name = "lblCOMPort"
        Me.lblCOMPort.Size = New System.Drawing.Size(66, 13)
        Me.lblCOMPort.TabIndex = 1
        Me.lblCOMPort.Text = Global.ac.oe(-1020357906)
        '
        'lblBaudRate
        '
        Me.lblBaudRate.AutoSize = True
        Me.lblBaudRate.BackColor = System.Drawing.Color.Transparent
        Me.lblBaudRate.Location = New System.Drawing.Point(19, 76)
        Me.lblBaudRate.Name = "lblBaudRate"
        Me.lblBaudRate.Size = New System.Drawing.Size(64, 13)
        Me.lblBaudRate.TabIndex = 3
        Me.lblBaudRate.Text = Global.ac.oe(-1020357936)
        '
        'cmbBaud
        '
        Me.cmbBaud.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBaud.FormattingEnabled = True
        Me.cmbBaud.Items.AddRange(New Object() {Global.ac.oe(-1020358112), Global.ac.oe(-1020358102), Global.ac.oe(-1020358092), Global.ac.oe(-1020395078), Global.ac.oe(-1020358081), Global.ac.oe(-1020358134), Global.ac.oe(-1020358123), Global.ac.oe(-1020358047), Global.ac.oe(-1020358035), Global.ac.oe(-1020358023)})
        Me.cmbBaud.Location = New System.Drawing.Point(22, 92)
        Me.cmbBaud.Name = "cmbBaud"
        Me.cmbBaud.Size = New System.Drawing.Size(140, 21)
        Me.cmbBaud.TabIndex = 1
        '
        'lblControl
        '
        Me.lblControl.AutoSize = True
        Me.lblControl.BackColor = System.Drawing.Color.Transparent
        Me.lblControl.Location = New System.Drawing.Point(19, 118)
        Me.lblControl.Name = "lblControl"
        Me.lblControl.Size = New System.Drawing.Size(77, 13)
        Me.lblControl.TabIndex = 5
        Me.lblControl.Text = Global.ac.oe(-1020357723)
        '
        'cmbControl
        '
        Me.cmbControl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbControl.FormattingEnabled = True
        Me.cmbControl.Items.AddRange(New Object() {Global.ac.oe(-1020392754), Global.ac.oe(-1020393189), Global.ac.oe(-1020393116), Global.ac.oe(-1020393107), Global.ac.oe(-1020393152), Global.ac.oe(-1020393098), Global.ac.oe(-1020392799), Global.ac.oe(-1020393130), Global.ac.oe(-1020392984), Global.ac.oe(-1020392975), Global.ac.oe(-1020384371), Global.ac.oe(-1020392966), Global.ac.oe(-1020393175), Global.ac.oe(-1020392994), Global.ac.oe(-1020393166), Global.ac.oe(-1020392790), Global.ac.oe(-1020392772), Global.ac.oe(-1020392818), Global.ac.oe(-1020392746)})
        Me.cmbControl.Location = New System.Drawing.Point(22, 134)
        Me.cmbControl.Name = "cmbControl"
        Me.cmbControl.Size = New System.Drawing.Size(140, 21)
        Me.cmbControl.TabIndex = 2
        '
        'btnSendBrowse
        '
        Me.btnSendBrowse.Location = New System.Drawing.Point(405, 163)
        Me.btnSendBrowse.Name = "btnSendBrowse"
        Me.btnSendBrowse.Size = New System.Drawing.Size(28, 20)
        Me.btnSendBrowse.TabIndex = 5
        Me.btnSendBrowse.Text = Global.ac.oe(-1020364014)
        Me.btnSendBrowse.UseVisualStyleBackColor = True
        '
        'btnRecBrowse
        '
        Me.btnRecBrowse.Location = New System.Drawing.Point(405, 109)
        Me.btnRecBrowse.Name = "btnRecBrowse"
        Me.btnRecBrowse.Size = New System.Drawing.Size(28, 20)
        Me.btnRecBrowse.TabIndex = 3
        Me.btnRecBrowse.Text = Global.ac.oe(-1020364014)
        Me.btnRecBrowse.UseVisualStyleBackColor = True
        '
        'btnRootBrowse
        '
        Me.btnRootBrowse.Location = New System.Drawing.Point(405, 58)
        Me.btnRootBrowse.Name = "btnRootBrowse"
        Me.btnRootBrowse.Size = New System.Drawing.Size(28, 20)
        Me.btnRootBrowse.TabIndex = 1
        Me.btnRootBrowse.Text = Global.ac.oe(-1020364014)
        Me.btnRootBrowse.UseVisualStyleBackColor = True
        '
        'txtRootPath
        '
        Me.txtRootPath.Location = New System.Drawing.Point(16, 58)
        Me.txtRootPath.Name = "txtRootPath"
        Me.txtRootPath.Size = New System.Drawing.Size(383, 21)
        Me.txtRootPath.TabIndex = 0
        '
        'lblRootPath
        '
        Me.lblRootPath.AutoSize = True
        Me.lblRootPath.BackColor = System.Drawing.Color.Transparent
        Me.lblRootPath.Location = New System.Drawing.Point(13, 42)
        Me.lblRootPath.Name = "lblRootPath"
        Me.lblRootPath.Size = New System.Drawing.Size(88, 13)
        Me.lblRootPath.TabIndex = 6
        Me.lblRootPath.Text = Global.ac.oe(-1020357849)
        '
        'txtSendPath
        '
        Me.txtSendPath.Location = New System.Drawing.Point(16, 161)
        Me.txtSendPath.Name = "txtSendPath"
        Me.txtSendPath.Size = New System.Drawing.Size(383, 21)
        Me.txtSendPath.TabIndex = 4
        '
        'txtRecPath
        '
        Me.txtRecPath.Location = New System.Drawing.Point(16, 108)
        Me.txtRecPath.Name = "txtRecPath"
        Me.txtRecPath.Size = New System.Drawing.Size(383, 21)
        Me.txtRecPath.TabIndex = 2
        '
        'lblSendPath
        '
        Me.lblSendPath.AutoSize = True
        Me.lblSendPath.BackColor = System.Drawing.Color.Transparent
        Me.lblSendPath.Location = New System.Drawing.Point(13, 145)
        Me.lblSendPath.Name = "lblSendPath"
        Me.lblSendPath.Size = New System.Drawing.Size(113, 13)
        Me.lblSendPath.TabIndex = 3
        Me.lblSendPath.Text = Global.ac.oe(-1020357777)
        '
        'lblRecPath
        '
        Me.lblRecPath.AutoSize = True
        Me.lblRecPath.BackColor = System.Drawing.Color.Transparent
        Me.lblRecPath.Location = New System.Drawing.Point(13, 92)
        Me.lblRecPath.Name = "lblRecPath"
        Me.lblRecPath.Size = New System.Drawing.Size(112, 13)
        Me.lblRecPath.TabIndex = 2
        Me.lblRecPath.Text = Global.ac.oe(-1020357801)
        '
        'txtFileExtensions
        '
        Me.txtFileExtensions.Location = New System.Drawing.Point(23, 112)
        Me.txtFileExtensions.Name = "txtFileExtensions"
        Me.txtFileExtensions.Size = New System.Drawing.Size(390, 21)
        Me.txtFileExtensions.TabIndex = 1
        Me.txtFileExtensions.Text = Global.ac.oe(-1020357498)
        '
        'lblFileExtensions
        '
        Me.lblFileExtensions.AutoSize = True
        Me.lblFileExtensions.BackColor = System.Drawing.Color.Transparent
        Me.lblFileExtensions.Location = New System.Drawing.Point(20, 96)
        Me.lblFileExtensions.Name = "lblFileExtensions"
        Me.lblFileExtensions.Size = New System.Drawing.Size(73, 13)
        Me.lblFileExtensions.TabIndex = 13
        Me.lblFileExtensions.Text = Global.ac.oe(-1020357392)
        '
        'txtFileExtension
        '
        Me.txtFileExtension.Location = New System.Drawing.Point(23, 63)
        Me.txtFileExtension.Name = "txtFileExtension"
        Me.txtFileExtension.Size = New System.Drawing.Size(100, 21)
        Me.txtFileExtension.TabIndex = 0
        Me.txtFileExtension.Text = Global.ac.oe(-1020388643)
        '
        'lblFileExtension
        '
        Me.lblFileExtension.AutoSize = True
        Me.lblFileExtension.BackColor = System.Drawing.Color.Transparent
        Me.lblFileExtension.Location = New System.Drawing.Point(20, 47)
        Me.lblFileExtension.Name = "lblFileExtension"
        Me.lblFileExtension.Size = New System.Drawing.Size(68, 13)
        Me.lblFileExtension.TabIndex = 11
        Me.lblFileExtension.Text = Global.ac.oe(-1020357583)
        '
        'chkInch
        '
        Me.chkInch.AutoSize = True
        Me.chkInch.BackColor = System.Drawing.Color.Transparent
        Me.chkInch.Location = New System.Drawing.Point(21, 109)
        Me.chkInch.Name = "chkInch"
        Me.chkInch.Size = New System.Drawing.Size(135, 17)
        Me.chkInch.TabIndex = 1
        Me.chkInch.Text = Global.ac.oe(-1020357629)
        Me.chkInch.UseVisualStyleBackColor = False
        '
        'cmbPreviewLanguage
        '
        Me.cmbPreviewLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPreviewLanguage.FormattingEnabled = True
        Me.cmbPreviewLanguage.Location = New System.Drawing.Point(21, 59)
        Me.cmbPreviewLanguage.Name = "cmbPreviewLanguage"
        Me.cmbPreviewLanguage.Size = New System.Drawing.Size(187, 21)
        Me.cmbPreviewLanguage.TabIndex = 0
        '
        'lblPreviewLanguage
        '
        Me.lblPreviewLanguage.AutoSize = True
        Me.lblPreviewLanguage.BackColor = System.Drawing.Color.Transparent
        Me.lblPreviewLanguage.Location = New System.Drawing.Point(18, 43)
        Me.lblPreviewLanguage.Name = "lblPreviewLanguage"
        Me.lblPreviewLanguage.Size = New System.Drawing.Size(46, 13)
        Me.lblPreviewLanguage.TabIndex = 8
        Me.lblPreviewLanguage.Text = Global.ac.oe(-1020357605)
        '
        'btnFont
        '
        Me.btnFont.Location = New System.Drawing.Point(219, 66)
        Me.btnFont.Name = "btnFont"
        Me.btnFont.Size = New System.Drawing.Size(75, 23)
        Me.btnFont.TabIndex = 2
        Me.btnFont.Text = Global.ac.oe(-1020357514)
        Me.btnFont.UseVisualStyleBackColor = True
        '
        'rbUseFont
        '
        Me.rbUseFont.AutoSize = True
        Me.rbUseFont.BackColor = System.Drawing.Color.Transparent
        Me.rbUseFont.Location = New System.Drawing.Point(23, 69)
        Me.rbUseFont.Name = "rbUseFont"
        Me.rbUseFont.Size = New System.Drawing.Size(152, 17)
        Me.rbUseFont.TabIndex = 1
        Me.rbUseFont.Text = Global.ac.oe(-1020357547)
        Me.rbUseFont.UseVisualStyleBackColor = False
        '
        'rbAdjustWidth
        '
        Me.rbAdjustWidth.AutoSize = True
        Me.rbAdjustWidth.BackColor = System.Drawing.Color.Transparent
        Me.rbAdjustWidth.Checked = True
        Me.rbAdjustWidth.Location = New System.Drawing.Point(23, 46)
        Me.rbAdjustWidth.Name = "rbAdjustWidth"
        Me.rbAdjustWidth.Size = New System.Drawing.Size(200, 17)
        Me.rbAdjustWidth.TabIndex = 0
        Me.rbAdjustWidth.TabStop = True
        Me.rbAdjustWidth.Text = Global.ac.oe(-1020357242)
        Me.rbAdjustWidth.UseVisualStyleBackColor = False
        '
        'chkPrintIndex
        '
        Me.chkPrintIndex.AutoSize = True
        Me.chkPrintIndex.BackColor = System.Drawing.Color.Transparent
        Me.chkPrintIndex.Location = New System.Drawing.Point(23, 106)
        Me.chkPrintIndex.Name = "chkPrintIndex"
        Me.chkPrintIndex.Size = New System.Drawing.Size(256, 17)
        Me.chkPrintIndex.TabIndex = 3
        Me.chkPrintIndex.Text = Global.ac.oe(-1020357184)
        Me.chkPrintIndex.UseVisualStyleBackColor = False
        '
        'lblLanguage
        '
        Me.lblLanguage.AutoSize = True
        Me.lblLanguage.BackColor = System.Drawing.Color.Transparent
        Me.lblLanguage.Location = New System.Drawing.Point(22, 43)
        Me.lblLanguage.Name = "lblLanguage"
        Me.lblLanguage.Size = New System.Drawing.Size(46, 13)
        Me.lblLanguage.TabIndex = 8
        Me.lblLanguage.Text = Global.ac.oe(-1020357605)
        '
        'cmbLanguage
        '
        Me.cmbLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLanguage.FormattingEnabled = True
        Me.cmbLanguage.Location = New System.Drawing.Point(25, 59)
        Me.cmbLanguage.Name = "cmbLanguage"
        Me.cmbLanguage.Size = New System.Drawing.Size(202, 21)
        Me.cmbLanguage.TabIndex = 0
        '
        'chkUseRevisions
        '
        Me.chkUseRevisions.AutoSize = True
        Me.chkUseRevisions.BackColor = System.Drawing.Color.Transparent
        Me.chkUseRevisions.Location = New System.Drawing.Point(15, 37)
        Me.chkUseRevisions.Name = "chkUseRevisions"
        Me.chkUseRevisions.Size = New System.Drawing.Size(175, 17)
        Me.chkUseRevisions.TabIndex = 1
        Me.chkUseRevisions.Text = Global.ac.oe(-1020357372)
        Me.chkUseRevisions.UseVisualStyleBackColor = False
        '
        'chkLeadingZeros
        '
        Me.chkLeadingZeros.AutoSize = True
        Me.chkLeadingZeros.BackColor = System.Drawing.Color.Transparent
        Me.chkLeadingZeros.Location = New System.Drawing.Point(15, 70)
        Me.chkLeadingZeros.Name = "chkLeadingZeros"
        Me.chkLeadingZeros.Size = New System.Drawing.Size(275, 17)
        Me.chkLeadingZeros.TabIndex = 2
        Me.chkLeadingZeros.Text = Global.ac.oe(-1020357255)
        Me.chkLeadingZeros.UseVisualStyleBackColor = False
        '
        'chkSortNumeric
        '
        Me.chkSortNumeric.AutoSize = True
        Me.chkSortNumeric.BackColor = System.Drawing.Color.Transparent
        Me.chkSortNumeric.Location = New System.Drawing.Point(15, 102)
        Me.chkSortNumeric.Name = "chkSortNumeric"
        Me.chkSortNumeric.Size = New System.Drawing.Size(174, 17)
        Me.chkSortNumeric.TabIndex = 3
        Me.chkSortNumeric.Text = Global.ac.oe(-1020356990)
        Me.chkSortNumeric.UseVisualStyleBackColor = False
        '
        'btnNew
        '
        Me.btnNew.Location = New System.Drawing.Point(456, 18)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(75, 23)
        Me.btnNew.TabIndex = 1
        Me.btnNew.Text = Global.ac.oe(-1020356879)
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'cmbMachines
        '
        Me.cmbMachines.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMachines.FormattingEnabled = True
        Me.cmbMachines.Location = New System.Drawing.Point(130, 18)
        Me.cmbMachines.Name = "cmbMachines"
        Me.cmbMachines.Size = New System.Drawing.Size(320, 21)
        Me.cmbMachines.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(5, 444)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(10)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(743, 33)
        Me.Panel1.TabIndex = 2
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btnSave)
        Me.Panel2.Controls.Add(Me.btnClose)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel2.Location = New System.Drawing.Point(543, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(200, 33)
        Me.Panel2.TabIndex = 2
        '
        'btnSave
        '
        Me.btnSave.Enabled = False
        Me.btnSave.Location = New System.Drawing.Point(37, 6)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 0
        Me.btnSave.Text = Global.ac.oe(-1020356867)
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(118, 6)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = Global.ac.oe(-1020367447)
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'fdPrintFont
        '
        Me.fdPrintFont.Color = System.Drawing.SystemColors.ControlText
        Me.fdPrintFont.FixedPitchOnly = True
        Me.fdPrintFont.Font = New System.Drawing.Font(Global.ac.oe(-1020387700), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fdPrintFont.ShowEffects = False
        '
        'tcTabControl
        '
        '
        '
        '
        Me.tcTabControl.ControlBox.CloseBox.Name = ""
        '
        '
        '
        Me.tcTabControl.ControlBox.MenuBox.Name = ""
        Me.tcTabControl.ControlBox.Name = ""
        Me.tcTabControl.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tcTabControl.ControlBox.MenuBox, Me.tcTabControl.ControlBox.CloseBox})
        Me.tcTabControl.Controls.Add(Me.tpMisc)
        Me.tcTabControl.Controls.Add(Me.tpCommunication)
        Me.tcTabControl.Controls.Add(Me.tpCncnet)
        Me.tcTabControl.Controls.Add(Me.tpPrint)
        Me.tcTabControl.Controls.Add(Me.tpViewer)
        Me.tcTabControl.Controls.Add(Me.tpFileExtensions)
        Me.tcTabControl.Controls.Add(Me.tpPaths)
        Me.tcTabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcTabControl.FixedTabSize = New System.Drawing.Size(150, 0)
        Me.tcTabControl.Location = New System.Drawing.Point(0, 0)
        Me.tcTabControl.Name = "tcTabControl"
        Me.tcTabControl.Padding = New System.Windows.Forms.Padding(1)
        Me.tcTabControl.ReorderTabsEnabled = True
        Me.tcTabControl.SelectedTabFont = New System.Drawing.Font(Global.ac.oe(-1020368339), 8.25!, System.Drawing.FontStyle.Bold)
        Me.tcTabControl.SelectedTabIndex = 6
        Me.tcTabControl.Size = New System.Drawing.Size(743, 381)
        Me.tcTabControl.TabAlignment = DevComponents.DotNetBar.eTabStripAlignment.Left
        Me.tcTabControl.TabFont = New System.Drawing.Font(Global.ac.oe(-1020368339), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcTabControl.TabIndex = 3
        Me.tcTabControl.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tiCommunication, Me.tiPaths, Me.tiFileExtensions, Me.tiViewer, Me.tiPrint, Me.tiMisc, Me.tiCncNet})
        '
        'tpCommunication
        '
        Me.tpCommunication.Controls.Add(Me.pnlCommunication)
        Me.tpCommunication.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tpCommunication.Location = New System.Drawing.Point(152, 0)
        Me.tpCommunication.Name = "tpCommunication"
        Me.tpCommunication.Size = New System.Drawing.Size(591, 381)
        Me.tpCommunication.TabIndex = 1
        Me.tpCommunication.TabItem = Me.tiCommunication
        '
        'pnlCommunication
        '
        Me.pnlCommunication.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnlCommunication.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.pnlCommunication.Controls.Add(Me.lblCOMPort)
        Me.pnlCommunication.Controls.Add(Me.lblBaudRate)
        Me.pnlCommunication.Controls.Add(Me.lblControl)
        Me.pnlCommunication.Controls.Add(Me.cmbBaud)
        Me.pnlCommunication.Controls.Add(Me.cmbPort)
        Me.pnlCommunication.Controls.Add(Me.cmbControl)
        Me.pnlCommunication.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnlCommunication.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCommunication.Location = New System.Drawing.Point(0, 0)
        Me.pnlCommunication.Name = "pnlCommunication"
        Me.pnlCommunication.Size = New System.Drawing.Size(591, 178)
        Me.pnlCommunication.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnlCommunication.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.pnlCommunication.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.pnlCommunication.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.pnlCommunication.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.pnlCommunication.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.pnlCommunication.Style.GradientAngle = 90
        Me.pnlCommunication.TabIndex = 0
        Me.pnlCommunication.TitleStyle.Alignment = System.Drawing.StringAlignment.Center
        Me.pnlCommunication.TitleStyle.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.pnlCommunication.TitleStyle.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.pnlCommunication.TitleStyle.Border = DevComponents.DotNetBar.eBorderType.RaisedInner
        Me.pnlCommunication.TitleStyle.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnlCommunication.TitleStyle.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnlCommunication.TitleStyle.GradientAngle = 90
        Me.pnlCommunication.TitleText = Global.ac.oe(-1020370015)
        '
        'tiCommunication
        '
        Me.tiCommunication.AttachedControl = Me.tpCommunication
        Me.tiCommunication.GlobalItem = False
        Me.tiCommunication.Name = "tiCommunication"
        Me.tiCommunication.Text = Global.ac.oe(-1020370015)
        '
        'tpCncnet
        '
        Me.tpCncnet.Controls.Add(Me.pnlCncNetRemote)
        Me.tpCncnet.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tpCncnet.Location = New System.Drawing.Point(152, 0)
        Me.tpCncnet.Name = "tpCncnet"
        Me.tpCncnet.Size = New System.Drawing.Size(591, 381)
        Me.tpCncnet.TabIndex = 0
        Me.tpCncnet.TabItem = Me.tiCncNet
        '
        'pnlCncNetRemote
        '
        Me.pnlCncNetRemote.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnlCncNetRemote.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.pnlCncNetRemote.Controls.Add(Me.lblCncNetMachine)
        Me.pnlCncNetRemote.Controls.Add(Me.cmbCncNetMaskin)
        Me.pnlCncNetRemote.Controls.Add(Me.lblCncNetIniPath)
        Me.pnlCncNetRemote.Controls.Add(Me.txtCncNetIni)
        Me.pnlCncNetRemote.Controls.Add(Me.Button1)
        Me.pnlCncNetRemote.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnlCncNetRemote.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCncNetRemote.Location = New System.Drawing.Point(0, 0)
        Me.pnlCncNetRemote.Name = "pnlCncNetRemote"
        Me.pnlCncNetRemote.Size = New System.Drawing.Size(591, 176)
        Me.pnlCncNetRemote.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnlCncNetRemote.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.pnlCncNetRemote.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.pnlCncNetRemote.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.pnlCncNetRemote.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.pnlCncNetRemote.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.pnlCncNetRemote.Style.GradientAngle = 90
        Me.pnlCncNetRemote.TabIndex = 0
        Me.pnlCncNetRemote.TitleStyle.Alignment = System.Drawing.StringAlignment.Center
        Me.pnlCncNetRemote.TitleStyle.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.pnlCncNetRemote.TitleStyle.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.pnlCncNetRemote.TitleStyle.Border = DevComponents.DotNetBar.eBorderType.RaisedInner
        Me.pnlCncNetRemote.TitleStyle.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnlCncNetRemote.TitleStyle.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnlCncNetRemote.TitleStyle.GradientAngle = 90
        Me.pnlCncNetRemote.TitleText = Global.ac.oe(-1020357037)
        '
        'lblCncNetMachine
        '
        Me.lblCncNetMachine.AutoSize = True
        Me.lblCncNetMachine.BackColor = System.Drawing.Color.Transparent
        Me.lblCncNetMachine.Location = New System.Drawing.Point(15, 96)
        Me.lblCncNetMachine.Name = "lblCncNetMachine"
        Me.lblCncNetMachine.Size = New System.Drawing.Size(91, 13)
        Me.lblCncNetMachine.TabIndex = 11
        Me.lblCncNetMachine.Text = Global.ac.oe(-1020356736)
        '
        'cmbCncNetMaskin
        '
        Me.cmbCncNetMaskin.FormattingEnabled = True
        Me.cmbCncNetMaskin.Location = New System.Drawing.Point(18, 112)
        Me.cmbCncNetMaskin.Name = "cmbCncNetMaskin"
        Me.cmbCncNetMaskin.Size = New System.Drawing.Size(332, 21)
        Me.cmbCncNetMaskin.TabIndex = 10
        '
        'lblCncNetIniPath
        '
        Me.lblCncNetIniPath.AutoSize = True
        Me.lblCncNetIniPath.BackColor = System.Drawing.Color.Transparent
        Me.lblCncNetIniPath.Location = New System.Drawing.Point(15, 43)
        Me.lblCncNetIniPath.Name = "lblCncNetIniPath"
        Me.lblCncNetIniPath.Size = New System.Drawing.Size(134, 13)
        Me.lblCncNetIniPath.TabIndex = 9
        Me.lblCncNetIniPath.Text = Global.ac.oe(-1020356671)
        '
        'txtCncNetIni
        '
        Me.txtCncNetIni.Location = New System.Drawing.Point(18, 59)
        Me.txtCncNetIni.Name = "txtCncNetIni"
        Me.txtCncNetIni.Size = New System.Drawing.Size(383, 21)
        Me.txtCncNetIni.TabIndex = 7
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(407, 59)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(28, 20)
        Me.Button1.TabIndex = 8
        Me.Button1.Text = Global.ac.oe(-1020364014)
        Me.Button1.UseVisualStyleBackColor = True
        '
        'tiCncNet
        '
        Me.tiCncNet.AttachedControl = Me.tpCncnet
        Me.tiCncNet.GlobalItem = False
        Me.tiCncNet.Name = "tiCncNet"
        Me.tiCncNet.Text = Global.ac.oe(-1020363186)
        Me.tiCncNet.Visible = False
        '
        'tpMisc
        '
        Me.tpMisc.Controls.Add(Me.pnlMisc)
        Me.tpMisc.Controls.Add(Me.pnlLanguage)
        Me.tpMisc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tpMisc.Location = New System.Drawing.Point(152, 0)
        Me.tpMisc.Name = "tpMisc"
        Me.tpMisc.Size = New System.Drawing.Size(591, 381)
        Me.tpMisc.TabIndex = 0
        Me.tpMisc.TabItem = Me.tiMisc
        '
        'pnlMisc
        '
        Me.pnlMisc.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnlMisc.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.pnlMisc.Controls.Add(Me.chkUseRevisions)
        Me.pnlMisc.Controls.Add(Me.chkLeadingZeros)
        Me.pnlMisc.Controls.Add(Me.chkSortNumeric)
        Me.pnlMisc.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnlMisc.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlMisc.Location = New System.Drawing.Point(0, 113)
        Me.pnlMisc.Name = "pnlMisc"
        Me.pnlMisc.Size = New System.Drawing.Size(591, 137)
        Me.pnlMisc.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnlMisc.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.pnlMisc.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.pnlMisc.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.pnlMisc.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.pnlMisc.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.pnlMisc.Style.GradientAngle = 90
        Me.pnlMisc.TabIndex = 3
        Me.pnlMisc.TitleStyle.Alignment = System.Drawing.StringAlignment.Center
        Me.pnlMisc.TitleStyle.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.pnlMisc.TitleStyle.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.pnlMisc.TitleStyle.Border = DevComponents.DotNetBar.eBorderType.RaisedInner
        Me.pnlMisc.TitleStyle.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnlMisc.TitleStyle.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnlMisc.TitleStyle.GradientAngle = 90
        Me.pnlMisc.TitleText = Global.ac.oe(-1020356836)
        '
        'pnlLanguage
        '
        Me.pnlLanguage.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnlLanguage.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.pnlLanguage.Controls.Add(Me.lblLanguage)
        Me.pnlLanguage.Controls.Add(Me.cmbLanguage)
        Me.pnlLanguage.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnlLanguage.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlLanguage.Location = New System.Drawing.Point(0, 0)
        Me.pnlLanguage.Name = "pnlLanguage"
        Me.pnlLanguage.Size = New System.Drawing.Size(591, 113)
        Me.pnlLanguage.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnlLanguage.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.pnlLanguage.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.pnlLanguage.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.pnlLanguage.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.pnlLanguage.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.pnlLanguage.Style.GradientAngle = 90
        Me.pnlLanguage.TabIndex = 2
        Me.pnlLanguage.TitleStyle.Alignment = System.Drawing.StringAlignment.Center
        Me.pnlLanguage.TitleStyle.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.pnlLanguage.TitleStyle.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.pnlLanguage.TitleStyle.Border = DevComponents.DotNetBar.eBorderType.RaisedInner
        Me.pnlLanguage.TitleStyle.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnlLanguage.TitleStyle.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnlLanguage.TitleStyle.GradientAngle = 90
        Me.pnlLanguage.TitleText = Global.ac.oe(-1020356791)
        '
        'tiMisc
        '
        Me.tiMisc.AttachedControl = Me.tpMisc
        Me.tiMisc.GlobalItem = False
        Me.tiMisc.Name = "tiMisc"
        Me.tiMisc.Text = Global.ac.oe(-1020352337)
        '
        'tpPrint
        '
        Me.tpPrint.Controls.Add(Me.pnlPrint)
        Me.tpPrint.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tpPrint.Location = New System.Drawing.Point(152, 0)
        Me.tpPrint.Name = "tpPrint"
        Me.tpPrint.Size = New System.Drawing.Size(591, 381)
        Me.tpPrint.TabIndex = 0
        Me.tpPrint.TabItem = Me.tiPrint
        '
        'pnlPrint
        '
        Me.pnlPrint.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnlPrint.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.pnlPrint.Controls.Add(Me.rbAdjustWidth)
        Me.pnlPrint.Controls.Add(Me.btnFont)
        Me.pnlPrint.Controls.Add(Me.chkPrintIndex)
        Me.pnlPrint.Controls.Add(Me.rbUseFont)
        Me.pnlPrint.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnlPrint.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlPrint.Location = New System.Drawing.Point(0, 0)
        Me.pnlPrint.Name = "pnlPrint"
        Me.pnlPrint.Size = New System.Drawing.Size(591, 166)
        Me.pnlPrint.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnlPrint.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.pnlPrint.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.pnlPrint.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.pnlPrint.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.pnlPrint.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.pnlPrint.Style.GradientAngle = 90
        Me.pnlPrint.TabIndex = 4
        Me.pnlPrint.TitleStyle.Alignment = System.Drawing.StringAlignment.Center
        Me.pnlPrint.TitleStyle.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.pnlPrint.TitleStyle.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.pnlPrint.TitleStyle.Border = DevComponents.DotNetBar.eBorderType.RaisedInner
        Me.pnlPrint.TitleStyle.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnlPrint.TitleStyle.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnlPrint.TitleStyle.GradientAngle = 90
        Me.pnlPrint.TitleText = Global.ac.oe(-1020352359)
        '
        'tiPrint
        '
        Me.tiPrint.AttachedControl = Me.tpPrint
        Me.tiPrint.GlobalItem = False
        Me.tiPrint.Name = "tiPrint"
        Me.tiPrint.Text = Global.ac.oe(-1020352359)
        '
        'tpViewer
        '
        Me.tpViewer.Controls.Add(Me.pnlPreview)
        Me.tpViewer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tpViewer.Location = New System.Drawing.Point(152, 0)
        Me.tpViewer.Name = "tpViewer"
        Me.tpViewer.Size = New System.Drawing.Size(591, 381)
        Me.tpViewer.TabIndex = 0
        Me.tpViewer.TabItem = Me.tiViewer
        '
        'pnlPreview
        '
        Me.pnlPreview.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnlPreview.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.pnlPreview.Controls.Add(Me.lblPreviewLanguage)
        Me.pnlPreview.Controls.Add(Me.chkInch)
        Me.pnlPreview.Controls.Add(Me.cmbPreviewLanguage)
        Me.pnlPreview.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnlPreview.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlPreview.Location = New System.Drawing.Point(0, 0)
        Me.pnlPreview.Name = "pnlPreview"
        Me.pnlPreview.Size = New System.Drawing.Size(591, 167)
        Me.pnlPreview.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnlPreview.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.pnlPreview.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.pnlPreview.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.pnlPreview.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.pnlPreview.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.pnlPreview.Style.GradientAngle = 90
        Me.pnlPreview.TabIndex = 9
        Me.pnlPreview.TitleStyle.Alignment = System.Drawing.StringAlignment.Center
        Me.pnlPreview.TitleStyle.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.pnlPreview.TitleStyle.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.pnlPreview.TitleStyle.Border = DevComponents.DotNetBar.eBorderType.RaisedInner
        Me.pnlPreview.TitleStyle.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnlPreview.TitleStyle.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnlPreview.TitleStyle.GradientAngle = 90
        Me.pnlPreview.TitleText = Global.ac.oe(-1020352298)
        '
        'tiViewer
        '
        Me.tiViewer.AttachedControl = Me.tpViewer
        Me.tiViewer.GlobalItem = False
        Me.tiViewer.Name = "tiViewer"
        Me.tiViewer.Text = Global.ac.oe(-1020352298)
        '
        'tpFileExtensions
        '
        Me.tpFileExtensions.Controls.Add(Me.pnlExtensions)
        Me.tpFileExtensions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tpFileExtensions.Location = New System.Drawing.Point(152, 0)
        Me.tpFileExtensions.Name = "tpFileExtensions"
        Me.tpFileExtensions.Size = New System.Drawing.Size(591, 381)
        Me.tpFileExtensions.TabIndex = 0
        Me.tpFileExtensions.TabItem = Me.tiFileExtensions
        '
        'pnlExtensions
        '
        Me.pnlExtensions.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnlExtensions.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.pnlExtensions.Controls.Add(Me.lblFileExtension)
        Me.pnlExtensions.Controls.Add(Me.txtFileExtensions)
        Me.pnlExtensions.Controls.Add(Me.txtFileExtension)
        Me.pnlExtensions.Controls.Add(Me.lblFileExtensions)
        Me.pnlExtensions.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnlExtensions.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlExtensions.Location = New System.Drawing.Point(0, 0)
        Me.pnlExtensions.Name = "pnlExtensions"
        Me.pnlExtensions.Size = New System.Drawing.Size(591, 168)
        Me.pnlExtensions.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnlExtensions.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.pnlExtensions.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.pnlExtensions.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.pnlExtensions.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.pnlExtensions.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.pnlExtensions.Style.GradientAngle = 90
        Me.pnlExtensions.TabIndex = 14
        Me.pnlExtensions.TitleStyle.Alignment = System.Drawing.StringAlignment.Center
        Me.pnlExtensions.TitleStyle.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.pnlExtensions.TitleStyle.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.pnlExtensions.TitleStyle.Border = DevComponents.DotNetBar.eBorderType.RaisedInner
        Me.pnlExtensions.TitleStyle.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnlExtensions.TitleStyle.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnlExtensions.TitleStyle.GradientAngle = 90
        Me.pnlExtensions.TitleText = Global.ac.oe(-1020352407)
        '
        'tiFileExtensions
        '
        Me.tiFileExtensions.AttachedControl = Me.tpFileExtensions
        Me.tiFileExtensions.GlobalItem = False
        Me.tiFileExtensions.Name = "tiFileExtensions"
        Me.tiFileExtensions.Text = Global.ac.oe(-1020352407)
        '
        'tpPaths
        '
        Me.tpPaths.Controls.Add(Me.pnlPath)
        Me.tpPaths.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tpPaths.Location = New System.Drawing.Point(152, 0)
        Me.tpPaths.Name = "tpPaths"
        Me.tpPaths.Size = New System.Drawing.Size(591, 381)
        Me.tpPaths.TabIndex = 0
        Me.tpPaths.TabItem = Me.tiPaths
        '
        'pnlPath
        '
        Me.pnlPath.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnlPath.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.pnlPath.Controls.Add(Me.lblRootPath)
        Me.pnlPath.Controls.Add(Me.txtSendPath)
        Me.pnlPath.Controls.Add(Me.btnSendBrowse)
        Me.pnlPath.Controls.Add(Me.txtRootPath)
        Me.pnlPath.Controls.Add(Me.lblRecPath)
        Me.pnlPath.Controls.Add(Me.txtRecPath)
        Me.pnlPath.Controls.Add(Me.btnRecBrowse)
        Me.pnlPath.Controls.Add(Me.btnRootBrowse)
        Me.pnlPath.Controls.Add(Me.lblSendPath)
        Me.pnlPath.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnlPath.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlPath.Location = New System.Drawing.Point(0, 0)
        Me.pnlPath.Name = "pnlPath"
        Me.pnlPath.Size = New System.Drawing.Size(591, 214)
        Me.pnlPath.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnlPath.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.pnlPath.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.pnlPath.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.pnlPath.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.pnlPath.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.pnlPath.Style.GradientAngle = 90
        Me.pnlPath.TabIndex = 7
        Me.pnlPath.TitleStyle.Alignment = System.Drawing.StringAlignment.Center
        Me.pnlPath.TitleStyle.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.pnlPath.TitleStyle.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.pnlPath.TitleStyle.Border = DevComponents.DotNetBar.eBorderType.RaisedInner
        Me.pnlPath.TitleStyle.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnlPath.TitleStyle.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnlPath.TitleStyle.GradientAngle = 90
        Me.pnlPath.TitleText = Global.ac.oe(-1020352082)
        '
        'tiPaths
        '
        Me.tiPaths.AttachedControl = Me.tpPaths
        Me.tiPaths.GlobalItem = False
        Me.tiPaths.Name = "tiPaths"
        Me.tiPaths.Text = Global.ac.oe(-1020352082)
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx1.Controls.Add(Me.lblPresets)
        Me.PanelEx1.Controls.Add(Me.cmbMachines)
        Me.PanelEx1.Controls.Add(Me.btnNew)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx1.Location = New System.Drawing.Point(5, 3)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Padding = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.PanelEx1.Size = New System.Drawing.Size(743, 60)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 4
        Me.PanelEx1.Text = Global.ac.oe(-1020391597)
        '
        'lblPresets
        '
        '
        '
        '
        Me.lblPresets.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblPresets.Location = New System.Drawing.Point(12, 18)
        Me.lblPresets.Name = "lblPresets"
        Me.lblPresets.Size = New System.Drawing.Size(112, 23)
        Me.lblPresets.TabIndex = 2
        Me.lblPresets.Text = Global.ac.oe(-1020352021)
        '
        'PanelEx2
        '
        Me.PanelEx2.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx2.Controls.Add(Me.tcTabControl)
        Me.PanelEx2.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx2.Location = New System.Drawing.Point(5, 63)
        Me.PanelEx2.Name = "PanelEx2"
        Me.PanelEx2.Size = New System.Drawing.Size(743, 381)
        Me.PanelEx2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx2.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx2.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx2.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx2.Style.GradientAngle = 90
        Me.PanelEx2.TabIndex = 5
        Me.PanelEx2.Text = "PanelEx2"
        '
        'frmSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(753, 480)
        Me.Controls.Add(Me.PanelEx2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PanelEx1)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font(Global.ac.oe(-1020368339), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmSettings"
        Me.Padding = New System.Windows.Forms.Padding(5, 3, 5, 3)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = Global.ac.oe(-1020360942)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.tcTabControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tcTabControl.ResumeLayout(False)
        Me.tpCommunication.ResumeLayout(False)
        Me.pnlCommunication.ResumeLayout(False)
        Me.pnlCommunication.PerformLayout()
        Me.tpCncnet.ResumeLayout(False)
        Me.pnlCncNetRemote.ResumeLayout(False)
        Me.pnlCncNetRemote.PerformLayout()
        Me.tpMisc.ResumeLayout(False)
        Me.pnlMisc.ResumeLayout(False)
        Me.pnlMisc.PerformLayout()
        Me.pnlLanguage.ResumeLayout(False)
        Me.pnlLanguage.PerformLayout()
        Me.tpPrint.ResumeLayout(False)
        Me.pnlPrint.ResumeLayout(False)
        Me.pnlPrint.PerformLayout()
        Me.tpViewer.ResumeLayout(False)
        Me.pnlPreview.ResumeLayout(False)
        Me.pnlPreview.PerformLayout()
        Me.tpFileExtensions.ResumeLayout(False)
        Me.pnlExtensions.ResumeLayout(False)
        Me.pnlExtensions.PerformLayout()
        Me.tpPaths.ResumeLayout(False)
        Me.pnlPath.ResumeLayout(False)
        Me.pnlPath.PerformLayout()
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmbPort As System.Windows.Forms.ComboBox
    Friend WithEvents lblCOMPort As System.Windows.Forms.Label
    Friend WithEvents lblBaudRate As System.Windows.Forms.Label
    Friend WithEvents cmbBaud As System.Windows.Forms.ComboBox
    Friend WithEvents lblControl As System.Windows.Forms.Label
    Friend WithEvents cmbControl As System.Windows.Forms.ComboBox
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents cmbMachines As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lblRecPath As System.Windows.Forms.Label
    Friend WithEvents lblSendPath As System.Windows.Forms.Label
    Friend WithEvents txtSendPath As System.Windows.Forms.TextBox
    Friend WithEvents txtRecPath As System.Windows.Forms.TextBox
    Friend WithEvents txtRootPath As System.Windows.Forms.TextBox
    Friend WithEvents lblRootPath As System.Windows.Forms.Label
    Friend WithEvents btnRootBrowse As System.Windows.Forms.Button
    Friend WithEvents btnSendBrowse As System.Windows.Forms.Button
    Friend WithEvents btnRecBrowse As System.Windows.Forms.Button
    Friend WithEvents chkSortNumeric As System.Windows.Forms.CheckBox
    Friend WithEvents chkLeadingZeros As System.Windows.Forms.CheckBox
    Friend WithEvents chkUseRevisions As System.Windows.Forms.CheckBox
    Friend WithEvents cmbLanguage As System.Windows.Forms.ComboBox
    Friend WithEvents lblLanguage As System.Windows.Forms.Label
    Friend WithEvents cmbPreviewLanguage As System.Windows.Forms.ComboBox
    Friend WithEvents lblPreviewLanguage As System.Windows.Forms.Label
    Friend WithEvents btnFont As System.Windows.Forms.Button
    Friend WithEvents rbUseFont As System.Windows.Forms.RadioButton
    Friend WithEvents rbAdjustWidth As System.Windows.Forms.RadioButton
    Friend WithEvents chkPrintIndex As System.Windows.Forms.CheckBox
    Friend WithEvents fdPrintFont As System.Windows.Forms.FontDialog
    Friend WithEvents chkInch As System.Windows.Forms.CheckBox
    Friend WithEvents lblFileExtensions As System.Windows.Forms.Label
    Friend WithEvents txtFileExtension As System.Windows.Forms.TextBox
    Friend WithEvents lblFileExtension As System.Windows.Forms.Label
    Friend WithEvents txtFileExtensions As System.Windows.Forms.TextBox
    Friend WithEvents tcTabControl As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents tpCommunication As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents pnlCommunication As DevComponents.DotNetBar.ExpandablePanel
    Friend WithEvents tiCommunication As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents tpMisc As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents tiMisc As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents tpPrint As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents tiPrint As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents tpViewer As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents tiViewer As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents tpFileExtensions As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents tiFileExtensions As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents tpPaths As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents tiPaths As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents pnlPath As DevComponents.DotNetBar.ExpandablePanel
    Friend WithEvents pnlPrint As DevComponents.DotNetBar.ExpandablePanel
    Friend WithEvents pnlPreview As DevComponents.DotNetBar.ExpandablePanel
    Friend WithEvents pnlExtensions As DevComponents.DotNetBar.ExpandablePanel
    Friend WithEvents pnlMisc As DevComponents.DotNetBar.ExpandablePanel
    Friend WithEvents pnlLanguage As DevComponents.DotNetBar.ExpandablePanel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents lblPresets As DevComponents.DotNetBar.LabelX
    Friend WithEvents tpCncnet As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents tiCncNet As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents pnlCncNetRemote As DevComponents.DotNetBar.ExpandablePanel
    Friend WithEvents lblCncNetIniPath As System.Windows.Forms.Label
    Friend WithEvents txtCncNetIni As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents lblCncNetMachine As System.Windows.Forms.Label
    Friend WithEvents cmbCncNetMaskin As System.Windows.Forms.ComboBox
    Friend WithEvents PanelEx2 As DevComponents.DotNetBar.PanelEx
End Class
End Namespace
