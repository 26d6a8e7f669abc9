Imports DevComponents.DotNetBar.Controls
Imports Language
Imports Settings

Namespace RaldeFen
Public Class frmBrowse
    Dim translator As New Language.Language
    ''' <summary>
    ''' Assign this before the form loads, because frmBrowse_Load reads the language option from it.
    ''' </summary>
    Public WriteOnly Property Settings() As Settings.Ini
        Set(ByVal value As Settings.Ini)
            settingsIni = value
        End Set
    End Property

    Private _filename As String
    Private _path As String
    Private settingsIni As Ini = Nothing
    Public Property Path() As String
        Get
            ' Refreshes _path from the list, so the caller gets the folder the user navigated to
            ' rather than the value it last set.
            _path = FileList.CurrentPath()
            Return _path
        End Get
        Set(ByVal value As String)
            _path = value
            ' Loads the folder at once, and frmBrowse_Load loads _path again when the form opens.
            FileList.LoadFolder(_path)
        End Set
    End Property

    Public Property Filename() As String
        Get
            ' Holds whatever the caller set until the user picks or types a name, after which it
            ' is a full path ending in ".flm".
            Return _filename
        End Get
        Set(ByVal value As String)
            _filename = value
            FileList.SetFileMask(_filename)
        End Set
    End Property

    Private Sub FileList_Activation(ByVal fileName As String) Handles FileList.Activation

        ' OK starts disabled; picking a file or typing a name enables it.
        OkButton.Enabled = True
        FileNameTextBox.Text = System.IO.Path.GetFileNameWithoutExtension(fileName)
        ' The extension is stripped and ".flm" re-added, so picking "a.flm" in folder C:\Films
        ' gives the text "a" and _filename "C:\Films\a.flm".
        _filename = FileList.CurrentPath() + "\" + FileNameTextBox.Text + ".flm"

    End Sub

    Private Sub FileList_FileListMouse(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles FileList.FileListMouse

        ' Reuses the OK logic, including the replace prompt, and passes Nothing for the event
        ' args, which OkButton_Click never reads.
        OkButton_Click(sender, Nothing)

    End Sub

    Private Sub OkButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OkButton.Click

        _filename = FileList.CurrentPath() + "\" + FileNameTextBox.Text + ".flm"
        ' If the user answers No, DialogResult stays unset and the dialog stays open for another
        ' name.
        If System.IO.File.Exists(FileList.CurrentPath() + "\" + FileNameTextBox.Text + ".flm") Then
            If MsgBox(String.Format(translator.GetText("ConfirmReplace", "'{0}' exist do you want to replace it?"), FileNameTextBox.Text), MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                DialogResult = System.Windows.Forms.DialogResult.OK
            End If
        Else
            DialogResult = System.Windows.Forms.DialogResult.OK
        End If

    End Sub

    Private Sub FileNameTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FileNameTextBox.TextChanged

        OkButton.Enabled = True
        ' Filters the list down to files matching the typed name.
        FileList.SetFileMask(FileNameTextBox.Text + ".flm")
        _filename = FileList.CurrentPath() + "\" + FileNameTextBox.Text + ".flm"

    End Sub

    Private Sub frmBrowse_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim languageFile As String = settingsIni.ReadString("Options", "Language", String.Empty)
        ' Translates only when a language other than English is configured, reading "<exe
        ' folder>\<name>.lng".
        If languageFile <> String.Empty And languageFile.ToLower <> "english" Then translator.LanguageFile = System.IO.Path.GetDirectoryName(Application.ExecutablePath) + "\" + languageFile + ".lng" : translator.Translate(Me)
        ' The extension and mask are set before the folder loads so the first listing is already
        ' filtered.
        FileList.SetFileExtension(".flm")
        FileList.SetFileMask(_filename)
        FileList.LoadFolder(_path)
        FileList.SetDoubleClickActivation(True)

    End Sub

End Class
End Namespace
