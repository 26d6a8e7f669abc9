Namespace GARDENOR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmFirstStart
    Inherits DevComponents.DotNetBar.Office2007Form

#Region "Windows Form Designer generated code"

    <System.Diagnostics.DebuggerNonUserCode()>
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

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFirstStart))
        Me.btnOk = New DevComponents.DotNetBar.ButtonX()
        Me.lblLanguage = New System.Windows.Forms.Label()
        Me.cmbLanguage = New System.Windows.Forms.ComboBox()
        Me.lblPreviewLanguage = New System.Windows.Forms.Label()
        Me.chkInch = New System.Windows.Forms.CheckBox()
        Me.cmbPreviewLanguage = New System.Windows.Forms.ComboBox()
        Me.lblText = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOk
        '
        Me.btnOk.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnOk.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnOk.Location = New System.Drawing.Point(219, 172)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.btnOk.TabIndex = 0
        Me.btnOk.Text = "Вперед"
        '
        'lblLanguage
        '
        Me.lblLanguage.AutoSize = True
        Me.lblLanguage.Location = New System.Drawing.Point(27, 69)
        Me.lblLanguage.Name = "lblLanguage"
        Me.lblLanguage.Size = New System.Drawing.Size(99, 13)
        Me.lblLanguage.TabIndex = 8
        Me.lblLanguage.Text = "Выбор языка:"
        '
        'cmbLanguage
        '
        Me.cmbLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLanguage.FormattingEnabled = True
        Me.cmbLanguage.Location = New System.Drawing.Point(30, 85)
        Me.cmbLanguage.Name = "cmbLanguage"
        Me.cmbLanguage.Size = New System.Drawing.Size(202, 21)
        Me.cmbLanguage.TabIndex = 0
        '
        'lblPreviewLanguage
        '
        Me.lblPreviewLanguage.AutoSize = True
        Me.lblPreviewLanguage.Location = New System.Drawing.Point(269, 69)
        Me.lblPreviewLanguage.Name = "lblPreviewLanguage"
        Me.lblPreviewLanguage.Size = New System.Drawing.Size(137, 13)
        Me.lblPreviewLanguage.TabIndex = 8
        Me.lblPreviewLanguage.Text = "Язык предпросмотра:"
        '
        'chkInch
        '
        Me.chkInch.AutoSize = True
        Me.chkInch.Location = New System.Drawing.Point(165, 125)
        Me.chkInch.Name = "chkInch"
        Me.chkInch.Size = New System.Drawing.Size(172, 17)
        Me.chkInch.TabIndex = 1
        Me.chkInch.Text = "Дюймо-кратные системы"
        Me.chkInch.UseVisualStyleBackColor = True
        '
        'cmbPreviewLanguage
        '
        Me.cmbPreviewLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPreviewLanguage.FormattingEnabled = True
        Me.cmbPreviewLanguage.Location = New System.Drawing.Point(272, 85)
        Me.cmbPreviewLanguage.Name = "cmbPreviewLanguage"
        Me.cmbPreviewLanguage.Size = New System.Drawing.Size(187, 21)
        Me.cmbPreviewLanguage.TabIndex = 0
        '
        'lblText
        '
        Me.lblText.Location = New System.Drawing.Point(59, 12)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(400, 40)
        Me.lblText.TabIndex = 9
        Me.lblText.Text = "Обнаружена первая загрузка этой версии программы, укажите удобный язык:"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(41, 40)
        Me.PictureBox1.TabIndex = 10
        Me.PictureBox1.TabStop = False
        '
        'frmFirstStart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(487, 220)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.lblText)
        Me.Controls.Add(Me.chkInch)
        Me.Controls.Add(Me.lblLanguage)
        Me.Controls.Add(Me.cmbLanguage)
        Me.Controls.Add(Me.lblPreviewLanguage)
        Me.Controls.Add(Me.cmbPreviewLanguage)
        Me.Controls.Add(Me.btnOk)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmFirstStart"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Настройка"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOk As DevComponents.DotNetBar.ButtonX
    Friend WithEvents lblLanguage As System.Windows.Forms.Label
    Friend WithEvents cmbLanguage As System.Windows.Forms.ComboBox
    Friend WithEvents lblPreviewLanguage As System.Windows.Forms.Label
    Friend WithEvents chkInch As System.Windows.Forms.CheckBox
    Friend WithEvents cmbPreviewLanguage As System.Windows.Forms.ComboBox
    Friend WithEvents lblText As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
#End Region

End Class
End Namespace
