Imports System.IO.Ports

Namespace RaldeFen
''' <summary>
''' Sends a program file to the machine or receives one from it over the serial (RS-232, "EIA")
''' line, showing the bytes moved and a Cancel button. The port settings are the serial port's
''' defaults (8 data bits, no parity, 1 stop bit, no handshake) apart from Comport and Baudrate:
''' the settings screens store no other serial setting for a machine.
''' </summary>
Public Class frmEIAComm
	Inherits DevComponents.DotNetBar.Office2007Form

	''' <summary>A receive without an ISO/EIA end mark ends after this many quiet seconds.</summary>
	Private Const QuietSeconds As Integer = 5

	Private m_Language As New Language.Language
	Private m_Settings As Global.Settings.Ini = Nothing
	Private m_Comport As String = String.Empty
	Private m_Baudrate As Integer = 4800
	Private m_Filename As String = String.Empty
	Private m_To As String = String.Empty
	Private m_From As String = String.Empty
	Private m_Mode As CommMode
	Private m_Port As SerialPort
	Private m_Data() As Byte
	Private m_Count As Integer
	Private m_RxData As String = String.Empty
	Private m_LastByte As DateTime

	Enum CommMode
		Read = 0
		Write = 1
	End Enum

	Property Comport() As String
		Get
			Return m_Comport
		End Get
		Set(ByVal Value As String)
			m_Comport = Value
		End Set
	End Property

	Property Baudrate() As Integer
		Get
			Return m_Baudrate
		End Get
		Set(ByVal Value As Integer)
			m_Baudrate = Value
		End Set
	End Property

	WriteOnly Property Settings() As Global.Settings.Ini
		Set(ByVal Value As Global.Settings.Ini)
			m_Settings = Value
		End Set
	End Property

	''' <summary>Write: the file sent. Read: the caption of what is received.</summary>
	Property Filename() As String
		Get
			Return m_Filename
		End Get
		Set(ByVal Value As String)
			m_Filename = Value
		End Set
	End Property

	''' <summary>Write: the machine the file goes to, shown in the window.</summary>
	Property [To]() As String
		Get
			Return m_To
		End Get
		Set(ByVal Value As String)
			m_To = Value
		End Set
	End Property

	''' <summary>Read: the machine the file comes from, shown in the window.</summary>
	Property From() As String
		Get
			Return m_From
		End Get
		Set(ByVal Value As String)
			m_From = Value
		End Set
	End Property

	''' <summary>The received data, one character per byte (code page 1252).</summary>
	ReadOnly Property RxData() As String
		Get
			Return m_RxData
		End Get
	End Property

	''' <summary>
	''' Opens the port and runs the transfer in a modal window. OK when the file was sent or a
	''' program received, Cancel when the user stopped it, Abort (after an error message) when the
	''' file or the port could not be used.
	''' </summary>
	Public Function ShowForm(ByVal owner As IWin32Window, ByVal mode As CommMode) As DialogResult
		m_Mode = mode
		Dim languageFileName As String = m_Settings.ReadString("Options", "Language", String.Empty)
		If languageFileName <> String.Empty And languageFileName.ToLower() <> "english" Then
			m_Language.LanguageFile = IO.Path.GetDirectoryName(System.Windows.Forms.Application.ExecutablePath) & "\" & languageFileName & ".lng"
			m_Language.Translate(Me)
		End If
		If mode = CommMode.Write Then
			Me.Text = m_Language.GetText("EIA_SEND_CAPTION", "Send to machine")
			LabelX1.Text = String.Format(m_Language.GetText("EIA_SEND_ENTRY", "Sending {0} to {1} on {2} ({3} baud)."), IO.Path.GetFileName(m_Filename), m_To, m_Comport, m_Baudrate)
		Else
			Me.Text = m_Language.GetText("EIA_RECEIVE_CAPTION", "Receive from machine: ")
			LabelX1.Text = String.Format(m_Language.GetText("EIA_RECEIVE_ENTRY", "Receiving {0} from {1} on {2} ({3} baud). Start the transfer at the machine."), m_Filename, m_From, m_Comport, m_Baudrate)
			ProgressBar1.Style = ProgressBarStyle.Marquee
		End If
		Try
			If mode = CommMode.Write Then m_Data = IO.File.ReadAllBytes(m_Filename)
			m_Port = New SerialPort(m_Comport, m_Baudrate)
			m_Port.Open()
		Catch ex As Exception
			MessageBox.Show(owner, String.Format(m_Language.GetText("EIA_PORT_ERROR", "The transfer on {0} cannot start: {1}"), m_Comport, ex.Message), m_Language.GetText("M_EXCEPT_CAPTION", "Error"), MessageBoxButtons.OK, MessageBoxIcon.Error)
			Return DialogResult.Abort
		End Try
		m_LastByte = DateTime.Now
		Timer1.Start()
		Return ShowDialog(owner)
	End Function

	''' <summary>
	''' Moves one tick's worth of bytes. Write sends about what the line carries in a tick, so
	''' Cancel stays quick. Read ends at the second '%' of an ISO/EIA tape program (data that,
	''' after leader NUL/CR/LF/blanks, starts with '%'); anything after that mark is dropped. Any
	''' other data ends when the line has been quiet for QuietSeconds after the first byte.
	''' </summary>
	Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick
		Dim bDone As Boolean
		Try
			If m_Mode = CommMode.Write Then
				Dim n As Integer = Math.Min(m_Data.Length - m_Count, Math.Max(1, m_Baudrate \ 100))
				m_Port.Write(m_Data, m_Count, n)
				m_Count += n
				ProgressBar1.Maximum = Math.Max(1, m_Data.Length)
				ProgressBar1.Value = m_Count
				LabelX2.Text = String.Format(m_Language.GetText("EIA_SENT_BYTES", "{0} of {1} bytes sent"), m_Count, m_Data.Length)
				bDone = (m_Count = m_Data.Length)
			Else
				If m_Port.BytesToRead > 0 Then
					Dim buffer(m_Port.BytesToRead - 1) As Byte
					Dim n As Integer = m_Port.Read(buffer, 0, buffer.Length)
					m_RxData &= System.Text.Encoding.GetEncoding(1252).GetString(buffer, 0, n)
					m_LastByte = DateTime.Now
					LabelX2.Text = String.Format(m_Language.GetText("EIA_RECEIVED_BYTES", "{0} bytes received"), m_RxData.Length)
				End If
				Dim sTape As String = m_RxData.TrimStart(ControlChars.NullChar, ControlChars.Lf, ControlChars.Cr, " "c)
				If sTape.StartsWith("%") AndAlso sTape.IndexOf("%"c, 1) > 0 Then
					m_RxData = m_RxData.Substring(0, m_RxData.Length - sTape.Length + sTape.IndexOf("%"c, 1) + 1)
					bDone = True
				Else
					bDone = m_RxData.Length > 0 AndAlso DateTime.Now.Subtract(m_LastByte).TotalSeconds >= QuietSeconds
				End If
			End If
		Catch ex As Exception
			Timer1.Stop()
			MessageBox.Show(Me, ex.Message, m_Language.GetText("M_EXCEPT_CAPTION", "Error"), MessageBoxButtons.OK, MessageBoxIcon.Error)
			Me.DialogResult = DialogResult.Abort
		End Try
		If bDone Then Me.DialogResult = DialogResult.OK
	End Sub

	Private Sub frmEIAComm_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
		Timer1.Stop()
		If m_Port IsNot Nothing Then m_Port.Close()
	End Sub

	Private Sub ButtonX1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonX1.Click
		Me.DialogResult = DialogResult.Cancel
	End Sub

#Region "Controls"
	Public Sub New()
		Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
		Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
		Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
		Me.ButtonX1 = New DevComponents.DotNetBar.ButtonX()
		Me.Timer1 = New System.Windows.Forms.Timer()
		Me.SuspendLayout()
		Me.LabelX1.Location = New System.Drawing.Point(20, 15)
		Me.LabelX1.Name = "LabelX1"
		Me.LabelX1.Size = New System.Drawing.Size(360, 45)
		Me.ProgressBar1.Location = New System.Drawing.Point(20, 65)
		Me.ProgressBar1.Name = "ProgressBar1"
		Me.ProgressBar1.Size = New System.Drawing.Size(360, 20)
		Me.LabelX2.Location = New System.Drawing.Point(20, 92)
		Me.LabelX2.Name = "LabelX2"
		Me.LabelX2.Size = New System.Drawing.Size(260, 20)
		Me.LabelX2.Text = "0 bytes"
		Me.ButtonX1.Location = New System.Drawing.Point(305, 92)
		Me.ButtonX1.Name = "ButtonX1"
		Me.ButtonX1.Size = New System.Drawing.Size(75, 23)
		Me.ButtonX1.Text = "&Cancel"
		Me.Timer1.Interval = 100
		Me.ClientSize = New System.Drawing.Size(400, 130)
		Me.Controls.AddRange(New Control() {Me.LabelX1, Me.ProgressBar1, Me.LabelX2, Me.ButtonX1})
		Me.CancelButton = Me.ButtonX1
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmEIAComm"
		Me.ShowIcon = False
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.ResumeLayout(False)
	End Sub
	Private WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
	Private WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
	Private WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
	Private WithEvents ButtonX1 As DevComponents.DotNetBar.ButtonX
	Private WithEvents Timer1 As System.Windows.Forms.Timer
#End Region
End Class
End Namespace
