Imports System.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ProgressForm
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblName = New System.Windows.Forms.Label()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.lblBuild = New System.Windows.Forms.Label()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.lblLanguage = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.cmdClose = New Button()
        Me.Panel1 = New Panel()
        Me.GLabel1 = New gLabel.gLabel()
        Me.PictureBox1 = New PictureBox()
        Me.ProgressBar1 = New ProgressBar()
        Me.Label6 = New Label()
        Me.Timer1 = New Timer(Me.components)
        Me.cmdUpdate = New Button()
        Me.Panel1.Controls.Add(Me.GLabel1)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Dock = DockStyle.Top
        Me.GLabel1.Dock = DockStyle.Fill
        Me.PictureBox1.Dock = DockStyle.Left
        Me.lblName.Location = New System.Drawing.Point(12, 110)
        Me.lblVersion.Location = New System.Drawing.Point(12, 135)
        Me.lblBuild.Location = New System.Drawing.Point(12, 160)
        Me.lblDate.Location = New System.Drawing.Point(12, 185)
        Me.lblLanguage.Location = New System.Drawing.Point(12, 210)
        Me.Label6.Location = New System.Drawing.Point(12, 235)
        Me.ProgressBar1.Location = New System.Drawing.Point(12, 260)
        Me.ProgressBar1.Size = New System.Drawing.Size(336, 20)
        Me.Panel3.Controls.Add(Me.cmdUpdate)
        Me.Panel3.Controls.Add(Me.cmdClose)
        Me.Panel3.Dock = DockStyle.Bottom
        Me.Panel3.Size = New System.Drawing.Size(360, 40)
        Me.cmdUpdate.Location = New System.Drawing.Point(192, 8)
        Me.cmdUpdate.Text = "Update"
        Me.cmdClose.Location = New System.Drawing.Point(273, 8)
        Me.cmdClose.Text = "Close"
        Me.ClientSize = New System.Drawing.Size(360, 330)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.lblBuild)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.lblLanguage)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "ProgressForm"
    End Sub

    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents lblBuild As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents lblLanguage As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents cmdClose As Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents GLabel1 As gLabel.gLabel
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents Label6 As Label
    Friend WithEvents Timer1 As Timer
    Friend WithEvents cmdUpdate As Button
End Class
