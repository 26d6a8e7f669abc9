<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FileSearchView
	Inherits System.Windows.Forms.UserControl

	'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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

	'Windows フォーム デザイナで必要です。
	Private components As System.ComponentModel.IContainer

	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。  
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FileSearchView))
		Me.ResultList = New System.Windows.Forms.ListView()
		Me.NameHeader = New System.Windows.Forms.ColumnHeader()
		Me.SizeHeader = New System.Windows.Forms.ColumnHeader()
		Me.PathHeader = New System.Windows.Forms.ColumnHeader()
		Me.MatchHeader = New System.Windows.Forms.ColumnHeader()
		Me.TypeHeader = New System.Windows.Forms.ColumnHeader()
		Me.DateHeader = New System.Windows.Forms.ColumnHeader()
		Me.BottomPanel = New System.Windows.Forms.Panel()
		Me.StopButton = New System.Windows.Forms.Button()
		Me.DoneButton = New System.Windows.Forms.Button()
		Me.TopPanel = New System.Windows.Forms.Panel()
		Me.TitleLabel = New System.Windows.Forms.Label()
		Me.IconBox = New System.Windows.Forms.PictureBox()
		Me.BottomPanel.SuspendLayout()
		Me.TopPanel.SuspendLayout()
		CType(Me.IconBox, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'lv
		'
		Me.ResultList.AllowDrop = True
		Me.ResultList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.NameHeader, Me.SizeHeader, Me.PathHeader, Me.MatchHeader, Me.TypeHeader, Me.DateHeader})
		Me.ResultList.Dock = System.Windows.Forms.DockStyle.Fill
		Me.ResultList.FullRowSelect = True
		Me.ResultList.Location = New System.Drawing.Point(0, 37)
		Me.ResultList.Name = "lv"
		Me.ResultList.Size = New System.Drawing.Size(698, 278)
		Me.ResultList.TabIndex = 1
		Me.ResultList.UseCompatibleStateImageBehavior = False
		Me.ResultList.View = System.Windows.Forms.View.Details
		'
		'Filename
		'
		Me.NameHeader.Text = "Filename"
		'
		'Size
		'
		Me.SizeHeader.Text = "Size"
		Me.SizeHeader.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Rate
		'
		Me.PathHeader.Text = "Rate"
		'
		'Attributes
		'
		Me.MatchHeader.Text = "Attributes"
		Me.MatchHeader.Width = 200
		'
		'Method
		'
		Me.TypeHeader.Text = "Method"
		'
		'Last_Write_Time
		'
		Me.DateHeader.Text = "Last_Write_Time"
		'
		'Panel1
		'
		Me.BottomPanel.Controls.Add(Me.StopButton)
		Me.BottomPanel.Controls.Add(Me.DoneButton)
		Me.BottomPanel.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.BottomPanel.Location = New System.Drawing.Point(0, 315)
		Me.BottomPanel.Name = "Panel1"
		Me.BottomPanel.Size = New System.Drawing.Size(698, 46)
		Me.BottomPanel.TabIndex = 2
		'
		'btn (キャンセル)
		'
		Me.StopButton.Image = CType(resources.GetObject("btn (キャンセル).Image"), System.Drawing.Image)
		Me.StopButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.StopButton.Location = New System.Drawing.Point(3, 3)
		Me.StopButton.Name = "btn (キャンセル)"
		Me.StopButton.Size = New System.Drawing.Size(142, 40)
		Me.StopButton.TabIndex = 1
		Me.StopButton.Text = "btn (キャンセル)"
		Me.StopButton.UseVisualStyleBackColor = True
		'
		'btn_Open
		'
		Me.DoneButton.Location = New System.Drawing.Point(151, 3)
		Me.DoneButton.Name = "btn_Open"
		Me.DoneButton.Size = New System.Drawing.Size(128, 40)
		Me.DoneButton.TabIndex = 0
		Me.DoneButton.Text = "btn_Open"
		Me.DoneButton.UseVisualStyleBackColor = True
		'
		'panel2
		'
		Me.TopPanel.Controls.Add(Me.TitleLabel)
		Me.TopPanel.Controls.Add(Me.IconBox)
		Me.TopPanel.Dock = System.Windows.Forms.DockStyle.Top
		Me.TopPanel.Location = New System.Drawing.Point(0, 0)
		Me.TopPanel.Name = "panel2"
		Me.TopPanel.Size = New System.Drawing.Size(698, 37)
		Me.TopPanel.TabIndex = 3
		'
		'lbl (タイトル)
		'
		Me.TitleLabel.Dock = System.Windows.Forms.DockStyle.Fill
		Me.TitleLabel.Font = New System.Drawing.Font("Meiryo UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TitleLabel.Location = New System.Drawing.Point(37, 0)
		Me.TitleLabel.Name = "lbl (タイトル)"
		Me.TitleLabel.Size = New System.Drawing.Size(661, 37)
		Me.TitleLabel.TabIndex = 0
		Me.TitleLabel.Text = "アーカイブAAA"
		Me.TitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'pic_Icon
		'
		Me.IconBox.BackgroundImage = CType(resources.GetObject("pic_Icon.BackgroundImage"), System.Drawing.Image)
		Me.IconBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
		Me.IconBox.Dock = System.Windows.Forms.DockStyle.Left
		Me.IconBox.Location = New System.Drawing.Point(0, 0)
		Me.IconBox.Name = "pic_Icon"
		Me.IconBox.Size = New System.Drawing.Size(37, 37)
		Me.IconBox.TabIndex = 1
		Me.IconBox.TabStop = False
		'
		'ArchiveView
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.Controls.Add(Me.ResultList)
		Me.Controls.Add(Me.TopPanel)
		Me.Controls.Add(Me.BottomPanel)
		Me.Name = "ArchiveView"
		Me.Size = New System.Drawing.Size(698, 361)
		Me.BottomPanel.ResumeLayout(False)
		Me.TopPanel.ResumeLayout(False)
		CType(Me.IconBox, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents ResultList As System.Windows.Forms.ListView
	Friend WithEvents NameHeader As System.Windows.Forms.ColumnHeader
	Friend WithEvents PathHeader As System.Windows.Forms.ColumnHeader
	Friend WithEvents SizeHeader As System.Windows.Forms.ColumnHeader
	Friend WithEvents MatchHeader As System.Windows.Forms.ColumnHeader
	Friend WithEvents TypeHeader As System.Windows.Forms.ColumnHeader
	Friend WithEvents DateHeader As System.Windows.Forms.ColumnHeader
	Friend WithEvents BottomPanel As System.Windows.Forms.Panel
	Friend WithEvents DoneButton As System.Windows.Forms.Button
	Friend WithEvents StopButton As System.Windows.Forms.Button
	Friend WithEvents TopPanel As System.Windows.Forms.Panel
	Friend WithEvents TitleLabel As System.Windows.Forms.Label
	Friend WithEvents IconBox As System.Windows.Forms.PictureBox

End Class
