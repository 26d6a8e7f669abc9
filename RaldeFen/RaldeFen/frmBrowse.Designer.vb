Namespace RaldeFen
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBrowse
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
        Me.ButtonPanel = New System.Windows.Forms.Panel()
        Me.TextPanel = New System.Windows.Forms.Panel()
        Me.FileNameTextBox = New System.Windows.Forms.TextBox()
        Me.LabelPanel = New System.Windows.Forms.Panel()
        Me.PathLabel = New System.Windows.Forms.Label()
        Me.RightPanel = New System.Windows.Forms.Panel()
        Me.CancelButton = New System.Windows.Forms.Button()
        Me.OkButton = New System.Windows.Forms.Button()
        Me.FileList = New ContentHost()
        Me.ButtonPanel.SuspendLayout()
        Me.TextPanel.SuspendLayout()
        Me.LabelPanel.SuspendLayout()
        Me.RightPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonPanel
        '
        Me.ButtonPanel.Controls.Add(Me.TextPanel)
        Me.ButtonPanel.Controls.Add(Me.LabelPanel)
        Me.ButtonPanel.Controls.Add(Me.RightPanel)
        Me.ButtonPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ButtonPanel.Location = New System.Drawing.Point(12, 260)
        Me.ButtonPanel.Name = "ButtonPanel"
        Me.ButtonPanel.Size = New System.Drawing.Size(641, 59)
        Me.ButtonPanel.TabIndex = 1
        '
        'TextPanel
        '
        Me.TextPanel.Controls.Add(Me.FileNameTextBox)
        Me.TextPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextPanel.Location = New System.Drawing.Point(111, 0)
        Me.TextPanel.Name = "TextPanel"
        Me.TextPanel.Padding = New System.Windows.Forms.Padding(10, 20, 10, 0)
        Me.TextPanel.Size = New System.Drawing.Size(423, 59)
        Me.TextPanel.TabIndex = 3
        '
        'FileNameTextBox
        '
        Me.FileNameTextBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FileNameTextBox.Location = New System.Drawing.Point(10, 20)
        Me.FileNameTextBox.Name = "FileNameTextBox"
        Me.FileNameTextBox.Size = New System.Drawing.Size(403, 21)
        Me.FileNameTextBox.TabIndex = 1
        '
        'LabelPanel
        '
        Me.LabelPanel.Controls.Add(Me.PathLabel)
        Me.LabelPanel.Dock = System.Windows.Forms.DockStyle.Left
        Me.LabelPanel.Location = New System.Drawing.Point(0, 0)
        Me.LabelPanel.Name = "LabelPanel"
        Me.LabelPanel.Size = New System.Drawing.Size(111, 59)
        Me.LabelPanel.TabIndex = 0
        '
        'PathLabel
        '
        Me.PathLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PathLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PathLabel.Location = New System.Drawing.Point(0, 0)
        Me.PathLabel.Name = "PathLabel"
        Me.PathLabel.Size = New System.Drawing.Size(111, 59)
        Me.PathLabel.TabIndex = 0
        Me.PathLabel.Text = "Name"
        Me.PathLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RightPanel
        '
        Me.RightPanel.Controls.Add(Me.CancelButton)
        Me.RightPanel.Controls.Add(Me.OkButton)
        Me.RightPanel.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightPanel.Location = New System.Drawing.Point(534, 0)
        Me.RightPanel.Name = "RightPanel"
        Me.RightPanel.Size = New System.Drawing.Size(107, 59)
        Me.RightPanel.TabIndex = 2
        '
        'CancelButton
        '
        Me.CancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelButton.Location = New System.Drawing.Point(6, 33)
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.Size = New System.Drawing.Size(87, 23)
        Me.CancelButton.TabIndex = 1
        Me.CancelButton.Text = "Cancel"
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'OkButton
        '
        Me.OkButton.Enabled = False
        Me.OkButton.Location = New System.Drawing.Point(6, 6)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(87, 23)
        Me.OkButton.TabIndex = 0
        Me.OkButton.Text = "OK"
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'FileList
        '
        Me.FileList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FileList.SetFileExtension(Nothing)
        Me.FileList.SetFileFilter(StringResolver.jy(1285831139))
        Me.FileList.SetFileMask(String.Empty)
        Me.FileList.CurrentFile(String.Empty)
        Me.FileList.SetFullRowSelect(True)
        Me.FileList.SetLabelWrap(True)
        Me.FileList.Location = New System.Drawing.Point(12, 10)
        Me.FileList.SetMultiSelect(True)
        Me.FileList.Name = "FileList"
        Me.FileList.LoadFolder(String.Empty)
        Me.FileList.SetRootPathFont(New System.Drawing.Font("SimHei", 10.0!))
        Me.FileList.SelectedItem(CType(Nothing, System.Windows.Forms.ListViewItem))
        Me.FileList.SetShowHidden(True)
        Me.FileList.SetShowSystemFiles(False)
        Me.FileList.Size = New System.Drawing.Size(641, 250)
        Me.FileList.TabIndex = 0
        '
        'frmBrowse
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(665, 329)
        Me.Controls.Add(Me.FileList)
        Me.Controls.Add(Me.ButtonPanel)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmBrowse"
        Me.Padding = New System.Windows.Forms.Padding(12, 10, 12, 10)
        Me.Text = "Browse Directory"
        Me.ButtonPanel.ResumeLayout(False)
        Me.TextPanel.ResumeLayout(False)
        Me.TextPanel.PerformLayout()
        Me.LabelPanel.ResumeLayout(False)
        Me.RightPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FileList As ContentHost
    Friend WithEvents ButtonPanel As System.Windows.Forms.Panel
    Friend WithEvents RightPanel As System.Windows.Forms.Panel
    Friend WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents FileNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LabelPanel As System.Windows.Forms.Panel
    Friend WithEvents PathLabel As System.Windows.Forms.Label
    Friend WithEvents TextPanel As System.Windows.Forms.Panel
End Class
End Namespace
