Namespace RaldeFen
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ExportForm
	Inherits DevComponents.DotNetBar.Office2007Form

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

	Private components As System.ComponentModel.IContainer

	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.lblFolder = New DevComponents.DotNetBar.LabelX()
		Me.txtFolder = New System.Windows.Forms.TextBox()
		Me.btnBrowse = New DevComponents.DotNetBar.ButtonX()
		Me.lstFiles = New System.Windows.Forms.ListView()
		Me.colName = New System.Windows.Forms.ColumnHeader()
		Me.colDate = New System.Windows.Forms.ColumnHeader()
		Me.lblName = New DevComponents.DotNetBar.LabelX()
		Me.txtName = New System.Windows.Forms.TextBox()
		Me.chkNewName = New System.Windows.Forms.CheckBox()
		Me.btnOK = New DevComponents.DotNetBar.ButtonX()
		Me.btnCancel = New DevComponents.DotNetBar.ButtonX()
		Me.SuspendLayout()
		'
		'lblFolder
		'
		Me.lblFolder.AutoSize = True
		Me.lblFolder.Location = New System.Drawing.Point(12, 15)
		Me.lblFolder.Name = "lblFolder"
		Me.lblFolder.Text = "Folder:"
		'
		'txtFolder
		'
		Me.txtFolder.Location = New System.Drawing.Point(80, 12)
		Me.txtFolder.Name = "txtFolder"
		Me.txtFolder.ReadOnly = True
		Me.txtFolder.Size = New System.Drawing.Size(300, 21)
		Me.txtFolder.TabStop = False
		'
		'btnBrowse
		'
		Me.btnBrowse.Location = New System.Drawing.Point(386, 11)
		Me.btnBrowse.Name = "btnBrowse"
		Me.btnBrowse.Size = New System.Drawing.Size(30, 23)
		Me.btnBrowse.TabIndex = 1
		Me.btnBrowse.Text = "..."
		'
		'lstFiles
		'
		Me.lstFiles.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colName, Me.colDate})
		Me.lstFiles.FullRowSelect = True
		Me.lstFiles.HideSelection = False
		Me.lstFiles.Location = New System.Drawing.Point(12, 42)
		Me.lstFiles.MultiSelect = False
		Me.lstFiles.Name = "lstFiles"
		Me.lstFiles.Size = New System.Drawing.Size(404, 200)
		Me.lstFiles.TabIndex = 2
		Me.lstFiles.View = System.Windows.Forms.View.Details
		Me.colName.Text = "Name"
		Me.colName.Width = 250
		Me.colDate.Text = "Date"
		Me.colDate.Width = 130
		'
		'lblName
		'
		Me.lblName.AutoSize = True
		Me.lblName.Location = New System.Drawing.Point(12, 254)
		Me.lblName.Name = "lblName"
		Me.lblName.Text = "File name:"
		'
		'txtName
		'
		Me.txtName.Location = New System.Drawing.Point(80, 251)
		Me.txtName.Name = "txtName"
		Me.txtName.Size = New System.Drawing.Size(200, 21)
		Me.txtName.TabIndex = 3
		'
		'chkNewName
		'
		Me.chkNewName.AutoSize = True
		Me.chkNewName.Location = New System.Drawing.Point(290, 253)
		Me.chkNewName.Name = "chkNewName"
		Me.chkNewName.TabIndex = 4
		Me.chkNewName.Text = "New name"
		'
		'btnOK
		'
		Me.btnOK.Enabled = False
		Me.btnOK.Location = New System.Drawing.Point(260, 285)
		Me.btnOK.Name = "btnOK"
		Me.btnOK.Size = New System.Drawing.Size(75, 23)
		Me.btnOK.TabIndex = 5
		Me.btnOK.Text = "&OK"
		'
		'btnCancel
		'
		Me.btnCancel.Location = New System.Drawing.Point(341, 285)
		Me.btnCancel.Name = "btnCancel"
		Me.btnCancel.Size = New System.Drawing.Size(75, 23)
		Me.btnCancel.TabIndex = 6
		Me.btnCancel.Text = "&Cancel"
		'
		'ExportForm
		'
		Me.AcceptButton = Me.btnOK
		Me.CancelButton = Me.btnCancel
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(428, 320)
		Me.Controls.Add(Me.lblFolder)
		Me.Controls.Add(Me.txtFolder)
		Me.Controls.Add(Me.btnBrowse)
		Me.Controls.Add(Me.lstFiles)
		Me.Controls.Add(Me.lblName)
		Me.Controls.Add(Me.txtName)
		Me.Controls.Add(Me.chkNewName)
		Me.Controls.Add(Me.btnOK)
		Me.Controls.Add(Me.btnCancel)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "ExportForm"
		Me.ShowIcon = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Transfer"
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Private WithEvents lblFolder As DevComponents.DotNetBar.LabelX
	Private WithEvents txtFolder As System.Windows.Forms.TextBox
	Private WithEvents btnBrowse As DevComponents.DotNetBar.ButtonX
	Private WithEvents lstFiles As System.Windows.Forms.ListView
	Private WithEvents colName As System.Windows.Forms.ColumnHeader
	Private WithEvents colDate As System.Windows.Forms.ColumnHeader
	Private WithEvents lblName As DevComponents.DotNetBar.LabelX
	Private WithEvents txtName As System.Windows.Forms.TextBox
	Private WithEvents chkNewName As System.Windows.Forms.CheckBox
	Private WithEvents btnOK As DevComponents.DotNetBar.ButtonX
	Private WithEvents btnCancel As DevComponents.DotNetBar.ButtonX

End Class
End Namespace
