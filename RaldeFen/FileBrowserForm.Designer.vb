<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FileBrowserForm
    Inherits DevComponents.DotNetBar.Office2007Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FileBrowserForm))
        Me.FileListView = New DevComponents.DotNetBar.Controls.ListViewEx()
        Me.NameHeader = New System.Windows.Forms.ColumnHeader()
        Me.PathHeader = New System.Windows.Forms.ColumnHeader()
        Me.SizeHeader = New System.Windows.Forms.ColumnHeader()
        Me.IconList = New System.Windows.Forms.ImageList(Me.components)
        Me.RefreshTimer = New System.Windows.Forms.Timer(Me.components)
        Me.BottomPanel = New System.Windows.Forms.Panel()
        Me.ButtonPanel = New System.Windows.Forms.Panel()
        Me.OkButton = New System.Windows.Forms.Button()
        Me.CancelButton = New System.Windows.Forms.Button()
        Me.TabControl = New DevComponents.DotNetBar.TabControl()
        Me.FirstTabPanel = New DevComponents.DotNetBar.TabControlPanel()
        Me.FirstTab = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.SecondTabPanel = New DevComponents.DotNetBar.TabControlPanel()
        Me.SecondTab = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.StyleManager = New DevComponents.DotNetBar.StyleManager(Me.components)
        Me.PageListView = New DevComponents.DotNetBar.Controls.ListViewEx()
        Me.PageNameHeader = New System.Windows.Forms.ColumnHeader()
        Me.PageValueHeader = New System.Windows.Forms.ColumnHeader()
        Me.BottomPanel.SuspendLayout()
        Me.ButtonPanel.SuspendLayout()
        CType(Me.TabControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl.SuspendLayout()
        Me.FirstTabPanel.SuspendLayout()
        Me.SecondTabPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'FileListView
        '
        Me.FileListView.Border.Class = "ListViewBorder"
        Me.FileListView.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.FileListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.NameHeader, Me.PathHeader, Me.SizeHeader})
        Me.FileListView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FileListView.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FileListView.FullRowSelect = True
        Me.FileListView.HideSelection = False
        Me.FileListView.Location = New System.Drawing.Point(1, 1)
        Me.FileListView.Name = "ListViewDocs"
        Me.FileListView.Size = New System.Drawing.Size(754, 271)
        Me.FileListView.SmallImageList = Me.IconList
        Me.FileListView.TabIndex = 0
        Me.FileListView.UseCompatibleStateImageBehavior = False
        Me.FileListView.View = System.Windows.Forms.View.Details
        '
        'NameHeader
        '
        Me.NameHeader.Text = "Documento"
        Me.NameHeader.Width = 180
        '
        'PathHeader
        '
        Me.PathHeader.Text = "MEMO"
        Me.PathHeader.Width = 389
        '
        'SizeHeader
        '
        Me.SizeHeader.Text = "Fecha"
        Me.SizeHeader.Width = 106
        '
        'IconList
        '
        Me.IconList.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IconList.TransparentColor = System.Drawing.Color.Transparent
        Me.IconList.Images.SetKeyName(0, "folderdown.png")
        Me.IconList.Images.SetKeyName(1, "folderup.png")
        '
        'RefreshTimer
        '
        Me.RefreshTimer.Interval = 5000
        '
        'BottomPanel
        '
        Me.BottomPanel.BackColor = System.Drawing.SystemColors.MenuBar
        Me.BottomPanel.Controls.Add(Me.ButtonPanel)
        Me.BottomPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BottomPanel.Location = New System.Drawing.Point(5, 305)
        Me.BottomPanel.Name = "Panel1"
        Me.BottomPanel.Size = New System.Drawing.Size(756, 46)
        Me.BottomPanel.TabIndex = 21
        '
        'ButtonPanel
        '
        Me.ButtonPanel.Controls.Add(Me.OkButton)
        Me.ButtonPanel.Controls.Add(Me.CancelButton)
        Me.ButtonPanel.Dock = System.Windows.Forms.DockStyle.Right
        Me.ButtonPanel.Location = New System.Drawing.Point(516, 0)
        Me.ButtonPanel.Name = "PnlBotones"
        Me.ButtonPanel.Size = New System.Drawing.Size(240, 46)
        Me.ButtonPanel.TabIndex = 2
        '
        'OkButton
        '
        Me.OkButton.Location = New System.Drawing.Point(48, 11)
        Me.OkButton.Name = "BtnBorrarDoc"
        Me.OkButton.Size = New System.Drawing.Size(87, 23)
        Me.OkButton.TabIndex = 1
        Me.OkButton.Text = "Clear"
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'CancelButton
        '
        Me.CancelButton.Location = New System.Drawing.Point(141, 11)
        Me.CancelButton.Name = "bLoad"
        Me.CancelButton.Size = New System.Drawing.Size(87, 23)
        Me.CancelButton.TabIndex = 0
        Me.CancelButton.Text = "&Load"
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'TabControl
        '
        Me.TabControl.BackColor = System.Drawing.Color.Transparent
        Me.TabControl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TabControl.CanReorderTabs = False
        Me.TabControl.Controls.Add(Me.SecondTabPanel)
        Me.TabControl.Controls.Add(Me.FirstTabPanel)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.Location = New System.Drawing.Point(5, 5)
        Me.TabControl.Name = "Tab1"
        Me.TabControl.SelectedTabFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TabControl.SelectedTabIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(756, 300)
        Me.TabControl.TabIndex = 3
        Me.TabControl.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox
        Me.TabControl.Tabs.Add(Me.FirstTab)
        Me.TabControl.Tabs.Add(Me.SecondTab)
        Me.TabControl.Text = "Tab1"
        Me.TabControl.ThemeAware = True
        '
        'FirstTabPanel
        '
        Me.FirstTabPanel.Controls.Add(Me.FileListView)
        Me.FirstTabPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FirstTabPanel.Location = New System.Drawing.Point(0, 27)
        Me.FirstTabPanel.Name = "TabControlPanel2"
        Me.FirstTabPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.FirstTabPanel.Size = New System.Drawing.Size(756, 273)
        Me.FirstTabPanel.Style.BackColor1.Color = System.Drawing.SystemColors.Control
        Me.FirstTabPanel.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.FirstTabPanel.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.FirstTabPanel.Style.GradientAngle = 90
        Me.FirstTabPanel.TabIndex = 1
        Me.FirstTabPanel.TabItem = Me.FirstTab
        Me.FirstTabPanel.ThemeAware = True
        '
        'FirstTab
        '
        Me.FirstTab.AttachedControl = Me.FirstTabPanel
        Me.FirstTab.Name = "TabItemDocumentos"
        Me.FirstTab.Text = "Files"
        '
        'SecondTabPanel
        '
        Me.SecondTabPanel.Controls.Add(Me.PageListView)
        Me.SecondTabPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SecondTabPanel.Location = New System.Drawing.Point(0, 27)
        Me.SecondTabPanel.Name = "TabControlPanel1"
        Me.SecondTabPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.SecondTabPanel.Size = New System.Drawing.Size(756, 273)
        Me.SecondTabPanel.Style.BackColor1.Color = System.Drawing.SystemColors.Control
        Me.SecondTabPanel.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.SecondTabPanel.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.SecondTabPanel.Style.GradientAngle = 90
        Me.SecondTabPanel.TabIndex = 2
        Me.SecondTabPanel.TabItem = Me.SecondTab
        Me.SecondTabPanel.ThemeAware = True
        '
        'SecondTab
        '
        Me.SecondTab.AttachedControl = Me.SecondTabPanel
        Me.SecondTab.Name = "TabItemMemos"
        Me.SecondTab.Text = "ZMail"
        '
        'StyleManager
        '
        Me.StyleManager.ManagerStyle = DevComponents.DotNetBar.eStyle.Windows7Blue
        Me.StyleManager.MetroColorParameters = New DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters(System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(163, Byte), Integer), CType(CType(26, Byte), Integer)))
        '
        'PageListView
        '
        Me.PageListView.Border.Class = "ListViewBorder"
        Me.PageListView.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.PageListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.PageNameHeader, Me.PageValueHeader})
        Me.PageListView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PageListView.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PageListView.FullRowSelect = True
        Me.PageListView.HideSelection = False
        Me.PageListView.Location = New System.Drawing.Point(1, 1)
        Me.PageListView.Name = "ListViewMemos"
        Me.PageListView.Size = New System.Drawing.Size(754, 271)
        Me.PageListView.SmallImageList = Me.IconList
        Me.PageListView.TabIndex = 1
        Me.PageListView.UseCompatibleStateImageBehavior = False
        Me.PageListView.View = System.Windows.Forms.View.Details
        '
        'PageNameHeader
        '
        Me.PageNameHeader.Text = "Documento"
        Me.PageNameHeader.Width = 180
        '
        'PageValueHeader
        '
        Me.PageValueHeader.Text = "Short Text"
        Me.PageValueHeader.Width = 533
        '
        'FileBrowserForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(766, 356)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.BottomPanel)
        Me.DoubleBuffered = True
        Me.Name = "FileBrowserForm"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Explorer"
        Me.BottomPanel.ResumeLayout(False)
        Me.ButtonPanel.ResumeLayout(False)
        CType(Me.TabControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl.ResumeLayout(False)
        Me.FirstTabPanel.ResumeLayout(False)
        Me.SecondTabPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FileListView As DevComponents.DotNetBar.Controls.ListViewEx
    Friend WithEvents NameHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents PathHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents SizeHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents RefreshTimer As System.Windows.Forms.Timer
    Friend WithEvents IconList As System.Windows.Forms.ImageList
    Friend WithEvents BottomPanel As System.Windows.Forms.Panel
    Friend WithEvents ButtonPanel As System.Windows.Forms.Panel
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend Shadows WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents TabControl As DevComponents.DotNetBar.TabControl
    Friend WithEvents SecondTabPanel As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents SecondTab As DevComponents.DotNetBar.TabItem
    Friend WithEvents FirstTabPanel As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents FirstTab As DevComponents.DotNetBar.TabItem
    Friend WithEvents StyleManager As DevComponents.DotNetBar.StyleManager
    Friend WithEvents PageListView As DevComponents.DotNetBar.Controls.ListViewEx
    Friend WithEvents PageNameHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents PageValueHeader As System.Windows.Forms.ColumnHeader


End Class
