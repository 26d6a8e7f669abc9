' Splash form that closes on its timer tick or on a click and draws a one-pixel black border
' around itself. On load it shows a logo resource and, when the settings file names a language
' other than English, translates the form's text from a language file.
Imports System.Drawing
Imports System.Windows.Forms
Namespace GARDENOR
Public Class frmSplash
    Private wLanguage As cLanguage.CLanguage
    Public Sub New()
        wLanguage = New cLanguage.CLanguage
        InitializeComponent()
    End Sub
    Private Sub frmSplash_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim g As Graphics = e.Graphics
        ' The size is one less than the form's so the right and bottom border lines stay inside
        ' the visible area.
        Dim r As Rectangle = New Rectangle(0, 0, Me.Width - 1, Me.Height - 1)
        g.DrawRectangle(Pens.Black, r)
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Me.Close()
    End Sub

    Private Sub frmSplash_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Click
        Me.Close()
    End Sub

    Private Sub frmSplash_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        PictureBox2.Image = CType(My.Resources.ResourceManager.GetObject("syledor.de logo 102 erase.gif"), System.Drawing.Bitmap)
        ' The settings file is named after the executable, so app.exe reads SettingsPath\app.ini.
        Dim appSettings As New cSettings(RaldeFen.frmMain.SettingsPath & "\" & System.IO.Path.GetFileNameWithoutExtension(System.Windows.Forms.Application.ExecutablePath) & ".ini")
        wLanguage = New cLanguage.CLanguage
        Dim language As String = appSettings.ReadString("Options", "Language", String.Empty)
        ' An empty setting or "English" in any letter case keeps the designer text untranslated.
        If (language <> String.Empty) And (language.ToLower <> "english") Then
            ' The language file sits beside the executable, so "German" loads German.lng from that
            ' folder.
            wLanguage.LanguageFile = (System.IO.Path.GetDirectoryName(System.Windows.Forms.Application.ExecutablePath) & "\" & language & ".lng")
            wLanguage.Translate(Me)
        End If
    End Sub
End Class
End Namespace
