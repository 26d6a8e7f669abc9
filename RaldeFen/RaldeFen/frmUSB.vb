' Dialog that lists removable drives and copies one file or one whole folder onto the chosen
' drive. The caller sets Settings before showing it, because Load reads the language from it, and
' sets Filename or Directory; Filename wins if both are set. Usbtype is only read in Load to
' choose the caption, label and button texts. Load fills ComboBox1.Items and m_USBItem in the same
' order, and the owner-drawn combo looks items up in m_USBItem by index, so the two lists must
' stay in step.
Imports DevComponents.DotNetBar

Namespace RaldeFen
Public Class frmUSB
	Private m_Language As New Language.Language
	Private m_Usbtype As eUsbType = eUsbType.Copy
	Private m_Filename As String = String.Empty
	Private m_Directory As String = String.Empty
	Private m_Settings As Global.Settings.Ini = Nothing

#Region "UsbDriveItem"
	''' <summary>
	''' One combo entry: slot 0 of m_ListEntry holds the display text and slot 1 the drive root.
	''' ToString returns the display text, so the combo shows it even without owner drawing.
	''' </summary>
	Private NotInheritable Class UsbDriveItem
		''' <summary>
		''' Upper bound 1, so two elements: 0 is the menu text, 1 is the drive root such as "E:\".
		''' </summary>
		Private m_ListEntry(1) As String
		Private m_Thumbnail As New System.Drawing.Bitmap(128, 128)

		Public Overrides Function ToString() As String
			Return Me.m_ListEntry(0)
		End Function

		Public Function GetMenuEntry() As String
			Return Me.m_ListEntry(0)
		End Function

		Public Sub SetMenuEntry(ByVal MenuEntry As String)
			Me.m_ListEntry(0) = MenuEntry
		End Sub

		Public Function GetDrive() As String
			Return Me.m_ListEntry(1)
		End Function

		Public Sub SetDriveEntry(ByVal DriveEntry As String)
			Me.m_ListEntry(1) = DriveEntry
		End Sub

		Public Function GetThumbnail() As System.Drawing.Bitmap
			Return Me.m_Thumbnail
		End Function

		Public Sub SetThumbnail(ByVal Thumbnail As System.Drawing.Bitmap)
			Me.m_Thumbnail = Thumbnail
		End Sub
	End Class
#End Region
	''' <summary>
	''' Parallel to ComboBox1.Items; DrawItem reads the entry at e.Index from here.
	''' </summary>
	Private m_USBItem As New List(Of UsbDriveItem)

#Region "Enum eUsbType"
	Enum eUsbType
		Copy = 0
		Open = 1
	End Enum
#End Region

#Region "Property Usbtype"
	Property Usbtype() As eUsbType
		Get
			Return Me.m_Usbtype
		End Get
		Set(ByVal Value As eUsbType)
			Me.m_Usbtype = Value
		End Set
	End Property
#End Region
#Region "Property Filename"
	Property Filename() As String
		Get
			Return Me.m_Filename
		End Get
		Set(ByVal Value As String)
			Me.m_Filename = Value
		End Set
	End Property
#End Region
#Region "Property Directory"
	Property Directory() As String
		Get
			Return Me.m_Directory
		End Get
		Set(ByVal Value As String)
			Me.m_Directory = Value
		End Set
	End Property
#End Region

	''' <summary>
	''' Appends a backslash unless one is already there: "E:" gives "E:\", while "E:\" stays
	''' unchanged. An empty string becomes "\".
	''' </summary>
	Private Function SlashCheck(ByVal Text As String) As String
		If Microsoft.VisualBasic.Right(Text, 1) <> "\" Then
			Text += "\"
		End If
		Return Text
	End Function

	''' <summary>
	''' Null or empty gives an empty string; otherwise one trailing backslash is removed if the path
	''' is longer than one character. "E:\" gives "E:", but "\" stays "\".
	''' </summary>
	Private Function RemoveLastDirectorySeparatorChar(ByVal path As String) As String
		If String.IsNullOrEmpty(path) Then
			Return String.Empty
		ElseIf path.EndsWith("\") AndAlso path.Length > 1 Then
			Return path.Substring(0, path.Length - 1)
		Else
			Return path
		End If
	End Function

	''' <summary>
	''' Write-only; Load reads it without a null check, so it must be set before the form is shown.
	''' </summary>
	WriteOnly Property Settings() As Global.Settings.Ini
		Set(value As Global.Settings.Ini)
			m_Settings = value
		End Set
	End Property
	''' <summary>
	''' Ermittelt alle gemounteten USB-Laufwerke.
	''' </summary>
	Private Sub frmUSB_Load(ByVal Sender As Object, ByVal e As EventArgs) Handles MyBase.Load
		' Language
		Dim languageFileName As String = m_Settings.ReadString("Options", "Language", String.Empty)
		If languageFileName <> String.Empty And languageFileName.ToLower() <> "english" Then
			m_Language.LanguageFile = IO.Path.GetDirectoryName(System.Windows.Forms.Application.ExecutablePath) & "\" & languageFileName & ".lng"
			m_Language.Translate(Me)
		End If
		' Laufwerke auflisten
		For Each nDrive As System.IO.DriveInfo In System.IO.DriveInfo.GetDrives
			Dim sVolumeLabel As String
			' Only drives reported as Removable are listed; fixed, network and optical drives are
			' skipped.
			If nDrive.DriveType = IO.DriveType.Removable Then
				' Reading VolumeLabel can throw, for example on a drive that is not ready; falling
				' back to Nothing lets the entry be built from IsReady instead.
				Try
					sVolumeLabel = nDrive.VolumeLabel
				Catch
					sVolumeLabel = Nothing
				End Try
				Dim USB As New UsbDriveItem
				' With label "STICK" the entry is "E: [STICK]"; an empty label still gives "E:
				' []". Without a label it is "E:" when ready and "E: (not ready)" otherwise.
				If sVolumeLabel IsNot Nothing Then
					USB.SetMenuEntry(RemoveLastDirectorySeparatorChar(nDrive.ToString) & " [" & sVolumeLabel & "]")
				Else
					If nDrive.IsReady Then
						USB.SetMenuEntry(RemoveLastDirectorySeparatorChar(nDrive.ToString))
					Else
						USB.SetMenuEntry(RemoveLastDirectorySeparatorChar(nDrive.ToString) & " " & m_Language.GetText("NOTREADY", "(not ready)"))
					End If

				End If
				' The drive root keeps its backslash ("E:\") and becomes the base of the copy
				' target.
				USB.SetDriveEntry(nDrive.ToString)
				' Bild hinzufügen
				USB.SetThumbnail(Resources2.GetBitmapResource28())
				ComboBox1.Items.Add(USB)
				m_USBItem.Add(USB)
			End If
		Next
		' Selects the first drive when any were found; with none, the copy button is disabled so
		' ButtonX2_Click never casts a missing SelectedItem.
		If ComboBox1.SelectedIndex = -1 AndAlso ComboBox1.Items.Count > 0 Then
			ComboBox1.SelectedIndex = 0
		Else
			ButtonX2.Enabled = False
		End If

		Select Case Me.m_Usbtype
			Case eUsbType.Copy
				Me.Text = m_Language.GetText("IC_COPY_CAPTION", "Copy to USB")
				LabelX1.Text = m_Language.GetText("IC_COPY_ENTRY", "Please chose your USB drive for which the files will be copied.")
				ButtonX2.Text = m_Language.GetText("COPY", "&Copy")
			Case eUsbType.Open
				Me.Text = m_Language.GetText("IC_OPEN_CAPTION", "Open from USB")
				LabelX1.Text = m_Language.GetText("IC_OPEN_ENTRY", "Please chose your USB drive from which the files should be opened.")
				ButtonX2.Text = m_Language.GetText("OPEN", "Open")
		End Select
	End Sub

	Private Sub ButtonX2_Click(ByVal Sender As Object, ByVal e As EventArgs) Handles ButtonX2.Click
		' If both Filename and Directory are empty, the click does nothing and the dialog stays
		' open.
		If Not String.IsNullOrEmpty(Me.m_Filename) Then

			Dim p As String = DirectCast(ComboBox1.SelectedItem, frmUSB.UsbDriveItem).GetDrive
			' Only the file name is kept, so "C:\Reports\a.pdf" goes to "E:\a.pdf".
			p = SlashCheck(p) & System.IO.Path.GetFileName(Me.m_Filename)
			Try
				' AllDialogs shows the shell progress and overwrite prompts, and ThrowException
				' turns a user cancel into an exception, which is then shown and closes the
				' dialog.
				My.Computer.FileSystem.CopyFile(Me.m_Filename, p, FileIO.UIOption.AllDialogs, FileIO.UICancelOption.ThrowException)
			Catch ex As Exception
				MessageBox.Show(ex.Message, m_Language.GetText("M_EXCEPT_CAPTION", "Error"), MessageBoxButtons.OK, MessageBoxIcon.Error)
				Me.Close()
				Return
			End Try
			MessageBox.Show(String.Format(m_Language.GetText("M_SAVED_REPORT", "Report file {0} succsessfully saved to {1}."), Me.Filename, p), m_Language.GetText("M_OK_CAPTION", "Copy to USB"), MessageBoxButtons.OK, MessageBoxIcon.Information)
			Me.Close()
		ElseIf Not String.IsNullOrEmpty(Me.m_Directory) Then

			Dim p As String = DirectCast(ComboBox1.SelectedItem, frmUSB.UsbDriveItem).GetDrive
			' GetFileName gives the last folder name, so "C:\Data\Run1" is copied to "E:\Run1"; a
			' source ending in a backslash yields an empty name and the drive root as the target.
			p = SlashCheck(p) & System.IO.Path.GetFileName(Me.m_Directory)
			Try
				My.Computer.FileSystem.CopyDirectory(Me.m_Directory, p, FileIO.UIOption.AllDialogs, FileIO.UICancelOption.ThrowException)

			Catch ex As Exception
				MessageBox.Show(ex.Message, m_Language.GetText("M_EXCEPT_CAPTION", "Error"), MessageBoxButtons.OK, MessageBoxIcon.Error)
				Me.Close()
				Return
			End Try
			MessageBox.Show(String.Format(m_Language.GetText("M_SAVEDIR_REPORT", "Report folder {0} succsessfully saved to {1}."), Me.Directory, p), m_Language.GetText("M_OK_CAPTION", "Copy to USB"), MessageBoxButtons.OK, MessageBoxIcon.Information)
			Me.Close()
		End If
	End Sub

	''' <summary>
	''' Every item is first painted in highlight colours, then overpainted in white with normal text
	''' when it lacks focus. Text starts at twice the thumbnail width, so 256 px for the default
	''' 128-px bitmap.
	''' </summary>
	Private Sub ComboBox1_DrawItem(ByVal Sender As Object, ByVal e As DrawItemEventArgs) Handles ComboBox1.DrawItem
		' An index of -1 means there is no item to draw, such as an empty edit area.
		If Not e.Index = -1 Then
			Dim sf As StringFormat = New StringFormat
			sf.Alignment = StringAlignment.Near
			sf.LineAlignment = StringAlignment.Center
			e.Graphics.FillRectangle(SystemBrushes.HotTrack, e.Bounds)
			e.Graphics.DrawString(Me.m_USBItem.Item(e.Index).GetMenuEntry, ComboBox1.Font, SystemBrushes.HighlightText, New RectangleF(Me.m_USBItem.Item(e.Index).GetThumbnail.Width * 2, e.Bounds.Y, e.Bounds.Width - Me.m_USBItem.Item(e.Index).GetThumbnail.Width * 2, e.Bounds.Height), sf)
			e.Graphics.DrawImage(Me.m_USBItem.Item(e.Index).GetThumbnail, New Point(e.Bounds.X, e.Bounds.Y))
			If (e.State And DrawItemState.Focus) = 0 Then
				e.Graphics.FillRectangle(Brushes.White, e.Bounds)
				e.Graphics.DrawString(Me.m_USBItem.Item(e.Index).GetMenuEntry, ComboBox1.Font, SystemBrushes.WindowText, New RectangleF(Me.m_USBItem.Item(e.Index).GetThumbnail.Width * 2, e.Bounds.Y, e.Bounds.Width - Me.m_USBItem.Item(e.Index).GetThumbnail.Width * 2, e.Bounds.Height), sf)
				e.Graphics.DrawImage(Me.m_USBItem.Item(e.Index).GetThumbnail, New Point(e.Bounds.X, e.Bounds.Y))
			End If
		End If
	End Sub

	''' <summary>
	''' Closes without copying anything.
	''' </summary>
	Private Sub ButtonX1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
		Me.Close()
	End Sub
End Class
End Namespace
