Option Strict On
Option Explicit On

Imports GARDENOR.cLanguage

Namespace GARDENOR
''' <summary>
''' Lets the user pick or type an entry name in a folder list filtered to .xml files. After a
''' selection or any typing, _filename holds the folder, the name and ".xml" joined as a full path.
''' </summary>
Public Class frmBrowse
    Private lang As New cLanguage.CLanguage

    Private _path As String
    Private _filename As String

    Public Property Path() As String
        Get
            ' Re-reads the list's current folder, so navigation done inside the list is reflected.
            _path = mazFileList.CurrentPath
            Return _path
        End Get
        Set(ByVal value As String)
            _path = value
            mazFileList.LoadFolder(_path)
        End Set
    End Property

    Public Property Filename() As String
        Get
            Return _filename
        End Get
        Set(ByVal value As String)
            _filename = value
            ' The assigned value also becomes the list's file mask.
            mazFileList.SetFileMask(_filename)
        End Set
    End Property

    Private Sub selectItem(ByVal fName As String) Handles mazFileList.Activation
        btnSelect.Enabled = True

        ' Setting Text raises txtFilename_TextChanged, which narrows the mask and builds _filename
        ' the same way. For example, selecting "rose.xml" puts "rose" in the box.
        txtFilename.Text = System.IO.Path.GetFileNameWithoutExtension(fName)

        _filename = mazFileList.CurrentPath & "\" & txtFilename.Text & ".xml"
    End Sub

    Private Sub mazFileList_ItemDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles mazFileList.FileListMouse
        ' The click handler ignores both arguments, so passing Nothing is harmless.
        Button1_Click(sender, Nothing)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        If System.IO.File.Exists(mazFileList.CurrentPath & "\" & txtFilename.Text & ".xml") Then
            If MsgBox(String.Format(lang.GetText("MSG_OVERWRITE_EXISTING_ENTRY", "The entry '{0}' already exists. Overwrite it?"), txtFilename.Text), MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                DialogResult = Windows.Forms.DialogResult.OK
            Else
                ' Declining leaves DialogResult unset, so the form stays open.
                Exit Sub
            End If
        Else
            ' Setting DialogResult closes a form shown with ShowDialog and returns OK.
            DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub txtFilename_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFilename.TextChanged
        btnSelect.Enabled = True
        mazFileList.SetFileMask(txtFilename.Text & ".xml")

        _filename = mazFileList.CurrentPath & "\" & txtFilename.Text & ".xml"
    End Sub

    Private Sub frmBrowse_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim GARDENORLanguage As String = New Global.Settings.Ini(RaldeFen.frmMain.SettingsPath() & "\" & IO.Path.GetFileNameWithoutExtension(Application.ExecutablePath) & ".ini").ReadString("Options", "Language", String.Empty)
        ' An empty value or "english" in any case keeps the built-in texts.
        If GARDENORLanguage <> String.Empty And GARDENORLanguage.ToLower <> "english" Then
            lang.LanguageFile = System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\" & GARDENORLanguage & ".lng"
            lang.Translate(Me)
        End If

        ' Reapplies the values given through Path and Filename before the form was shown, with the
        ' .xml extension set first.
        mazFileList.SetFileExtension(".xml")
        mazFileList.SetFileMask(_filename)
        mazFileList.LoadFolder(_path)
        mazFileList.SetDoubleClickActivation(True)
    End Sub
End Class
End Namespace
