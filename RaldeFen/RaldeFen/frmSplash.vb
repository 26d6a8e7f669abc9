' Splash window that draws a thin black border around itself and closes when its timer ticks or
' when it is clicked. On load it reads the language option from the program's ini file in the
' settings folder and translates its own controls. The Language object made in the constructor is
' replaced in Load, so only the one from Load is used for translation.
Imports System.IO

Namespace RaldeFen
Public Class frmSplash
	Private m_Language As Language.Language

	Public Sub New()

		' Language
		m_Language = New Language.Language

		' Erforderlich für die Windows Form-Designerunterstützung
		InitializeComponent()

	End Sub

	Private Sub Load_Splash(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
		Dim g As Graphics = e.Graphics
		' Width-1 and Height-1 keep the right and bottom edges of the outline inside the form; a
		' full-size rectangle would draw one pixel past them.
		g.DrawRectangle(Pens.Black, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
	End Sub

	''' <summary>
	''' Despite its name, this handles the timer tick, so the splash closes by itself when the timer
	''' fires.
	''' </summary>
	Private Sub Splash_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles SplashTimer.Tick
		Me.Close()
	End Sub

	Private Sub Splash1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
		Me.Close()
	End Sub

	Private Sub frmSplash_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		' Einstellungen laden
		Dim m_Ini As New Settings.Ini(frmMain.SettingsPath() & "\" & System.IO.Path.GetFileNameWithoutExtension(System.Windows.Forms.Application.ExecutablePath) & ".ini")
		' Language
		m_Language = New Language.Language()
		' Language
		Dim languageFileName As String = m_Ini.ReadString("Options", "Language", String.Empty)
		' An empty setting or "english" in any case keeps the designer texts; otherwise "Deutsch"
		' loads "<exe folder>\Deutsch.lng".
		If languageFileName <> String.Empty And languageFileName.ToLower() <> "english" Then
			m_Language.LanguageFile = IO.Path.GetDirectoryName(System.Windows.Forms.Application.ExecutablePath) & "\" & languageFileName & ".lng"
			m_Language.Translate(Me)
		End If
	End Sub

End Class
End Namespace
