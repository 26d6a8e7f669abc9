Imports System.IO
Imports Settings

Namespace RaldeFen
''' <summary>
''' The transfer that does not go over the serial link: the machine is reached through two folders
''' that its settings file names, as a network share or DNC folder is, Options/RecPath (receive)
''' and Options/SendPath (send). Mount lists the programs in the receive folder and copies the one
''' chosen into the caller's temp file; PrepareExport copies the file to send into the send folder.
''' </summary>
Public Class ExportForm
	Private m_Language As New Language.Language
	Private m_RecPath As String
	Private m_SendPath As String
	Private m_Extension As String
	''' <summary>
	''' The settings key of the folder in use, written back by SaveSettings.
	''' </summary>
	Private m_FolderKey As String = String.Empty
	''' <summary>
	''' Set by Mount only, so a non-empty value means the dialog receives.
	''' </summary>
	Private m_TempFile As String = String.Empty
	Private m_SourceFile As String = String.Empty

	''' <summary>
	''' Reads the machine's folders from iniPath. Without that file there is nothing to transfer
	''' to or from, and DialogResult is Abort before the form is ever shown.
	''' </summary>
	Public Sub New(ByVal iniPath As String, ByVal settings As Ini)
		InitializeComponent()
		If Not File.Exists(iniPath) Then
			Me.DialogResult = DialogResult.Abort
			Return
		End If
		Dim machine As New Ini(iniPath)
		m_RecPath = machine.ReadString("Options", "RecPath", String.Empty)
		m_SendPath = machine.ReadString("Options", "SendPath", String.Empty)
		m_Extension = machine.ReadString("Options", ac.oe(-1020360453), String.Empty)
	End Sub

	''' <summary>
	''' Translates the dialog with the language file the program settings name (Options/Language,
	''' as the main window reads it). An empty name keeps the built-in texts.
	''' </summary>
	Public Sub LoadSettings(ByVal settings As Ini)
		Dim languageFileName As String = settings.ReadString("Options", "Language", String.Empty)
		If languageFileName <> String.Empty Then
			m_Language.LanguageFile = Path.Combine(Path.GetDirectoryName(Application.ExecutablePath), languageFileName & ".lng")
			m_Language.Translate(Me)
		End If
	End Sub

	''' <summary>
	''' Writes the folder in use back to the machine settings, since the browse button may have
	''' changed it.
	''' </summary>
	Public Sub SaveSettings(ByVal settings As Ini)
		If m_FolderKey <> String.Empty Then settings.WriteString("Options", m_FolderKey, txtFolder.Text)
	End Sub

	''' <summary>
	''' Prepares a receive into tempFile. False, after a message, when the receive folder does not
	''' exist.
	''' </summary>
	Public Function Mount(ByVal tempFile As String, ByVal caption As String) As Boolean
		m_TempFile = tempFile
		Me.Text = caption
		txtName.ReadOnly = True
		Return OpenFolder("RecPath", m_RecPath)
	End Function

	''' <summary>
	''' Prepares the send of sourceFile under the name of fileName. False, after a message, when
	''' the send folder does not exist.
	''' </summary>
	Public Function PrepareExport(ByVal sourceFile As String, ByVal fileName As String) As Boolean
		m_SourceFile = sourceFile
		Me.Text = m_Language.GetText("EXPORT_CAPTION", "Send to machine")
		chkNewName.Visible = False
		txtName.Text = Path.GetFileName(fileName)
		Return OpenFolder("SendPath", m_SendPath)
	End Function

	''' <summary>
	''' The received program's name without its extension, as the file name box of frmInfo takes it.
	''' </summary>
	Public Function GetFileName() As String
		Return txtName.Text
	End Function

	''' <summary>
	''' True when the user asked for a new name instead of the program's own.
	''' </summary>
	Public Function NeedsNewName() As Boolean
		Return chkNewName.Checked
	End Function

	Private Function OpenFolder(ByVal key As String, ByVal folder As String) As Boolean
		m_FolderKey = key
		If String.IsNullOrEmpty(folder) OrElse Not Directory.Exists(folder) Then
			MsgBox(String.Format(m_Language.GetText("EXPORT_NOFOLDER", "The folder '{0}' (machine setting Options/{1}) does not exist."), folder, key), MsgBoxStyle.Exclamation)
			Return False
		End If
		txtFolder.Text = folder
		FillList()
		Return True
	End Function

	Private Sub FillList()
		lstFiles.Items.Clear()
		' A receive lists only the machine's programs, the files with its Extension (given as
		' "cnc", ".cnc" or "*.cnc"); a send shows everything already in the folder.
		Dim pattern As String = "*"
		If m_TempFile <> String.Empty Then pattern = "*." & m_Extension.TrimStart("*"c, "."c)
		For Each f As String In Directory.GetFiles(txtFolder.Text, pattern)
			lstFiles.Items.Add(Path.GetFileName(f)).SubItems.Add(File.GetLastWriteTime(f).ToString)
		Next
	End Sub

	Private Sub lstFiles_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lstFiles.SelectedIndexChanged
		If m_TempFile = String.Empty Then Return
		If lstFiles.SelectedItems.Count = 0 Then
			txtName.Text = String.Empty
		Else
			txtName.Text = Path.GetFileNameWithoutExtension(lstFiles.SelectedItems(0).Text)
		End If
	End Sub

	Private Sub txtName_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtName.TextChanged
		btnOK.Enabled = txtName.Text <> String.Empty
	End Sub

	Private Sub btnBrowse_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBrowse.Click
		Dim fdlg As New FolderBrowserDialog
		fdlg.SelectedPath = txtFolder.Text
		If fdlg.ShowDialog = DialogResult.OK Then
			txtFolder.Text = fdlg.SelectedPath
			FillList()
		End If
	End Sub

	Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
		Try
			If m_TempFile <> String.Empty Then
				File.Copy(Path.Combine(txtFolder.Text, lstFiles.SelectedItems(0).Text), m_TempFile, True)
			Else
				Dim target As String = Path.Combine(txtFolder.Text, txtName.Text)
				If File.Exists(target) AndAlso MsgBox(String.Format(m_Language.GetText("OverwriteExist", "{0} already exist.Do you want to overwrite it?"), txtName.Text), MsgBoxStyle.YesNo Or MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Return
				File.Copy(m_SourceFile, target, True)
			End If
		Catch ex As Exception
			MessageBox.Show(ex.Message, m_Language.GetText("M_EXCEPT_CAPTION", "Error"), MessageBoxButtons.OK, MessageBoxIcon.Error)
			Return
		End Try
		' A modal dialog closes on the result; the modeless one that ProcessFile waits for must be
		' closed.
		Me.DialogResult = DialogResult.OK
		If Not Me.Modal Then Me.Close()
	End Sub

	Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
		Me.Close()
	End Sub
End Class
End Namespace
