Namespace GARDENOR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelectMazak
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

    'Wird von Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSelectMazak))
        Me.cmbMachineType = New System.Windows.Forms.ComboBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lblTip = New System.Windows.Forms.Label
        Me.lblMachineType = New System.Windows.Forms.Label
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbMachineType
        '
        Me.cmbMachineType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMachineType.FormattingEnabled = True
        Me.cmbMachineType.Items.AddRange(New Object() {ac.oe(-1020393189), ac.oe(-1020393152), ac.oe(-1020358146)})
        Me.cmbMachineType.Location = New System.Drawing.Point(45, 226)
        Me.cmbMachineType.Name = ac.oe(-1020358197)
        Me.cmbMachineType.Size = New System.Drawing.Size(254, 21)
        Me.cmbMachineType.TabIndex = 0
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Enabled = False
        Me.btnOK.Location = New System.Drawing.Point(138, 253)
        Me.btnOK.Name = ac.oe(-1020358368)
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = ac.oe(-1020368555)
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject(ac.oe(-1020364533)), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = ac.oe(-1020368606)
        Me.PictureBox1.Size = New System.Drawing.Size(338, 141)
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'lblTip
        '
        Me.lblTip.AutoSize = True
        Me.lblTip.Location = New System.Drawing.Point(63, 156)
        Me.lblTip.Name = ac.oe(-1020358356)
        Me.lblTip.Size = New System.Drawing.Size(220, 13)
        Me.lblTip.TabIndex = 3
        Me.lblTip.Text = ac.oe(-1020358343)
        '
        'lblMachineType
        '
        Me.lblMachineType.AutoSize = True
        Me.lblMachineType.Location = New System.Drawing.Point(42, 210)
        Me.lblMachineType.Name = ac.oe(-1020358288)
        Me.lblMachineType.Size = New System.Drawing.Size(58, 13)
        Me.lblMachineType.TabIndex = 4
        Me.lblMachineType.Text = ac.oe(-1020358331)
        '
        'frmSelectMazak
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(364, 303)
        Me.Controls.Add(Me.lblMachineType)
        Me.Controls.Add(Me.lblTip)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.cmbMachineType)
        Me.DoubleBuffered = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = ac.oe(-1020358314)
        Me.ShowIcon = False
        Me.Text = ac.oe(-1020357973)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmbMachineType As System.Windows.Forms.ComboBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblTip As System.Windows.Forms.Label
    Friend WithEvents lblMachineType As System.Windows.Forms.Label

End Class
End Namespace
