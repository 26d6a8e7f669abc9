' First-start form that lists the language files next to the executable, preselects the saved
' choices from two INI files, and writes the user's choices back when OK is clicked.
Imports System.IO

Namespace GARDENOR
Public Class frmFirstStart
    Private AppSettings As New Global.Settings.Ini(RaldeFen.frmMain.SettingsPath() & "\" & Path.GetFileNameWithoutExtension(Application.ExecutablePath) & ".ini")
    ''' <summary>
    ''' Relies on field initializers running in declaration order, because this file's name is read
    ''' from AppSettings, which must already exist.
    ''' </summary>
    Private CurrentMachine As New Global.Settings.Ini(RaldeFen.frmMain.SettingsPath() & "\" & AppSettings.ReadString("Settings", "MainForm", String.Empty) & ".ini")

    ''' <summary>
    ''' The interface language goes to the application INI, while preview language and inch mode go
    ''' to the INI that the MainForm setting names.
    ''' </summary>
    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        AppSettings.WriteString("options", "language", cmbLanguage.Text)
        CurrentMachine.WriteString("Settings", "Preview.Language", cmbPreviewLanguage.Text)
        CurrentMachine.WriteBool("Settings", "Preview.Inch", chkInch.Checked)
        Me.Close()

    End Sub

    ''' <summary>
    ''' Compares case-insensitively via ToUpper and selects the first match; on no match it returns
    ''' False and leaves the current selection unchanged.
    ''' </summary>
    Private Function SelectComboItem(ByRef combo As ComboBox, value As String) As Boolean
        For Each item As String In combo.Items
            If item.ToUpper() = value.ToUpper() Then
                combo.SelectedItem = item
                Return True
            End If
        Next
        Return False
    End Function

    Private Sub frmFirstStart_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cmbLanguage.Items.Clear()
        Dim language As String
        Dim previewLanguage As String
        Dim isInch As Boolean
        Try
            ' Any error while listing files is swallowed, so the combo may stay empty or partly
            ' filled.
            For Each file As String In Directory.GetFiles(Path.GetDirectoryName(Application.ExecutablePath), "*.lng")
                cmbLanguage.Items.Add(Path.GetFileNameWithoutExtension(file))
            Next
        Catch ex As Exception
        End Try
        cmbPreviewLanguage.Items.Clear()
        Try
            For Each file As String In Directory.GetFiles(Path.GetDirectoryName(Application.ExecutablePath), "*.lng")
                cmbPreviewLanguage.Items.Add(Mid(Path.GetExtension(file), 2, 1).ToUpper() & Mid(Path.GetExtension(file), 3))
            Next
        Catch ex As Exception
        End Try
        ' If the stored or default value matches no listed item, that combo is left without a
        ' selection.
        language = AppSettings.ReadString("options", "language", "DEFAULT_LANGUAGE")
        previewLanguage = CurrentMachine.ReadString("Settings", "Preview.Language", "DEFAULT_LANGUAGE")
        isInch = CurrentMachine.ReadBool("Settings", "Preview.Inch", False)
        SelectComboItem(cmbLanguage, language)
        SelectComboItem(cmbPreviewLanguage, previewLanguage)
        chkInch.Checked = isInch
    End Sub
End Class
End Namespace
