Namespace RaldeFen
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAbout))
        Me.LogoPictureBox = New System.Windows.Forms.PictureBox()
        Me.PromoPictureBox = New System.Windows.Forms.PictureBox()
        Me.OkButton = New System.Windows.Forms.Button()
        Me.DescriptionLabel = New System.Windows.Forms.Label()
        Me.WebsiteLabel = New System.Windows.Forms.Label()
        Me.EmailLabel = New System.Windows.Forms.Label()
        Me.VersionLabel = New System.Windows.Forms.Label()
        Me.HelpTooltip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ThemeManager = New DevComponents.DotNetBar.StyleManager(Me.components)
        Me.SupportLabel = New System.Windows.Forms.Label()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PromoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LogoPictureBox
        '
        Me.LogoPictureBox.BackColor = System.Drawing.Color.White
        Me.LogoPictureBox.BackgroundImage = CType(resources.GetObject(StringResolver.jy(1285825011)), System.Drawing.Image)
        Me.LogoPictureBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.LogoPictureBox.Location = New System.Drawing.Point(14, 12)
        Me.LogoPictureBox.Name = StringResolver.jy(1285824917)
        Me.LogoPictureBox.Size = New System.Drawing.Size(345, 142)
        Me.LogoPictureBox.TabIndex = 0
        Me.LogoPictureBox.TabStop = False
        '
        'PromoPictureBox
        '
        Me.PromoPictureBox.Image = CType(resources.GetObject(StringResolver.jy(1285867520)), System.Drawing.Image)
        Me.PromoPictureBox.Location = New System.Drawing.Point(365, 12)
        Me.PromoPictureBox.Name = StringResolver.jy(1285867544)
        Me.PromoPictureBox.Size = New System.Drawing.Size(173, 62)
        Me.PromoPictureBox.TabIndex = 2
        Me.PromoPictureBox.TabStop = False
        Me.HelpTooltip.SetToolTip(Me.PromoPictureBox, StringResolver.jy(1285867562))
        '
        'OkButton
        '
        Me.OkButton.Location = New System.Drawing.Point(451, 223)
        Me.OkButton.Name = StringResolver.jy(1285867733)
        Me.OkButton.Size = New System.Drawing.Size(87, 23)
        Me.OkButton.TabIndex = 3
        Me.OkButton.Text = StringResolver.jy(1285867747)
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'DescriptionLabel
        '
        Me.DescriptionLabel.Location = New System.Drawing.Point(365, 77)
        Me.DescriptionLabel.Name = StringResolver.jy(1285867754)
        Me.DescriptionLabel.Size = New System.Drawing.Size(173, 29)
        Me.DescriptionLabel.TabIndex = 4
        Me.DescriptionLabel.Text = StringResolver.jy(1285867769)
        Me.DescriptionLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'WebsiteLabel
        '
        Me.WebsiteLabel.Location = New System.Drawing.Point(12, 166)
        Me.WebsiteLabel.Name = StringResolver.jy(1285867684)
        Me.WebsiteLabel.Size = New System.Drawing.Size(115, 23)
        Me.WebsiteLabel.TabIndex = 5
        Me.WebsiteLabel.Text = StringResolver.jy(1285867699)
        '
        'EmailLabel
        '
        Me.EmailLabel.Location = New System.Drawing.Point(12, 189)
        Me.EmailLabel.Name = StringResolver.jy(1285868352)
        Me.EmailLabel.Size = New System.Drawing.Size(115, 23)
        Me.EmailLabel.TabIndex = 6
        Me.EmailLabel.Text = StringResolver.jy(1285868367)
        '
        'VersionLabel
        '
        Me.VersionLabel.Location = New System.Drawing.Point(365, 106)
        Me.VersionLabel.Name = StringResolver.jy(1285868387)
        Me.VersionLabel.Size = New System.Drawing.Size(173, 29)
        Me.VersionLabel.TabIndex = 7
        Me.VersionLabel.Text = StringResolver.jy(1285868402)
        Me.VersionLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'HelpTooltip
        '
        Me.HelpTooltip.AutomaticDelay = 2500
        '
        'ThemeManager
        '
        Me.ThemeManager.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2013
        Me.ThemeManager.MetroColorParameters = New DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters(System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(0, Byte), Integer)))
        '
        'SupportLabel
        '
        Me.SupportLabel.Location = New System.Drawing.Point(11, 212)
        Me.SupportLabel.Name = StringResolver.jy(1285868294)
        Me.SupportLabel.Size = New System.Drawing.Size(115, 23)
        Me.SupportLabel.TabIndex = 8
        Me.SupportLabel.Text = StringResolver.jy(1285868309)
        '
        'frmAbout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(554, 265)
        Me.Controls.Add(Me.SupportLabel)
        Me.Controls.Add(Me.VersionLabel)
        Me.Controls.Add(Me.EmailLabel)
        Me.Controls.Add(Me.WebsiteLabel)
        Me.Controls.Add(Me.DescriptionLabel)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.PromoPictureBox)
        Me.Controls.Add(Me.LogoPictureBox)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font(StringResolver.jy(1285868323), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject(StringResolver.jy(1285868337)), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = StringResolver.jy(1285868480)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = StringResolver.jy(1285868497)
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PromoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LogoPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents PromoPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents DescriptionLabel As System.Windows.Forms.Label
    Friend WithEvents WebsiteLabel As System.Windows.Forms.Label
    Friend WithEvents EmailLabel As System.Windows.Forms.Label
    Friend WithEvents VersionLabel As System.Windows.Forms.Label
    Friend WithEvents HelpTooltip As System.Windows.Forms.ToolTip
    Friend WithEvents ThemeManager As DevComponents.DotNetBar.StyleManager
    Friend WithEvents SupportLabel As System.Windows.Forms.Label
End Class
End Namespace
