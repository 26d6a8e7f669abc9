Namespace RaldeFen
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUSB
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
		Me.ComboBox1 = New System.Windows.Forms.ComboBox()
		Me.ButtonX1 = New DevComponents.DotNetBar.ButtonX()
		Me.ButtonX2 = New DevComponents.DotNetBar.ButtonX()
		Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
		Me.SuspendLayout()
		'
		'ComboBox1
		'
		Me.ComboBox1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
		Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.ComboBox1.FormattingEnabled = True
		Me.ComboBox1.ItemHeight = 32
		Me.ComboBox1.Location = New System.Drawing.Point(30, 44)
		Me.ComboBox1.Name = "ComboBox1"
		Me.ComboBox1.Size = New System.Drawing.Size(276, 38)
		Me.ComboBox1.TabIndex = 8
		'
		'ButtonX1
		'
		Me.ButtonX1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
		Me.ButtonX1.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
		Me.ButtonX1.Location = New System.Drawing.Point(171, 99)
		Me.ButtonX1.Name = "ButtonX1"
		Me.ButtonX1.Size = New System.Drawing.Size(75, 23)
		Me.ButtonX1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
		Me.ButtonX1.TabIndex = 7
		Me.ButtonX1.Text = "&Cancel"
		'
		'ButtonX2
		'
		Me.ButtonX2.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
		Me.ButtonX2.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
		Me.ButtonX2.Location = New System.Drawing.Point(90, 99)
		Me.ButtonX2.Name = "ButtonX2"
		Me.ButtonX2.Size = New System.Drawing.Size(75, 23)
		Me.ButtonX2.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
		Me.ButtonX2.TabIndex = 6
		Me.ButtonX2.Text = "&Copy"
		'
		'LabelX1
		'
		Me.LabelX1.AutoSize = True
		Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.LabelX1.Location = New System.Drawing.Point(30, 23)
		Me.LabelX1.Name = "LabelX1"
		Me.LabelX1.Size = New System.Drawing.Size(113, 15)
		Me.LabelX1.TabIndex = 5
		Me.LabelX1.Text = "Please choose your USB."
		'
		'frmUSB
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(336, 139)
		Me.Controls.Add(Me.ComboBox1)
		Me.Controls.Add(Me.ButtonX1)
		Me.Controls.Add(Me.ButtonX2)
		Me.Controls.Add(Me.LabelX1)
		Me.DoubleBuffered = True
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Name = "frmUSB"
		Me.ShowIcon = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "USB Drive"
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Private WithEvents ComboBox1 As System.Windows.Forms.ComboBox
	Private WithEvents ButtonX1 As DevComponents.DotNetBar.ButtonX
	Private WithEvents ButtonX2 As DevComponents.DotNetBar.ButtonX
	Private WithEvents LabelX1 As DevComponents.DotNetBar.LabelX

End Class
End Namespace
