Namespace RaldeFen
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSplash
    Inherits System.Windows.Forms.Form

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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSplash))
        Me.LogoPicture = New System.Windows.Forms.PictureBox()
        Me.IconPicture = New System.Windows.Forms.PictureBox()
        Me.BrandPicture = New System.Windows.Forms.PictureBox()
        Me.SplashTimer = New System.Windows.Forms.Timer(Me.components)
        Me.ProductLabel = New System.Windows.Forms.Label()
        Me.VersionLabel = New System.Windows.Forms.Label()
        Me.CompanyLabel = New System.Windows.Forms.Label()
        CType(Me.LogoPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IconPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BrandPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LogoPicture
        '
        Me.LogoPicture.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.LogoPicture.Location = New System.Drawing.Point(130, 38)
        Me.LogoPicture.Name = "PictureBox1"
        Me.LogoPicture.Size = New System.Drawing.Size(309, 64)
        Me.LogoPicture.TabIndex = 1
        Me.LogoPicture.TabStop = False
        '
        'IconPicture
        '
        Me.IconPicture.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.IconPicture.Location = New System.Drawing.Point(47, 38)
        Me.IconPicture.Name = "PictureBox2"
        Me.IconPicture.Size = New System.Drawing.Size(64, 64)
        Me.IconPicture.TabIndex = 2
        Me.IconPicture.TabStop = False
        '
        'BrandPicture
        '
        Me.BrandPicture.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.BrandPicture.Location = New System.Drawing.Point(130, 190)
        Me.BrandPicture.Name = "PictureBox3"
        Me.BrandPicture.Size = New System.Drawing.Size(211, 47)
        Me.BrandPicture.TabIndex = 3
        Me.BrandPicture.TabStop = False
        '
        'SplashTimer
        '
        Me.SplashTimer.Interval = 1500
        '
        'ProductLabel
        '
        Me.ProductLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProductLabel.Location = New System.Drawing.Point(107, 133)
        Me.ProductLabel.Name = "Label1"
        Me.ProductLabel.Size = New System.Drawing.Size(255, 21)
        Me.ProductLabel.TabIndex = 4
        Me.ProductLabel.Text = "Label1"
        Me.ProductLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'VersionLabel
        '
        Me.VersionLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VersionLabel.Location = New System.Drawing.Point(107, 154)
        Me.VersionLabel.Name = "Label2"
        Me.VersionLabel.Size = New System.Drawing.Size(255, 21)
        Me.VersionLabel.TabIndex = 5
        Me.VersionLabel.Text = "Label1"
        Me.VersionLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CompanyLabel
        '
        Me.CompanyLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CompanyLabel.Location = New System.Drawing.Point(107, 112)
        Me.CompanyLabel.Name = "Label3"
        Me.CompanyLabel.Size = New System.Drawing.Size(255, 21)
        Me.CompanyLabel.TabIndex = 6
        Me.CompanyLabel.Text = "MazView is Scanning your Hard Drive, for Existing Mazda Face Codes."
        Me.CompanyLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmSplash
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(467, 251)
        Me.Controls.Add(Me.CompanyLabel)
        Me.Controls.Add(Me.VersionLabel)
        Me.Controls.Add(Me.ProductLabel)
        Me.Controls.Add(Me.BrandPicture)
        Me.Controls.Add(Me.IconPicture)
        Me.Controls.Add(Me.LogoPicture)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSplash"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmSplash"
        Me.TopMost = True
        CType(Me.LogoPicture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IconPicture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BrandPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LogoPicture As System.Windows.Forms.PictureBox
    Friend WithEvents IconPicture As System.Windows.Forms.PictureBox
    Friend WithEvents BrandPicture As System.Windows.Forms.PictureBox
    Friend WithEvents SplashTimer As System.Windows.Forms.Timer
    Friend WithEvents ProductLabel As System.Windows.Forms.Label
    Friend WithEvents VersionLabel As System.Windows.Forms.Label
    Friend WithEvents CompanyLabel As System.Windows.Forms.Label
End Class
End Namespace
