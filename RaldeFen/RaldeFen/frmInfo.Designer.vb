Namespace RaldeFen
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInfo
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
        Me.ProgramNameBox = New System.Windows.Forms.TextBox()
        Me.ProgramNameLabel = New System.Windows.Forms.Label()
        Me.InfoListView = New System.Windows.Forms.ListView()
        Me.ItemHeader = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ValueHeader = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.UnitHeader = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.SizeHeader = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.InfoListLabel = New System.Windows.Forms.Label()
        Me.ApplyButton = New System.Windows.Forms.Button()
        Me.DirectoryLabel = New System.Windows.Forms.Label()
        Me.NameLabel = New System.Windows.Forms.Label()
        Me.ExtensionLabel = New System.Windows.Forms.Label()
        Me.DetailLabel = New System.Windows.Forms.Label()
        Me.SizeBox = New System.Windows.Forms.TextBox()
        Me.ExtensionBox = New System.Windows.Forms.TextBox()
        Me.DirectoryBox = New System.Windows.Forms.TextBox()
        Me.FileNameBox = New System.Windows.Forms.TextBox()
        Me.BrowseFileButton = New System.Windows.Forms.Button()
        Me.SaveDialog = New System.Windows.Forms.SaveFileDialog()
        Me.CancelButton = New System.Windows.Forms.Button()
        Me.HelpToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ViewButton = New System.Windows.Forms.Button()
        Me.BrowseFolderButton = New System.Windows.Forms.Button()
        Me.InfoToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.FolderDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.SaveAllButton = New System.Windows.Forms.Button()
        Me.ThemeManager = New DevComponents.DotNetBar.StyleManager(Me.components)
        Me.ChangeExtensionButton = New System.Windows.Forms.Button()
        Me.PlaceholderButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'ProgramNameBox
        '
        Me.ProgramNameBox.Location = New System.Drawing.Point(139, 151)
        Me.ProgramNameBox.Name = "txtRaldeFenName"
        Me.ProgramNameBox.Size = New System.Drawing.Size(313, 21)
        Me.ProgramNameBox.TabIndex = 0
        Me.HelpToolTip.SetToolTip(Me.ProgramNameBox, "Displayname for Stella in selected language" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Leave emtpy to clean")
        '
        'ProgramNameLabel
        '
        Me.ProgramNameLabel.AutoSize = True
        Me.ProgramNameLabel.Location = New System.Drawing.Point(31, 154)
        Me.ProgramNameLabel.Name = "Label1"
        Me.ProgramNameLabel.Size = New System.Drawing.Size(90, 13)
        Me.ProgramNameLabel.TabIndex = 1
        Me.ProgramNameLabel.Text = "RaldeFen name:"
        '
        'InfoListView
        '
        Me.InfoListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ItemHeader, Me.ValueHeader, Me.UnitHeader, Me.SizeHeader})
        Me.InfoListView.FullRowSelect = True
        Me.InfoListView.Location = New System.Drawing.Point(34, 210)
        Me.InfoListView.MultiSelect = False
        Me.InfoListView.Name = "lbTimes"
        Me.InfoListView.Size = New System.Drawing.Size(472, 136)
        Me.InfoListView.TabIndex = 2
        Me.InfoListView.UseCompatibleStateImageBehavior = False
        Me.InfoListView.View = System.Windows.Forms.View.Details
        '
        'ItemHeader
        '
        Me.ItemHeader.Text = "Program"
        Me.ItemHeader.Width = 88
        '
        'ValueHeader
        '
        Me.ValueHeader.Text = "Material"
        Me.ValueHeader.Width = 198
        '
        'UnitHeader
        '
        Me.UnitHeader.Text = "Lasttime"
        Me.UnitHeader.Width = 67
        '
        'SizeHeader
        '
        Me.SizeHeader.Text = "Count"
        Me.SizeHeader.Width = 70
        '
        'InfoListLabel
        '
        Me.InfoListLabel.AutoSize = True
        Me.InfoListLabel.Location = New System.Drawing.Point(31, 194)
        Me.InfoListLabel.Name = "Label2"
        Me.InfoListLabel.Size = New System.Drawing.Size(63, 13)
        Me.InfoListLabel.TabIndex = 3
        Me.InfoListLabel.Text = "Machine time"
        '
        'ApplyButton
        '
        Me.ApplyButton.Location = New System.Drawing.Point(430, 386)
        Me.ApplyButton.Name = "cmdOK"
        Me.ApplyButton.Size = New System.Drawing.Size(75, 23)
        Me.ApplyButton.TabIndex = 4
        Me.ApplyButton.Text = "OK"
        Me.ApplyButton.UseVisualStyleBackColor = True
        '
        'DirectoryLabel
        '
        Me.DirectoryLabel.AutoSize = True
        Me.DirectoryLabel.Location = New System.Drawing.Point(31, 30)
        Me.DirectoryLabel.Name = "Label3"
        Me.DirectoryLabel.Size = New System.Drawing.Size(56, 13)
        Me.DirectoryLabel.TabIndex = 5
        Me.DirectoryLabel.Text = "Filename:"
        '
        'NameLabel
        '
        Me.NameLabel.AutoSize = True
        Me.NameLabel.Location = New System.Drawing.Point(31, 58)
        Me.NameLabel.Name = "Label4"
        Me.NameLabel.Size = New System.Drawing.Size(39, 13)
        Me.NameLabel.TabIndex = 6
        Me.NameLabel.Text = "Folder:"
        '
        'ExtensionLabel
        '
        Me.ExtensionLabel.AutoSize = True
        Me.ExtensionLabel.Location = New System.Drawing.Point(31, 86)
        Me.ExtensionLabel.Name = "Label5"
        Me.ExtensionLabel.Size = New System.Drawing.Size(53, 13)
        Me.ExtensionLabel.TabIndex = 7
        Me.ExtensionLabel.Text = "Comment"
        '
        'DetailLabel
        '
        Me.DetailLabel.AutoSize = True
        Me.DetailLabel.Location = New System.Drawing.Point(31, 115)
        Me.DetailLabel.Name = "Label6"
        Me.DetailLabel.Size = New System.Drawing.Size(102, 13)
        Me.DetailLabel.TabIndex = 8
        Me.DetailLabel.Text = "Maximum Fov size:"
        '
        'SizeBox
        '
        Me.SizeBox.Enabled = False
        Me.SizeBox.Location = New System.Drawing.Point(139, 112)
        Me.SizeBox.Name = "txtProgramName"
        Me.SizeBox.Size = New System.Drawing.Size(191, 21)
        Me.SizeBox.TabIndex = 9
        '
        'ExtensionBox
        '
        Me.ExtensionBox.Enabled = False
        Me.ExtensionBox.Location = New System.Drawing.Point(139, 83)
        Me.ExtensionBox.Name = "txtMaterial"
        Me.ExtensionBox.Size = New System.Drawing.Size(191, 21)
        Me.ExtensionBox.TabIndex = 10
        '
        'DirectoryBox
        '
        Me.DirectoryBox.Enabled = False
        Me.DirectoryBox.Location = New System.Drawing.Point(139, 55)
        Me.DirectoryBox.Name = "txtFOV"
        Me.DirectoryBox.Size = New System.Drawing.Size(313, 21)
        Me.DirectoryBox.TabIndex = 11
        '
        'FileNameBox
        '
        Me.FileNameBox.Location = New System.Drawing.Point(139, 27)
        Me.FileNameBox.Name = "txtComment"
        Me.FileNameBox.Size = New System.Drawing.Size(313, 21)
        Me.FileNameBox.TabIndex = 12
        '
        'BrowseFileButton
        '
        Me.BrowseFileButton.Location = New System.Drawing.Point(458, 27)
        Me.BrowseFileButton.Name = "cmdRename"
        Me.BrowseFileButton.Size = New System.Drawing.Size(47, 20)
        Me.BrowseFileButton.TabIndex = 13
        Me.BrowseFileButton.Text = "..."
        Me.BrowseFileButton.UseVisualStyleBackColor = True
        '
        'SaveDialog
        '
        Me.SaveDialog.DefaultExt = "cnc"
        Me.SaveDialog.Title = "Select path to save selected texts."
        '
        'CancelButton
        '
        Me.CancelButton.Location = New System.Drawing.Point(349, 386)
        Me.CancelButton.Name = "cmdChangePath"
        Me.CancelButton.Size = New System.Drawing.Size(75, 23)
        Me.CancelButton.TabIndex = 14
        Me.CancelButton.Text = "Copy to"
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'HelpToolTip
        '
        Me.HelpToolTip.IsBalloon = True
        '
        'ViewButton
        '
        Me.ViewButton.Location = New System.Drawing.Point(34, 357)
        Me.ViewButton.Name = "cmdPreview"
        Me.ViewButton.Size = New System.Drawing.Size(115, 23)
        Me.ViewButton.TabIndex = 15
        Me.ViewButton.Text = "Preview"
        Me.ViewButton.UseVisualStyleBackColor = True
        '
        'BrowseFolderButton
        '
        Me.BrowseFolderButton.Location = New System.Drawing.Point(458, 55)
        Me.BrowseFolderButton.Name = "cmdFromFile"
        Me.BrowseFolderButton.Size = New System.Drawing.Size(47, 20)
        Me.BrowseFolderButton.TabIndex = 16
        Me.BrowseFolderButton.Text = "..."
        Me.BrowseFolderButton.UseVisualStyleBackColor = True
        '
        'InfoToolTip
        '
        Me.InfoToolTip.IsBalloon = True
        '
        'SaveAllButton
        '
        Me.SaveAllButton.Location = New System.Drawing.Point(155, 357)
        Me.SaveAllButton.Name = "cmdBrowse"
        Me.SaveAllButton.Size = New System.Drawing.Size(134, 23)
        Me.SaveAllButton.TabIndex = 17
        Me.SaveAllButton.Text = "Browse and edit..."
        Me.SaveAllButton.UseVisualStyleBackColor = True
        '
        'ThemeManager
        '
        Me.ThemeManager.ManagerStyle = CType(13, DevComponents.DotNetBar.eStyle)
        Me.ThemeManager.MetroColorParameters = New DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters(System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(0, Byte), Integer)))
        '
        'ChangeExtensionButton
        '
        Me.ChangeExtensionButton.Location = New System.Drawing.Point(295, 357)
        Me.ChangeExtensionButton.Name = "cmdCopyToFilename"
        Me.ChangeExtensionButton.Size = New System.Drawing.Size(134, 23)
        Me.ChangeExtensionButton.TabIndex = 18
        Me.ChangeExtensionButton.Text = "Copy filename to comment"
        Me.ChangeExtensionButton.UseVisualStyleBackColor = True
        '
        'PlaceholderButton
        '
        Me.PlaceholderButton.Enabled = False
        Me.PlaceholderButton.Location = New System.Drawing.Point(458, 154)
        Me.PlaceholderButton.Name = "cmdSplit"
        Me.PlaceholderButton.Size = New System.Drawing.Size(47, 20)
        Me.PlaceholderButton.TabIndex = 19
        Me.PlaceholderButton.Text = "..."
        Me.PlaceholderButton.UseVisualStyleBackColor = True
        '
        'frmInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(539, 414)
        Me.Controls.Add(Me.PlaceholderButton)
        Me.Controls.Add(Me.ChangeExtensionButton)
        Me.Controls.Add(Me.SaveAllButton)
        Me.Controls.Add(Me.BrowseFolderButton)
        Me.Controls.Add(Me.ViewButton)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.BrowseFileButton)
        Me.Controls.Add(Me.FileNameBox)
        Me.Controls.Add(Me.DirectoryBox)
        Me.Controls.Add(Me.ExtensionBox)
        Me.Controls.Add(Me.SizeBox)
        Me.Controls.Add(Me.DetailLabel)
        Me.Controls.Add(Me.ExtensionLabel)
        Me.Controls.Add(Me.NameLabel)
        Me.Controls.Add(Me.DirectoryLabel)
        Me.Controls.Add(Me.ApplyButton)
        Me.Controls.Add(Me.InfoListLabel)
        Me.Controls.Add(Me.InfoListView)
        Me.Controls.Add(Me.ProgramNameLabel)
        Me.Controls.Add(Me.ProgramNameBox)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInfo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Info"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ProgramNameBox As System.Windows.Forms.TextBox
    Friend WithEvents ProgramNameLabel As System.Windows.Forms.Label
    Friend WithEvents InfoListView As System.Windows.Forms.ListView
    Friend WithEvents ItemHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents ValueHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents UnitHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents SizeHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents InfoListLabel As System.Windows.Forms.Label
    Friend WithEvents ApplyButton As System.Windows.Forms.Button
    Friend WithEvents DirectoryLabel As System.Windows.Forms.Label
    Friend WithEvents NameLabel As System.Windows.Forms.Label
    Friend WithEvents ExtensionLabel As System.Windows.Forms.Label
    Friend WithEvents DetailLabel As System.Windows.Forms.Label
    Friend WithEvents SizeBox As System.Windows.Forms.TextBox
    Friend WithEvents ExtensionBox As System.Windows.Forms.TextBox
    Friend WithEvents DirectoryBox As System.Windows.Forms.TextBox
    Friend WithEvents FileNameBox As System.Windows.Forms.TextBox
    Friend WithEvents BrowseFileButton As System.Windows.Forms.Button
    Friend WithEvents SaveDialog As System.Windows.Forms.SaveFileDialog
    Friend Shadows WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents HelpToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ViewButton As System.Windows.Forms.Button
    Friend WithEvents BrowseFolderButton As System.Windows.Forms.Button
    Friend WithEvents InfoToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents FolderDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents SaveAllButton As System.Windows.Forms.Button
    Friend WithEvents ThemeManager As DevComponents.DotNetBar.StyleManager
    Friend WithEvents ChangeExtensionButton As System.Windows.Forms.Button
    Friend WithEvents PlaceholderButton As System.Windows.Forms.Button
End Class
End Namespace
