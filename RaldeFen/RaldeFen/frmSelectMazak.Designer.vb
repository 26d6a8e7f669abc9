Namespace RaldeFen
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelectMazak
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSelectMazak))
        Me.MachineComboBox = New System.Windows.Forms.ComboBox()
        Me.OkButton = New System.Windows.Forms.Button()
        Me.LogoPictureBox = New System.Windows.Forms.PictureBox()
        Me.InfoLabel = New System.Windows.Forms.Label()
        Me.MachineLabel = New System.Windows.Forms.Label()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MachineComboBox
        '
        Me.MachineComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MachineComboBox.FormattingEnabled = True
        Me.MachineComboBox.Items.AddRange(New Object() {"Mazak (Classic)", "Mazak Mill Plus", Global.My.Resources.Lang.frmSelectMazak_cmbMazak_Items_2})
        Me.MachineComboBox.Location = New System.Drawing.Point(45, 226)
        Me.MachineComboBox.Name = "cmbMazak"
        Me.MachineComboBox.Size = New System.Drawing.Size(254, 21)
        Me.MachineComboBox.TabIndex = 0
        '
        'OkButton
        '
        Me.OkButton.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OkButton.Enabled = False
        Me.OkButton.Location = New System.Drawing.Point(138, 253)
        Me.OkButton.Name = "cmdOK"
        Me.OkButton.Size = New System.Drawing.Size(75, 23)
        Me.OkButton.TabIndex = 1
        Me.OkButton.Text = Global.My.Resources.Lang.OK
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'LogoPictureBox
        '
        Me.LogoPictureBox.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.LogoPictureBox.Location = New System.Drawing.Point(12, 12)
        Me.LogoPictureBox.Name = "PictureBox1"
        Me.LogoPictureBox.Size = New System.Drawing.Size(338, 141)
        Me.LogoPictureBox.TabIndex = 2
        Me.LogoPictureBox.TabStop = False
        '
        'InfoLabel
        '
        Me.InfoLabel.AutoSize = True
        Me.InfoLabel.Location = New System.Drawing.Point(63, 156)
        Me.InfoLabel.Name = "Label1"
        Me.InfoLabel.Size = New System.Drawing.Size(220, 13)
        Me.InfoLabel.TabIndex = 3
        Me.InfoLabel.Text = "Type of Mazak machine for Mazak Screens:"
        '
        'MachineLabel
        '
        Me.MachineLabel.AutoSize = True
        Me.MachineLabel.Location = New System.Drawing.Point(42, 210)
        Me.MachineLabel.Name = "Label2"
        Me.MachineLabel.Size = New System.Drawing.Size(58, 13)
        Me.MachineLabel.TabIndex = 4
        Me.MachineLabel.Text = "Mazak type"
        '
        'frmSelectMazak
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(364, 303)
        Me.Controls.Add(Me.MachineLabel)
        Me.Controls.Add(Me.InfoLabel)
        Me.Controls.Add(Me.LogoPictureBox)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.MachineComboBox)
        Me.DoubleBuffered = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSelectMazak"
        Me.ShowIcon = False
        Me.Text = "Mazak"
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MachineComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents LogoPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents InfoLabel As System.Windows.Forms.Label
    Friend WithEvents MachineLabel As System.Windows.Forms.Label
End Class
End Namespace
