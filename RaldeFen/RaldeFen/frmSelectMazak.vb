' Lets the user pick a machine by name from a combo box and turns the pick into a machine-type
' code. ShowDialog2 shows the form modally, then maps the selected text. On load, the form's text
' is translated using a language file chosen in the program's ini settings.
Option Strict On
Option Explicit On

Imports System
Imports System.IO
Imports System.Resources

Namespace RaldeFen
Public Class frmSelectMazak

    Private Sub cmbMazak_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MachineComboBox.SelectedIndexChanged
        OkButton.Enabled = True
    End Sub

    ''' <summary>
    ''' Matches the exact display text, so any other text, including empty, yields Unknown.
    ''' </summary>
    Private Function mazakvalue() As Integer
        If MachineComboBox.Text = "Mazak (Classic)" Then
            Return LocalizedText.MachineType.Model1
        ElseIf MachineComboBox.Text = "Mazak Mill Plus" Then
            Return LocalizedText.MachineType.MPLUS
        Else
            Return LocalizedText.MachineType.Unknown
        End If
    End Function

    Public Function ShowDialog2() As Integer
        ' The code is read after the dialog closes, whichever way it was closed.
        Me.ShowDialog()
        Return mazakvalue()
    End Function

    Public Shared Function SettingsPath() As String
        SettingsPath = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\" & System.IO.Path.GetFileNameWithoutExtension(Application.ExecutablePath)
    End Function

    Private Sub Form_Language(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim settingsIni As New Settings.Ini(frmMain.SettingsPath() & "\" & System.IO.Path.GetFileNameWithoutExtension(Application.ExecutablePath) & ".ini")
        Dim translator As New Language.Language
        ' The language file sits beside the executable; an absent Options/Language key leaves only
        ' ".lng".
        translator.LanguageFile = System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\" & settingsIni.ReadString("Options", "Language", String.Empty) & ".lng"
        translator.Unicode = True
        translator.Translate(Me, Me)
    End Sub
End Class
End Namespace
