' Lets the user pick a machine type from a combo box and returns the choice as a
' LocalizedText.MachineType value. ShowDialog2 shows the form modally and then maps the combo's
' text to that value. On load, a language-file name is read from a per-executable settings file,
' and the form's controls are translated.
Imports System.IO
Imports System.Resources
Imports GARDENOR.cLanguage

Namespace GARDENOR
Public Class frmSelectMazak

    Private Sub cmbMachineType_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbMachineType.SelectedIndexChanged
        ' Any change of selection enables OK, and nothing here disables it again.
        btnOK.Enabled = True
    End Sub

    ''' <summary>
    ''' Compares against the same strings the designer adds as items, so both must change together.
    ''' The first item gives Model1, the second MPLUS, and anything else Unknown.
    ''' </summary>
    Private Function GetMachineType() As Integer
        If cmbMachineType.Text = ac.oe(-1020393189) Then
            Return LocalizedText.MachineType.Model1
        ElseIf cmbMachineType.Text = ac.oe(-1020393152) Then
            Return LocalizedText.MachineType.MPLUS
        Else
            Return LocalizedText.MachineType.Unknown
        End If
    End Function

    Public Function ShowDialog2() As Integer
        Me.ShowDialog()
        ' The type is read from the combo text after the dialog closes, whatever result ShowDialog
        ' returned.
        Return GetMachineType()
    End Function

    Public Shared Function SettingsPath() As String
        ' Appending the executable's name without extension gives each executable its own folder
        ' under common application data.
        Return Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) + ac.oe(-1020388232) + Path.GetFileNameWithoutExtension(Application.ExecutablePath)
    End Function

    Private Sub frmSelectMazak_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' The settings file sits in that folder and is also named after the executable.
        Dim oCSettings As New cSettings(SettingsPath() + ac.oe(-1020388232) + Path.GetFileNameWithoutExtension(Application.ExecutablePath) + ac.oe(-1020365980))
        ' The language file is looked up beside the executable, with its name taken from the
        ' settings.
        Dim oCLanguage As New cLanguage.CLanguage With {
            .LanguageFile = Path.GetDirectoryName(Application.ExecutablePath) + ac.oe(-1020388232) + oCSettings.ReadString(ac.oe(-1020368039), ac.oe(-1020367705), String.Empty) + ac.oe(-1020367740),
            .Unicode = True
        }
        oCLanguage.Translate(Me, Me)
    End Sub

End Class
End Namespace
