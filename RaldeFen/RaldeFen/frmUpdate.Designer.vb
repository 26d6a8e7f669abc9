Namespace RaldeFen
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdate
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.DontShowAgainCheck = New System.Windows.Forms.CheckBox()
        Me.OkButton = New System.Windows.Forms.Button()
        Me.Browser = New System.Windows.Forms.WebBrowser()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.DontShowAgainCheck)
        Me.Panel1.Controls.Add(Me.OkButton)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(10, 288)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(559, 32)
        Me.Panel1.TabIndex = 1
        '
        'DontShowAgainCheck
        '
        Me.DontShowAgainCheck.AutoSize = True
        Me.DontShowAgainCheck.Dock = System.Windows.Forms.DockStyle.Left
        Me.DontShowAgainCheck.Location = New System.Drawing.Point(0, 0)
        Me.DontShowAgainCheck.Name = "cbDontShowAgain"
        Me.DontShowAgainCheck.Size = New System.Drawing.Size(97, 32)
        Me.DontShowAgainCheck.TabIndex = 1
        Me.DontShowAgainCheck.Text = "Change Log"
        Me.DontShowAgainCheck.UseVisualStyleBackColor = True
        '
        'OkButton
        '
        Me.OkButton.Dock = System.Windows.Forms.DockStyle.Right
        Me.OkButton.Location = New System.Drawing.Point(475, 0)
        Me.OkButton.Name = "btnClose"
        Me.OkButton.Size = New System.Drawing.Size(84, 32)
        Me.OkButton.TabIndex = 0
        Me.OkButton.Text = "Close"
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'Browser
        '
        Me.Browser.AllowNavigation = False
        Me.Browser.AllowWebBrowserDrop = False
        Me.Browser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Browser.Location = New System.Drawing.Point(10, 10)
        Me.Browser.MinimumSize = New System.Drawing.Size(20, 20)
        Me.Browser.Name = "WebBrowser"
        Me.Browser.Size = New System.Drawing.Size(559, 278)
        Me.Browser.TabIndex = 2
        '
        'frmUpdate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(579, 330)
        Me.Controls.Add(Me.Browser)
        Me.Controls.Add(Me.Panel1)
        Me.DoubleBuffered = True
        Me.Name = "frmUpdate"
        Me.Padding = New System.Windows.Forms.Padding(10)
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Change Log"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents DontShowAgainCheck As System.Windows.Forms.CheckBox
    Friend WithEvents Browser As System.Windows.Forms.WebBrowser
End Class
End Namespace
