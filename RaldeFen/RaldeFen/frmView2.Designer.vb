Namespace RaldeFen
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmView2
    Inherits DevComponents.DotNetBar.Office2007Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmView2))
        Me.Ribbon = New DevComponents.DotNetBar.RibbonBar()
        Me.ResetButton = New DevComponents.DotNetBar.ButtonItem()
        Me.PrintButton = New DevComponents.DotNetBar.ButtonItem()
        Me.ToolbarContainer = New DevComponents.DotNetBar.ItemContainer()
        Me.PaperSizeCombo = New DevComponents.DotNetBar.ComboBoxItem()
        Me.PageSetupDialog = New System.Windows.Forms.PageSetupDialog()
        Me.PrintDialog = New System.Windows.Forms.PrintDialog()
        Me.BottomPanel = New System.Windows.Forms.Panel()
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.PreviewPanel = New Global.PreviewPanel()
        Me.BottomPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'Ribbon
        '
        Me.Ribbon.AutoOverflowEnabled = True
        Me.Ribbon.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ribbon.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ribbon.ContainerControlProcessDialogKey = True
        Me.Ribbon.Dock = System.Windows.Forms.DockStyle.Top
        Me.Ribbon.DragDropSupport = True
        Me.Ribbon.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ResetButton, Me.PrintButton, Me.ToolbarContainer})
        Me.Ribbon.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.Ribbon.Location = New System.Drawing.Point(0, 0)
        Me.Ribbon.Name = "RibbonBar1"
        Me.Ribbon.Size = New System.Drawing.Size(978, 44)
        Me.Ribbon.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.Ribbon.TabIndex = 2
        Me.Ribbon.Text = "RibbonBar1"
        Me.Ribbon.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ribbon.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ribbon.TitleVisible = False
        '
        'ResetButton
        '
        Me.ResetButton.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ResetButton.Image = Resources2.GetBitmapResource21()
        Me.ResetButton.ImagePaddingHorizontal = 10
        Me.ResetButton.Name = "ButtonItem1"
        Me.ResetButton.Text = "P&rint"
        '
        'PrintButton
        '
        Me.PrintButton.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.PrintButton.Image = Resources2.GetBitmapResource21()
        Me.PrintButton.ImagePaddingHorizontal = 10
        Me.PrintButton.Name = "ButtonItem2"
        Me.PrintButton.Text = "Printer setup"
        '
        'ToolbarContainer
        '
        Me.ToolbarContainer.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ToolbarContainer.HorizontalItemAlignment = DevComponents.DotNetBar.eHorizontalItemsAlignment.Right
        Me.ToolbarContainer.Name = "ItemContainer2"
        Me.ToolbarContainer.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.PaperSizeCombo})
        Me.ToolbarContainer.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ToolbarContainer.VerticalItemAlignment = DevComponents.DotNetBar.eVerticalItemsAlignment.Middle
        '
        'PaperSizeCombo
        '
        Me.PaperSizeCombo.ComboWidth = 125
        Me.PaperSizeCombo.DropDownHeight = 106
        Me.PaperSizeCombo.Name = "cbSelectLanguage"
        Me.PaperSizeCombo.Stretch = True
        Me.PaperSizeCombo.Text = "ComboBoxItem1"
        '
        'PrintDialog
        '
        Me.PrintDialog.UseEXDialog = True
        '
        'BottomPanel
        '
        Me.BottomPanel.Controls.Add(Me.StatusLabel)
        Me.BottomPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BottomPanel.Location = New System.Drawing.Point(0, 461)
        Me.BottomPanel.Name = "Panel1"
        Me.BottomPanel.Size = New System.Drawing.Size(978, 26)
        Me.BottomPanel.TabIndex = 3
        '
        'StatusLabel
        '
        Me.StatusLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StatusLabel.Location = New System.Drawing.Point(0, 0)
        Me.StatusLabel.Name = "Label1"
        Me.StatusLabel.Size = New System.Drawing.Size(978, 26)
        Me.StatusLabel.TabIndex = 0
        Me.StatusLabel.Text = "Checking license"
        Me.StatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PreviewPanel
        '
        Me.PreviewPanel.Binary = False
        Me.PreviewPanel.Chop = False
        Me.PreviewPanel.ShowValues = 3
        Me.PreviewPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PreviewPanel.ShownFilename = Nothing
        Me.PreviewPanel.Inch = False
        Me.PreviewPanel.Location = New System.Drawing.Point(0, 44)
        Me.PreviewPanel.MazakType = ""
        Me.PreviewPanel.Dialect = 0
        Me.PreviewPanel.Name = "DbView"
        Me.PreviewPanel.ShowItemCode = True
        Me.PreviewPanel.CellFont = New System.Drawing.Font("", 10.0!)
        Me.PreviewPanel.CutOff = False
        Me.PreviewPanel.Size = New System.Drawing.Size(978, 417)
        Me.PreviewPanel.TabIndex = 0
        Me.PreviewPanel.VisibleColumns = 0
        '
        'frmView2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(978, 487)
        Me.Controls.Add(Me.PreviewPanel)
        Me.Controls.Add(Me.BottomPanel)
        Me.Controls.Add(Me.Ribbon)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmView2"
        Me.ShowIcon = False
        Me.Text = "frmView2"
        Me.BottomPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PreviewPanel As Global.PreviewPanel
    Friend WithEvents Ribbon As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents ResetButton As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents PrintButton As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ToolbarContainer As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents PaperSizeCombo As DevComponents.DotNetBar.ComboBoxItem
    Friend WithEvents PageSetupDialog As System.Windows.Forms.PageSetupDialog
    Friend WithEvents PrintDialog As System.Windows.Forms.PrintDialog
    Friend WithEvents BottomPanel As System.Windows.Forms.Panel
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
End Class
End Namespace
