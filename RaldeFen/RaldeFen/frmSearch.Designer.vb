Namespace RaldeFen
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSearch
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.findWhatLabel = New System.Windows.Forms.Label
		Me.folderLabel = New System.Windows.Forms.Label
		Me.filterLabel = New System.Windows.Forms.Label
		Me.findWhatTextBox = New System.Windows.Forms.TextBox
		Me.filterTextBox = New System.Windows.Forms.TextBox
		Me.folderTextBox = New System.Windows.Forms.TextBox
		Me.browseButton = New System.Windows.Forms.Button
		Me.okButton = New System.Windows.Forms.Button
		Me.cancelBtn = New System.Windows.Forms.Button
		Me.subFoldersCheckBox = New System.Windows.Forms.CheckBox
		Me.searchCommentsCheckBox = New System.Windows.Forms.CheckBox
		Me.searchProgramNumbersCheckBox = New System.Windows.Forms.CheckBox
		Me.searchPCommentsCheckBox = New System.Windows.Forms.CheckBox
		Me.SuspendLayout()
		'
		'findWhatLabel
		'
		Me.findWhatLabel.AutoSize = True
		Me.findWhatLabel.Location = New System.Drawing.Point(44, 30)
		Me.findWhatLabel.Name = "Label1"
		Me.findWhatLabel.Size = New System.Drawing.Size(55, 13)
		Me.findWhatLabel.TabIndex = 0
		Me.findWhatLabel.Text = "Find what:"
		Me.findWhatLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'folderLabel
		'
		Me.folderLabel.AutoSize = True
		Me.folderLabel.Location = New System.Drawing.Point(63, 53)
		Me.folderLabel.Name = "Label2"
		Me.folderLabel.Size = New System.Drawing.Size(32, 13)
		Me.folderLabel.TabIndex = 1
		Me.folderLabel.Text = "Filter:"
		Me.folderLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'filterLabel
		'
		Me.filterLabel.AutoSize = True
		Me.filterLabel.Location = New System.Drawing.Point(53, 77)
		Me.filterLabel.Name = "Label3"
		Me.filterLabel.Size = New System.Drawing.Size(42, 13)
		Me.filterLabel.TabIndex = 2
		Me.filterLabel.Text = "Folder:"
		Me.filterLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'findWhatTextBox
		'
		Me.findWhatTextBox.Location = New System.Drawing.Point(106, 27)
		Me.findWhatTextBox.Name = "txtFindWhat"
		Me.findWhatTextBox.Size = New System.Drawing.Size(218, 20)
		Me.findWhatTextBox.TabIndex = 3
		'
		'filterTextBox
		'
		Me.filterTextBox.Location = New System.Drawing.Point(106, 50)
		Me.filterTextBox.Name = "txtFolder"
		Me.filterTextBox.Size = New System.Drawing.Size(218, 20)
		Me.filterTextBox.TabIndex = 4
		Me.filterTextBox.Text = "*.*"
		'
		'folderTextBox
		'
		Me.folderTextBox.Location = New System.Drawing.Point(106, 74)
		Me.folderTextBox.Name = "txtFilter"
		Me.folderTextBox.Size = New System.Drawing.Size(187, 20)
		Me.folderTextBox.TabIndex = 5
		'
		'browseButton
		'
		Me.browseButton.Location = New System.Drawing.Point(299, 74)
		Me.browseButton.Name = "btnBrowse"
		Me.browseButton.Size = New System.Drawing.Size(25, 23)
		Me.browseButton.TabIndex = 6
		Me.browseButton.Text = "..."
		Me.browseButton.UseVisualStyleBackColor = True
		'
		'okButton
		'
		Me.okButton.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.okButton.Location = New System.Drawing.Point(347, 24)
		Me.okButton.Name = "btnOK"
		Me.okButton.Size = New System.Drawing.Size(75, 23)
		Me.okButton.TabIndex = 7
		Me.okButton.Text = "Find"
		Me.okButton.UseVisualStyleBackColor = True
		'
		'cancelBtn
		'
		Me.cancelBtn.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cancelBtn.Location = New System.Drawing.Point(347, 53)
		Me.cancelBtn.Name = "btnCancel"
		Me.cancelBtn.Size = New System.Drawing.Size(75, 23)
		Me.cancelBtn.TabIndex = 8
		Me.cancelBtn.Text = "Close"
		Me.cancelBtn.UseVisualStyleBackColor = True
		'
		'subFoldersCheckBox
		'
		Me.subFoldersCheckBox.AutoSize = True
		Me.subFoldersCheckBox.Location = New System.Drawing.Point(106, 100)
		Me.subFoldersCheckBox.Name = "chkSubfolders"
		Me.subFoldersCheckBox.Size = New System.Drawing.Size(134, 17)
		Me.subFoldersCheckBox.TabIndex = 9
		Me.subFoldersCheckBox.Text = "Include Sub-folders"
		Me.subFoldersCheckBox.UseVisualStyleBackColor = True
		'
		'searchCommentsCheckBox
		'
		Me.searchCommentsCheckBox.AutoSize = True
		Me.searchCommentsCheckBox.Location = New System.Drawing.Point(106, 123)
		Me.searchCommentsCheckBox.Name = "chkComments"
		Me.searchCommentsCheckBox.Size = New System.Drawing.Size(121, 17)
		Me.searchCommentsCheckBox.TabIndex = 10
		Me.searchCommentsCheckBox.Text = "Search Comments"
		Me.searchCommentsCheckBox.UseVisualStyleBackColor = True
		'
		'searchProgramNumbersCheckBox
		'
		Me.searchProgramNumbersCheckBox.AutoSize = True
		Me.searchProgramNumbersCheckBox.Location = New System.Drawing.Point(246, 123)
		Me.searchProgramNumbersCheckBox.Name = "chkPNumbers"
		Me.searchProgramNumbersCheckBox.Size = New System.Drawing.Size(128, 17)
		Me.searchProgramNumbersCheckBox.TabIndex = 12
		Me.searchProgramNumbersCheckBox.Text = "Search Part Numbers"
		Me.searchProgramNumbersCheckBox.UseVisualStyleBackColor = True
		'
		'searchPCommentsCheckBox
		'
		Me.searchPCommentsCheckBox.AutoSize = True
		Me.searchPCommentsCheckBox.Location = New System.Drawing.Point(246, 100)
		Me.searchPCommentsCheckBox.Name = "chkPComments"
		Me.searchPCommentsCheckBox.Size = New System.Drawing.Size(152, 17)
		Me.searchPCommentsCheckBox.TabIndex = 11
		Me.searchPCommentsCheckBox.Text = "Search Part Comments"
		Me.searchPCommentsCheckBox.UseVisualStyleBackColor = True
		'
		'frmSearch
		'
		Me.AcceptButton = Me.okButton
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.CancelButton = Me.cancelBtn
		Me.ClientSize = New System.Drawing.Size(473, 155)
		Me.Controls.Add(Me.searchProgramNumbersCheckBox)
		Me.Controls.Add(Me.searchPCommentsCheckBox)
		Me.Controls.Add(Me.searchCommentsCheckBox)
		Me.Controls.Add(Me.subFoldersCheckBox)
		Me.Controls.Add(Me.cancelBtn)
		Me.Controls.Add(Me.okButton)
		Me.Controls.Add(Me.browseButton)
		Me.Controls.Add(Me.folderTextBox)
		Me.Controls.Add(Me.filterTextBox)
		Me.Controls.Add(Me.findWhatTextBox)
		Me.Controls.Add(Me.filterLabel)
		Me.Controls.Add(Me.folderLabel)
		Me.Controls.Add(Me.findWhatLabel)
		Me.Name = "frmSearch"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Find Files"
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region
	Friend WithEvents findWhatLabel As System.Windows.Forms.Label
	Friend WithEvents folderLabel As System.Windows.Forms.Label
	Friend WithEvents filterLabel As System.Windows.Forms.Label
	Friend WithEvents findWhatTextBox As System.Windows.Forms.TextBox
	Friend WithEvents filterTextBox As System.Windows.Forms.TextBox
	Friend WithEvents folderTextBox As System.Windows.Forms.TextBox
	Friend WithEvents browseButton As System.Windows.Forms.Button
	Friend WithEvents okButton As System.Windows.Forms.Button
	Friend WithEvents cancelBtn As System.Windows.Forms.Button
	Friend WithEvents subFoldersCheckBox As System.Windows.Forms.CheckBox
	Friend WithEvents searchCommentsCheckBox As System.Windows.Forms.CheckBox
	Friend WithEvents searchProgramNumbersCheckBox As System.Windows.Forms.CheckBox
	Friend WithEvents searchPCommentsCheckBox As System.Windows.Forms.CheckBox
End Class
End Namespace
