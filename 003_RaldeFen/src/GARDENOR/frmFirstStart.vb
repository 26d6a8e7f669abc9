Imports System.IO

Namespace GARDENOR
Public Class frmFirstStart

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        My.Forms.MainForm.Settings.WriteString("options", "language", cmbLanguage.Text)
        My.Forms.MainForm.CurrentMachine.WriteString("options", "PreviewLanguage", cmbPreviewLanguage.Text)
        My.Forms.MainForm.CurrentMachine.WriteBool("options", "isInch", chkInch.Checked)
        Me.Close()

    End Sub

    Private Function SelectComboItem(ByRef combo As ComboBox, value As String) As Boolean
        For Each item As String In combo.Items
            ' Matching ignores case so a stored value finds its item. Without a match, the
            ' selection stays unchanged.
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
        ' A listing error is swallowed and the list stays empty.
        Try
            For Each file As String In Directory.GetFiles(Path.GetDirectoryName(Application.ExecutablePath), "LANGUAGE_FILE_PATTERN")
                cmbLanguage.Items.Add(Path.GetFileNameWithoutExtension(file))
            Next
        Catch ex As Exception
        End Try
        cmbPreviewLanguage.Items.Clear()
        Try
            For Each file As String In Directory.GetFiles(Path.GetDirectoryName(Application.ExecutablePath), "PREVIEW_LANGUAGE_FILE_PATTERN")
                ' The extension keeps its leading dot, so Mid starts at 2 and capitalises the next
                ' letter: ".rus" becomes "Rus".
                cmbPreviewLanguage.Items.Add(Mid(Path.GetExtension(file), 2, 1).ToUpper() & Mid(Path.GetExtension(file), 3))
            Next
        Catch ex As Exception
        End Try
        language = My.Forms.MainForm.Settings.ReadString("options", "language", "DEFAULT_LANGUAGE")
        previewLanguage = My.Forms.MainForm.CurrentMachine.ReadString("options", "PreviewLanguage", "DEFAULT_LANGUAGE")
        isInch = My.Forms.MainForm.CurrentMachine.ReadBool("options", "isInch", False)
        ' This must run after both lists are filled, or there are no items to match.
        SelectComboItem(cmbLanguage, language)
        SelectComboItem(cmbPreviewLanguage, previewLanguage)
        chkInch.Checked = isInch
    End Sub
End Class
End Namespace
