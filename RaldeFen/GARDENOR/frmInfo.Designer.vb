Namespace GARDENOR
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
        Me.txtFileComment = New System.Windows.Forms.TextBox()
        Me.lblFileComment = New System.Windows.Forms.Label()
        Me.lvDetails = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lblFileContents = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.lblFileName = New System.Windows.Forms.Label()
        Me.lblLocation = New System.Windows.Forms.Label()
        Me.lblSize = New System.Windows.Forms.Label()
        Me.lblLastModified = New System.Windows.Forms.Label()
        Me.txtLastModified = New System.Windows.Forms.TextBox()
        Me.txtSize = New System.Windows.Forms.TextBox()
        Me.txtLocation = New System.Windows.Forms.TextBox()
        Me.txtFileName = New System.Windows.Forms.TextBox()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.sfdSaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnPreview = New System.Windows.Forms.Button()
        Me.btnMove = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.fbdMove = New System.Windows.Forms.FolderBrowserDialog()
        Me.btnSplitSave = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'txtFileComment
        '
        Me.txtFileComment.Location = New System.Drawing.Point(139, 151)
        Me.txtFileComment.Name = "txtFileComment"
        Me.txtFileComment.Size = New System.Drawing.Size(367, 21)
        Me.txtFileComment.TabIndex = 0
        Me.ToolTip2.SetToolTip(Me.txtFileComment, "Enter the filename without path or extension")
        '
        'lblFileComment
        '
        Me.lblFileComment.AutoSize = True
        Me.lblFileComment.Location = New System.Drawing.Point(31, 154)
        Me.lblFileComment.Name = "lblFileComment"
        Me.lblFileComment.Size = New System.Drawing.Size(90, 13)
        Me.lblFileComment.TabIndex = 1
        Me.lblFileComment.Text = "New File Name:"
        '
        'lvDetails
        '
        Me.lvDetails.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.lvDetails.FullRowSelect = True
        Me.lvDetails.Location = New System.Drawing.Point(34, 210)
        Me.lvDetails.MultiSelect = False
        Me.lvDetails.Name = "lvDetails"
        Me.lvDetails.Size = New System.Drawing.Size(472, 136)
        Me.lvDetails.TabIndex = 2
        Me.lvDetails.UseCompatibleStateImageBehavior = False
        Me.lvDetails.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "ITEM"
        Me.ColumnHeader1.Width = 88
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "VALUETEXT"
        Me.ColumnHeader2.Width = 198
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "VALUE"
        Me.ColumnHeader3.Width = 67
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "TABLENO"
        Me.ColumnHeader4.Width = 70
        '
        'lblFileContents
        '
        Me.lblFileContents.AutoSize = True
        Me.lblFileContents.Location = New System.Drawing.Point(31, 194)
        Me.lblFileContents.Name = "lblFileContents"
        Me.lblFileContents.Size = New System.Drawing.Size(63, 13)
        Me.lblFileContents.TabIndex = 3
        Me.lblFileContents.Text = "File Content"
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(431, 357)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 4
        Me.btnSave.Text = "Ok"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'lblFileName
        '
        Me.lblFileName.AutoSize = True
        Me.lblFileName.Location = New System.Drawing.Point(31, 30)
        Me.lblFileName.Name = "lblFileName"
        Me.lblFileName.Size = New System.Drawing.Size(56, 13)
        Me.lblFileName.TabIndex = 5
        Me.lblFileName.Text = "File Name"
        '
        'lblLocation
        '
        Me.lblLocation.AutoSize = True
        Me.lblLocation.Location = New System.Drawing.Point(31, 58)
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Size = New System.Drawing.Size(39, 13)
        Me.lblLocation.TabIndex = 6
        Me.lblLocation.Text = "Location"
        '
        'lblSize
        '
        Me.lblSize.AutoSize = True
        Me.lblSize.Location = New System.Drawing.Point(31, 86)
        Me.lblSize.Name = "lblSize"
        Me.lblSize.Size = New System.Drawing.Size(53, 13)
        Me.lblSize.TabIndex = 7
        Me.lblSize.Text = "Modified"
        '
        'lblLastModified
        '
        Me.lblLastModified.AutoSize = True
        Me.lblLastModified.Location = New System.Drawing.Point(31, 115)
        Me.lblLastModified.Name = "lblLastModified"
        Me.lblLastModified.Size = New System.Drawing.Size(102, 13)
        Me.lblLastModified.TabIndex = 8
        Me.lblLastModified.Text = "Size (log/mazatrol)"
        '
        'txtLastModified
        '
        Me.txtLastModified.Enabled = False
        Me.txtLastModified.Location = New System.Drawing.Point(139, 112)
        Me.txtLastModified.Name = "txtLastModified"
        Me.txtLastModified.Size = New System.Drawing.Size(191, 21)
        Me.txtLastModified.TabIndex = 9
        '
        'txtSize
        '
        Me.txtSize.Enabled = False
        Me.txtSize.Location = New System.Drawing.Point(139, 83)
        Me.txtSize.Name = "txtSize"
        Me.txtSize.Size = New System.Drawing.Size(191, 21)
        Me.txtSize.TabIndex = 10
        '
        'txtLocation
        '
        Me.txtLocation.Enabled = False
        Me.txtLocation.Location = New System.Drawing.Point(139, 55)
        Me.txtLocation.Name = "txtLocation"
        Me.txtLocation.Size = New System.Drawing.Size(313, 21)
        Me.txtLocation.TabIndex = 11
        '
        'txtFileName
        '
        Me.txtFileName.Location = New System.Drawing.Point(139, 27)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.Size = New System.Drawing.Size(313, 21)
        Me.txtFileName.TabIndex = 12
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(458, 27)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(47, 20)
        Me.btnBrowse.TabIndex = 13
        Me.btnBrowse.Text = "..."
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'sfdSaveFileDialog
        '
        Me.sfdSaveFileDialog.DefaultExt = "zip"
        Me.sfdSaveFileDialog.Title = "Export to standard office XML format"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(350, 357)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 14
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'ToolTip2
        '
        Me.ToolTip2.IsBalloon = True
        '
        'btnPreview
        '
        Me.btnPreview.Location = New System.Drawing.Point(34, 357)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(115, 23)
        Me.btnPreview.TabIndex = 15
        Me.btnPreview.Text = "Preview..."
        Me.btnPreview.UseVisualStyleBackColor = True
        '
        'btnMove
        '
        Me.btnMove.Location = New System.Drawing.Point(458, 55)
        Me.btnMove.Name = "btnMove"
        Me.btnMove.Size = New System.Drawing.Size(47, 20)
        Me.btnMove.TabIndex = 16
        Me.btnMove.Text = "..."
        Me.btnMove.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'btnSplitSave
        '
        Me.btnSplitSave.Location = New System.Drawing.Point(155, 357)
        Me.btnSplitSave.Name = "btnSplitSave"
        Me.btnSplitSave.Size = New System.Drawing.Size(134, 23)
        Me.btnSplitSave.TabIndex = 17
        Me.btnSplitSave.Text = "Split && Save..."
        Me.btnSplitSave.UseVisualStyleBackColor = True
        '
        'frmInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(539, 405)
        Me.Controls.Add(Me.btnSplitSave)
        Me.Controls.Add(Me.btnMove)
        Me.Controls.Add(Me.btnPreview)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.txtFileName)
        Me.Controls.Add(Me.txtLocation)
        Me.Controls.Add(Me.txtSize)
        Me.Controls.Add(Me.txtLastModified)
        Me.Controls.Add(Me.lblLastModified)
        Me.Controls.Add(Me.lblSize)
        Me.Controls.Add(Me.lblLocation)
        Me.Controls.Add(Me.lblFileName)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.lblFileContents)
        Me.Controls.Add(Me.lvDetails)
        Me.Controls.Add(Me.lblFileComment)
        Me.Controls.Add(Me.txtFileComment)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInfo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "File Information"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtFileComment As System.Windows.Forms.TextBox
    Friend WithEvents lblFileComment As System.Windows.Forms.Label
    Friend WithEvents lvDetails As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblFileContents As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents lblFileName As System.Windows.Forms.Label
    Friend WithEvents lblLocation As System.Windows.Forms.Label
    Friend WithEvents lblSize As System.Windows.Forms.Label
    Friend WithEvents lblLastModified As System.Windows.Forms.Label
    Friend WithEvents txtLastModified As System.Windows.Forms.TextBox
    Friend WithEvents txtSize As System.Windows.Forms.TextBox
    Friend WithEvents txtLocation As System.Windows.Forms.TextBox
    Friend WithEvents txtFileName As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents sfdSaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents btnMove As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents fbdMove As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents btnSplitSave As System.Windows.Forms.Button
End Class
End Namespace
