Namespace RaldeFen
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCompare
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
        Me.Split = New System.Windows.Forms.SplitContainer()
        Me.PreviewPanel = New Global.PreviewPanel()
        Me.PreviewPanel2 = New Global.PreviewPanel()
        Me.BottomPanel = New System.Windows.Forms.Panel()
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.Split.Panel1.SuspendLayout()
        Me.Split.Panel2.SuspendLayout()
        Me.Split.SuspendLayout()
        Me.BottomPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'Split
        '
        Me.Split.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Split.Location = New System.Drawing.Point(0, 0)
        Me.Split.Name = "Split"
        Me.Split.Panel1.Controls.Add(Me.PreviewPanel)
        Me.Split.Panel2.Controls.Add(Me.PreviewPanel2)
        Me.Split.Size = New System.Drawing.Size(978, 461)
        Me.Split.SplitterDistance = 489
        Me.Split.TabIndex = 0
        '
        'PreviewPanel
        '
        Me.PreviewPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PreviewPanel.Name = "DbView"
        Me.PreviewPanel.TabIndex = 0
        '
        'PreviewPanel2
        '
        Me.PreviewPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PreviewPanel2.Name = "DbView2"
        Me.PreviewPanel2.TabIndex = 0
        '
        'BottomPanel
        '
        Me.BottomPanel.Controls.Add(Me.StatusLabel)
        Me.BottomPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BottomPanel.Location = New System.Drawing.Point(0, 461)
        Me.BottomPanel.Name = "Panel1"
        Me.BottomPanel.Size = New System.Drawing.Size(978, 26)
        Me.BottomPanel.TabIndex = 1
        '
        'StatusLabel
        '
        Me.StatusLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StatusLabel.Name = "Label1"
        Me.StatusLabel.TabIndex = 0
        Me.StatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmCompare
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(978, 487)
        Me.Controls.Add(Me.Split)
        Me.Controls.Add(Me.BottomPanel)
        Me.DoubleBuffered = True
        Me.Name = "frmCompare"
        Me.ShowIcon = False
        Me.Text = "frmCompare"
        Me.Split.Panel1.ResumeLayout(False)
        Me.Split.Panel2.ResumeLayout(False)
        Me.Split.ResumeLayout(False)
        Me.BottomPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Split As System.Windows.Forms.SplitContainer
    Friend WithEvents PreviewPanel As Global.PreviewPanel
    Friend WithEvents PreviewPanel2 As Global.PreviewPanel
    Friend WithEvents BottomPanel As System.Windows.Forms.Panel
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
End Class
End Namespace
