Namespace RaldeFen
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFirstStart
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFirstStart))
        Me.cmdCancel = New DevComponents.DotNetBar.ButtonX()
        Me.languageLabel = New System.Windows.Forms.Label()
        Me.languageComboBox = New System.Windows.Forms.ComboBox()
        Me.extensionLabel = New System.Windows.Forms.Label()
        Me.currentMachineCheckBox = New System.Windows.Forms.CheckBox()
        Me.extensionComboBox = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.logoPictureBox = New System.Windows.Forms.PictureBox()
        Me.languageFlagButton = New System.Windows.Forms.Button()
        CType(Me.logoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdCancel.Location = New System.Drawing.Point(219, 172)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdCancel.TabIndex = 0
        Me.cmdCancel.Text = "OK"
        '
        'languageLabel
        '
        Me.languageLabel.AutoSize = True
        Me.languageLabel.Location = New System.Drawing.Point(27, 69)
        Me.languageLabel.Name = "Label1"
        Me.languageLabel.Size = New System.Drawing.Size(99, 13)
        Me.languageLabel.TabIndex = 8
        Me.languageLabel.Text = "Voreingestellte Sprache"
        '
        'languageComboBox
        '
        Me.languageComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.languageComboBox.FormattingEnabled = True
        Me.languageComboBox.Location = New System.Drawing.Point(30, 85)
        Me.languageComboBox.Name = "cboLanguage"
        Me.languageComboBox.Size = New System.Drawing.Size(202, 21)
        Me.languageComboBox.TabIndex = 0
        '
        'extensionLabel
        '
        Me.extensionLabel.AutoSize = True
        Me.extensionLabel.Location = New System.Drawing.Point(269, 69)
        Me.extensionLabel.Name = "Label2"
        Me.extensionLabel.Size = New System.Drawing.Size(137, 13)
        Me.extensionLabel.TabIndex = 8
        Me.extensionLabel.Text = "Bevorzugter Texteditor"
        '
        'currentMachineCheckBox
        '
        Me.currentMachineCheckBox.AutoSize = True
        Me.currentMachineCheckBox.Location = New System.Drawing.Point(165, 125)
        Me.currentMachineCheckBox.Name = "chkSort"
        Me.currentMachineCheckBox.Size = New System.Drawing.Size(172, 17)
        Me.currentMachineCheckBox.TabIndex = 1
        Me.currentMachineCheckBox.Text = "Dateien sortieren (a-z A-Z)"
        Me.currentMachineCheckBox.UseVisualStyleBackColor = True
        '
        'extensionComboBox
        '
        Me.extensionComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.extensionComboBox.FormattingEnabled = True
        Me.extensionComboBox.Location = New System.Drawing.Point(272, 85)
        Me.extensionComboBox.Name = "cboEditor"
        Me.extensionComboBox.Size = New System.Drawing.Size(187, 21)
        Me.extensionComboBox.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(59, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(400, 40)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Willkommen. Bitte wählen sie die voreingestellte Sprache des Programms!"
        '
        'logoPictureBox
        '
        Me.logoPictureBox.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.logoPictureBox.Location = New System.Drawing.Point(12, 12)
        Me.logoPictureBox.Name = "PictureBox1"
        Me.logoPictureBox.Size = New System.Drawing.Size(41, 40)
        Me.logoPictureBox.TabIndex = 10
        Me.logoPictureBox.TabStop = False
        '
        'languageFlagButton
        '
        Me.languageFlagButton.Image = CType(resources.GetObject("cmdTranslateTheProgram.Image"), System.Drawing.Image)
        Me.languageFlagButton.Location = New System.Drawing.Point(445, 5)
        Me.languageFlagButton.Name = "cmdTranslateTheProgram"
        Me.languageFlagButton.Size = New System.Drawing.Size(42, 27)
        Me.languageFlagButton.TabIndex = 11
        Me.languageFlagButton.UseVisualStyleBackColor = True
        '
        'frmFirstStart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(487, 220)
        Me.Controls.Add(Me.languageFlagButton)
        Me.Controls.Add(Me.logoPictureBox)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.currentMachineCheckBox)
        Me.Controls.Add(Me.languageLabel)
        Me.Controls.Add(Me.languageComboBox)
        Me.Controls.Add(Me.extensionLabel)
        Me.Controls.Add(Me.extensionComboBox)
        Me.Controls.Add(Me.cmdCancel)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmFirstStart"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Ersteinrichtung"
        CType(Me.logoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents languageLabel As System.Windows.Forms.Label
    Friend WithEvents languageComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents extensionLabel As System.Windows.Forms.Label
    Friend WithEvents currentMachineCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents extensionComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents logoPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents languageFlagButton As System.Windows.Forms.Button
End Class
End Namespace
