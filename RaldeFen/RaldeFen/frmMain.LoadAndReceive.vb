' Handles the main window's startup and the receiving of files from a machine. On load it checks
' the licence and sets Program.ShowSplash, opens the application INI and an empty machine INI, and
' applies a translation when one is chosen. It then restores the view options and window geometry
' and checks for updates. Machine selection reloads _machineSettings from the settings folder and
' re-roots the explorer tree. The receive buttons route either to ReceiveToFile or to
' ReceiveFromFolder. ReceiveFromFolder mounts data into a temp file through ExportForm, names it,
' confirms the target in frmInfo, moves or copies the file there, and refreshes the file list.
Imports System.IO
Imports System.Text
Imports DevComponents.DotNetBar
Imports ExpTreeLib
Imports Settings

Namespace RaldeFen
Partial Public Class frmMain
    Inherits Office2007RibbonForm

    Private Declare Ansi Function SendMessageA Lib "User32.dll" (ByVal hWnd As IntPtr, ByVal wMsg As UInteger, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr

    ''' <summary>
    ''' Create view, change path
    ''' </summary>
    Private Sub ReceiveFromFolder(ByVal e As Boolean)
        Dim infoDialog As frmInfo
        Dim tempFile As String
        Dim receiveForm As ExportForm
        Dim receivedName As String

        ' The configured machine type comes from the current machine's INI and falls back to
        ' Unknown when the key is absent.
        Dim configuredType As LocalizedText.MachineType = LocalizedText.GetMachineType(_machineSettings.ReadString(StringResolver.Resolve(1285868246), StringResolver.Resolve(1285870032), "Unknown"))

        ' Or evaluates both sides. Receiving is refused with a message when the type is unknown or
        ' the Options value is empty, before any form or temp file is created.
        If configuredType = LocalizedText.MachineType.Unknown Or _machineSettings.ReadString("Options", ac.oe(-1020360453), String.Empty) = String.Empty Then
            MsgBox(_language.GetText(68, 0), MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        receiveForm = New ExportForm(_machineSettings.Path, _appSettings)
        receiveForm.LoadSettings(_appSettings)
        If Program.ShowSplash Then MsgBox("У меня нет настроек для подключения к серверу, до следующего обновления просмотр образов не работает, как скачаю новую версию, сделаю", MsgBoxStyle.Information)

        ' GetTempFileName creates an empty file and returns its path. Received data lands there,
        ' and the cleanup at the end of the method removes it on every path that reaches it.
        tempFile = Path.GetTempFileName

        ' A failed Mount or a cancelled dialog skips straight to cleanup, so nothing is written to
        ' the target folder.
        If receiveForm.Mount(tempFile, _language.GetText(22, 0)) Then
            If receiveForm.ShowDialog = DialogResult.OK Then
                receivedName = receiveForm.GetFileName()

                'Save current machine data, maybe updated
                receiveForm.SaveSettings(_machineSettings)

                ' The type detected from the received content is compared with the configured one.
                ' A mismatch only warns, and the receive continues.
                Dim receivedType As LocalizedText.MachineType = LocalizedText.DetectMachineType(tempFile)
                If configuredType <> receivedType Then MsgBox(_language.GetText(21, "Machine type " & LocalizedText.MachineTypeName(configuredType) & " differs from " & LocalizedText.MachineTypeName(receivedType) & "."), MsgBoxStyle.Exclamation, "Mazview")

                'Process creating new name
                If _machineSettings.Setting("Options/CreateSequence", True) AndAlso IsNumeric(receivedName) Then
                    ' CreateSequence strips a numeric name to its integer form, so "0042" becomes
                    ' "42".
                    receivedName = CStr(CLng(receivedName))
                End If
                If _machineSettings.Setting("Options/UseNowDate", True) AndAlso receiveForm.NeedsNewName() Then
                    receivedName = LocalizedText.GetNewNameForFile(SelectionComboBox.Text, Now)
                End If
                ' A new name requested with UseNowDate on takes today's date; an empty name is
                ' generated from the machine name and the fixed date.
                If receivedName = String.Empty Then receivedName = LocalizedText.GetNewNameForFile(SelectionComboBox.Text, New Date(1974, 1, 1))

                'Info
                infoDialog = New frmInfo
                ' frmInfo gets both settings objects and the temp path so it can read the received
                ' file and the machine options.
                infoDialog.Settings = _appSettings
                infoDialog.CurrentMachine = _machineSettings
                infoDialog.BrowseFileButton.Enabled = True
                infoDialog.TempFileName = tempFile
                ' Without a licence the name and folder boxes get fixed text and are disabled.
                If Program.ShowSplash Then
                    infoDialog.FileNameBox.Text = "NEVER WORK"
                    infoDialog.DirectoryBox.Text = "NEVER WORK"

                    infoDialog.FileNameBox.Enabled = False
                    infoDialog.DirectoryBox.Enabled = False
                Else
                    infoDialog.FileNameBox.Text = receivedName
                    infoDialog.DirectoryBox.Text = ExplorerTree.SelectPath
                End If
                infoDialog.ExtensionBox.Text = FileLen(tempFile).ToString
                infoDialog.SizeBox.Text = File.GetLastWriteTime(tempFile).ToString
                infoDialog.Text &= _language.GetText(22, 0)
                ' The export settings are written to the machine INI a second time here, after the
                ' dialog values were filled in.
                receiveForm.SaveSettings(_machineSettings)

                ' UpdateInfo runs after every field is set, so it sees the final name, folder and
                ' temp file.
                infoDialog.UpdateInfo()

                If infoDialog.ShowDialog = DialogResult.OK Then
                    Try
                        ' With RenameOnMoveImages on, the temp file is moved to the target;
                        ' otherwise it is copied with overwrite. In both cases the old target is
                        ' deleted first and the program name box text becomes the file comment.
                        If _machineSettings.Setting("Options/RenameOnMoveImages", True) Then
                            ' If CanOverwrite refuses, an error is shown and the temp file stays
                            ' in place, to be removed by the cleanup below.
                            If LocalizedText.CanOverwrite(infoDialog.Filename, 5) Then
                                File.Delete(infoDialog.Filename)
                                File.Move(tempFile, infoDialog.Filename)
                                LocalizedText.SetFileComment(infoDialog.Filename, infoDialog.ProgramNameBox.Text)
                            Else
                                MsgBox(_language.GetText(23, 0), MsgBoxStyle.Critical)
                            End If
                        Else
                            File.Delete(infoDialog.Filename)
                            File.Copy(tempFile, infoDialog.Filename, True)
                            LocalizedText.SetFileComment(infoDialog.Filename, infoDialog.ProgramNameBox.Text)
                        End If
                    Catch ex As Exception
                        ' Any I/O failure is only reported; the list refresh below still runs.
                        MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                    End Try

                    InteractiveControl.Focus()
                    ' The path is compared case-insensitively. AddFile is called only when the
                    ' file was saved into the folder currently shown.
                    If InteractiveControl.CurrentPath().ToLower = Path.GetDirectoryName(infoDialog.Filename).ToLower Then InteractiveControl.AddFile(infoDialog.Filename)
                    InteractiveControl.SortList()
                    ' Selects the newly saved file by name in the list after sorting.
                    InteractiveControl.CurrentFile(Path.GetFileName(infoDialog.Filename))
                End If
            End If
        End If

        'Cleaning
        Try
            ' After a move the temp file is already gone, hence the existence check.
            If File.Exists(tempFile) Then File.Delete(tempFile)
        Catch
            ' If the temp file cannot be deleted, its path is added to Program.OpenForms instead
            ' of raising an error.
            Program.OpenForms.Add(tempFile)
        End Try
        ' The export form is disposed on every path that reaches the end, including a cancelled or
        ' failed mount.
        receiveForm.Dispose()
    End Sub

    ''' <summary>
    ''' Four controls share this handler. While _isBusy is set, a receive is refused with a message.
    ''' </summary>
    Private Sub OnLaunchClick(ByVal sender As Object, ByVal e As EventArgs) Handles DeleteMenuItem.Click, SecondaryButton.Click, NewButtonItem.Click, MenuItemNinth.Click
        If _isBusy Then
            MsgBox(_language.GetText(31, 2), MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' With Terminate set, the file goes through ReceiveToFile instead of the dialogs in
        ' ReceiveFromFolder.
        If _machineSettings.ReadBool("Options", "Terminate", False) Then
            ' ReceiveToFile is given the currently selected machine name.
            ReceiveToFile(SelectionComboBox.Text, False)
        Else
            Me.ReceiveFromFolder(False)
        End If
    End Sub


    ''' <summary>
    ''' Обработка горячих кнопок и просто кнопок 
    ''' </summary>
    Private Sub HandleShortcutKeys(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F4
                ' F4 focuses the machine combo and toggles its drop-down, but only when the combo
                ' is not already focused, so it does not override the combo's own F4 handling.
                If SelectionComboBox.Focused = False Then
                    SelectionComboBox.Focus()
                    SelectionComboBox.DroppedDown = Not SelectionComboBox.DroppedDown
                End If

            Case Keys.F5
                InteractiveControl.RefreshList(False)
        End Select

        If e.KeyCode = Keys.F5 Then
            InteractiveControl.RefreshList(False)
        End If

        ' Keys.Menu is the Alt key; each press shows or hides the classic menu strip.
        If e.KeyCode = Keys.Menu Then
            MenuStripMain.Visible = Not MenuStripMain.Visible
        End If

        ' F12 toggles the sixth button and its container together. The ribbon bar is then
        ' recalculated so its layout matches.
        If e.KeyCode = Keys.F12 Then
            ButtonItemSixth.Visible = Not ButtonItemSixth.Visible
            ContainerSixth.Visible = Not ContainerSixth.Visible

            'Это для обновления интерфейза 
            ViewRibbonBar.RecalcLayout()
        End If
    End Sub

    ''' <summary>
    ''' Редактирование настроек
    ''' </summary>
    Private Sub OnSettingsClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonItemSecond.Click, MenuItemSecond.Click
        Dim settingsDialog As New GARDENOR.frmSettings
        ' The settings dialog opens on the machine currently selected in the combo.
        settingsDialog.SelectedMachine = SelectionComboBox.Text
        settingsDialog.ShowDialog()

        'Refresh the options
        ' The screen saved through its own copies of the settings files, so they are read again.
        _appSettings.Load()
        ' Reload order matters: the application INI first, then the settings file list, then the
        ' selected machine's INI. LoadMachineSettings reuses this handler's sender and arguments.
        Me.LoadSettingsFiles()
        LoadMachineSettings(sender, e)
    End Sub

    ''' <summary>
    ''' Returns the bitwise XOR of the two codes; used by the licence checks below.
    ''' </summary>
    Private Function XorValues(ByVal Code1 As Integer, ByVal Code2 As Integer) As Integer
        Dim result As Integer
        result = Code1 Xor Code2
        Return result
    End Function

    Private Function IsLicenseValid(ByVal ProductID As Integer) As Boolean
        Dim newlic As New License.Lic
        Dim HDD_DIG As Integer
        Dim Lnum As Integer
        Dim OK As Boolean
        HDD_DIG = newlic.GetHash
        Lnum = newlic.CheckWebLicIsOk(104)
        ' The licence counts as valid only when the web licence number XOR the local hash equals
        ' this fixed constant.
        If XorValues(Lnum, HDD_DIG) = 1435701633 Then
            OK = True
        Else
            OK = False
        End If
        Return OK
    End Function

    Private Function VerifyLicense(ByVal ProductID As Integer) As Boolean
        Dim newlic As New License.Lic
        Dim HDD_DIG As Integer
        Dim Lnum As Integer

        HDD_DIG = newlic.GetHash
        Lnum = newlic.CheckWebLicIsOk(104)

        ' Performs the same hash and web-number comparison as IsLicenseValid, written as a single
        ' expression.
        Return XorValues(Lnum, HDD_DIG) = 1435701633
    End Function

    Private Sub OnMainLoad(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        'Create splash
        Dim spl As New frmSplash

        ' When an exit was already requested, the form closes before any settings or licence work
        ' is done.
        If _exitRequested Then
            Application.Exit()
            Close()
            Exit Sub
        End If

        Dim lic As New License.Lic

        'Delete machine.ini file
        Try
            ' A Machine.ini beside the executable is removed at every start, and any failure to
            ' delete it is ignored.
            If File.Exists(Path.GetDirectoryName(Application.ExecutablePath) & "\Machine.ini") Then File.Delete(Path.GetDirectoryName(Application.ExecutablePath) & "\Machine.ini")
        Catch ex As Exception

        End Try

        ' q holds the user name and t the licence text. Both appear in the splash and in the panel
        ' caption.
        Dim q As String = New String(Chr(0), 255)
        Dim t As String = New String(Chr(0), 255)

        If IsLicenseValid(104) Then
            q = License.Lic.GetUserName(104)
            t = License.Lic.GetLicenseNumber(104)
            ' Keeps t up to and including the first "}", so "ABC}xyz" becomes "ABC}". With no "}",
            ' InStr gives 0 and t becomes empty.
            t = Mid(t, 1, InStr(t, "}"))
            ' ShowSplash is False only with a valid licence. When it is True, ReceiveFromFolder shows a
            ' notice and fills the name and folder boxes with fixed text and disables them.
            Program.ShowSplash = False
        Else
            q = "Неизвестный пользователь"
            t = "Нет лицензии"
            Program.ShowSplash = True
        End If

        ' The splash is shown only for a licensed user; its timer is still enabled further down in
        ' every case.
        If Program.ShowSplash = False Then
            spl.ProductLabel.Text = q
            spl.VersionLabel.Text = t
            spl.Show()
        End If

        'Set global settings
        _appSettings = New Ini(SettingsPath() & "\" & Path.GetFileNameWithoutExtension(Application.ExecutablePath) & ".ini")
        ' The machine INI stays without a path until LoadMachineSettings assigns one for the
        ' selected machine.
        _machineSettings = New Ini()

        InteractiveControl.SetShowCheckBoxes(True)
        InteractiveControl.ContextMenuStrip = TreeContextMenu

        Dim LangFile As String = _appSettings.ReadString("Options", "Language", String.Empty)
        LangFile = MapLanguageCode(LangFile)
        ' The normalised language name is written back, so a stored "@english" is saved as
        ' "english".
        _appSettings.WriteString("Options", "Language", LangFile)

        ' A translation is loaded only for a non-empty name. It reads <name>.lng from the
        ' executable's folder and translates the form, its context menus, the file converter and
        ' the ribbon's system texts.
        If LangFile <> String.Empty And LangFile.ToLower <> "@russian" Then
            _language.LanguageFile = Path.GetDirectoryName(Application.ExecutablePath) & "\" & _appSettings.ReadString("Options", "Language", String.Empty) & ".lng"
            _language.Unicode = True

            'Lang
            _language.Translate(Me, Me)
            _language.Translate(TreeContextMenu, Me)
            _language.Translate(ContextMenuMain, Me)
            _language.Translate(ContextMenuSecond, Me)

            _fileConverter.LanguageFile(Path.GetDirectoryName(Application.ExecutablePath) & "\" & _appSettings.ReadString("Options", "Language", String.Empty) & ".lng")
            Me.MainRibbon.SystemText.MaximizeRibbonText = _language.GetText(143, 0, 147)
            Me.MainRibbon.SystemText.MinimizeRibbonText = _language.GetText(143, 1, 11)
            Me.MainRibbon.SystemText.QatAddItemText = _language.GetText(143, 2, 16)
            Me.MainRibbon.SystemText.QatCustomizeMenuLabel = _language.GetText(143, 3, 8)
            Me.MainRibbon.SystemText.QatCustomizeText = _language.GetText(143, 4, 8)
            Me.MainRibbon.SystemText.QatDialogAddButton = _language.GetText(143, 5, 27)
            Me.MainRibbon.SystemText.QatDialogCancelButton = _language.GetText(143, 6, 18)
            Me.MainRibbon.SystemText.QatDialogCaption = _language.GetText(143, 7, 8)
            Me.MainRibbon.SystemText.QatDialogCategoriesLabel = _language.GetText(143, 8, 22)
            Me.MainRibbon.SystemText.QatDialogOkButton = _language.GetText(143, 9, 5)
            Me.MainRibbon.SystemText.QatDialogPlacementCheckbox = _language.GetText(143, 10, String.Empty)
            Me.MainRibbon.SystemText.QatDialogRemoveButton = _language.GetText(143, 11, 11)
            Me.MainRibbon.SystemText.QatPlaceAboveRibbonText = _language.GetText(143, 12, 23)
            Me.MainRibbon.SystemText.QatPlaceBelowRibbonText = _language.GetText(143, 13, 67)
            Me.MainRibbon.SystemText.QatRemoveItemText = _language.GetText(143, 14, 16)
            Me.HomeTabItem.Text = _language.GetText(143, 15, 5)
            Me.RibbonTabMain.Text = _language.GetText(143, 16, 34)
        End If

        'Reset window caption
        PanelMain.Text = _language.GetText(189, 0)
        ' The caption ends with the user name and licence text, for example "Title - Unknown user
        ' (No licence)".
        PanelMain.Text &= " - " & q & " (" & t & ")"

        'Load settings
        LoadSettingsFiles()

        'ブラウザ設定
        _appSettings.LoadSetting("MainForm", SelectionComboBox)
        _appSettings.LoadSetting("MainForm.SaveBrowser", MenuItemSixth)
        _appSettings.LoadSetting("MainForm.ViewBrowser", MenuItemFifth)

        'シンク設定
        CheckBoxFirst.Checked = MenuItemFifth.Checked
        CheckBoxSecond.Checked = MenuItemSixth.Checked

        'Сайдбар
        CheckBoxThird.Checked = _appSettings.ReadBool("Options", "Visible", True)
        InteractiveControl.SetShowHidden(CheckBoxThird.Checked)

        'Путь
        InteractiveControl.SetShowPath(MenuItemFifth.Checked)

        ' The side panel is collapsed whenever the SaveBrowser menu item is unchecked.
        If MenuItemSixth.Checked Then
            SideSplitter.Panel2Collapsed = False
        Else
            SideSplitter.Panel2Collapsed = True
        End If

        PrimaryButton.Enabled = False
        SecondaryButton.Enabled = True

        ' With no saved machine, the first one is selected. Changing SelectedIndex raises
        ' SelectedIndexChanged, which runs LoadMachineSettings.
        If SelectionComboBox.Text = String.Empty AndAlso SelectionComboBox.Items.Count > 0 Then SelectionComboBox.SelectedIndex = 0

        ' Saved geometry is applied only when both stored width and height are at least 100. A
        ' stored width of 80 keeps the default size and position.
        If Not (_appSettings.ReadInteger("WindowState", "DivWidth", Me.Width) < 100 Or
            _appSettings.ReadInteger("WindowState", "DivHeight", Me.Height) < 100) Then

            Me.Left = _appSettings.ReadInteger("WindowState", "Left", Me.Left)
            Me.Top = _appSettings.ReadInteger("WindowState", "Top", Me.Top)
            Me.Width = _appSettings.ReadInteger("WindowState", "DivWidth", Me.Width)
            Me.Height = _appSettings.ReadInteger("WindowState", "DivHeight", Me.Height)

            If _appSettings.ReadBool("WindowState", "Zoomed", False) Then Me.WindowState = FormWindowState.Maximized
        End If

        spl.SplashTimer.Enabled = True

        ' Display program version
        Dim VersionInfo As FileVersionInfo = FileVersionInfo.GetVersionInfo(Application.ExecutablePath)
        Me.Text = "Mazview " & VersionInfo.FileVersion

        ' A file passed on the command line opens its folder in the tree and selects the file in
        ' the list.
        If Environment.GetCommandLineArgs.Length > 1 Then
            ExplorerTree.SelectPath = Path.GetDirectoryName(Environment.GetCommandLineArgs(1))
            InteractiveControl.CurrentFile(Path.GetFileName(Environment.GetCommandLineArgs(1)))
            InteractiveControl.Focus()
        End If

        If _appSettings.ReadBool("Options", "AutoCheckUpdate", True) Then
            Dim FileName As String = Path.GetDirectoryName(Application.ExecutablePath) & "\Mount5Gl.upd"
            If File.Exists(FileName) Then
                Dim fi As New FileInfo(FileName)
                ' The update notice file is shown only when its length differs from the stored
                ' LastUpdate. Storing the new length afterwards keeps the same file from being
                ' shown again.
                If _appSettings.ReadInteger("Options", "LastUpdate", 0) <> fi.Length Then
                    Dim upd As New frmUpdate
                    upd.Settings = _appSettings
                    upd.LoadFile(FileName)
                    upd.Owner = Me
                    upd.Show(Me)
                    _appSettings.WriteInteger("Options", "LastUpdate", CInt(fi.Length))
                End If
            End If
        End If

        ' Layouts are recalculated after translation and option changes so the ribbon re-measures
        ' its items.
        HomeRibbonBar.RecalcLayout()
        ToolsRibbonBar.RecalcLayout()

        ButtonItemFourth.RecalcSize()
        RibbonBarMain.RecalcLayout()
        ViewRibbonBar.RecalcLayout()
        RibbonBarSecond.RecalcLayout()

        Cursor = Cursors.Default
        CheckForUpdates()
    End Sub

    ''' <summary>
    ''' The update server's current version text, which the update check and ProgressForm ask; the
    ''' setting UPDATE_URL (an environment variable) points it elsewhere.
    ''' </summary>
    Friend Shared ReadOnly Property UpdateAddress As String
        Get
            Return If(Environment.GetEnvironmentVariable("UPDATE_URL"), "https://updates.example/cm.txt")
        End Get
    End Property

    Private Sub CheckForUpdates()
        Try
            'Update version string
            System.Net.ServicePointManager.Expect100Continue = True
            Dim w As New System.Net.WebClient
            Dim url As String = UpdateAddress

            w.Encoding = Encoding.UTF8
            Dim data As String = w.DownloadString(url)

            ' An empty reply is treated as no information and leaves the button unchanged.
            If String.IsNullOrEmpty(data) Then Exit Sub

            ' Any difference between the trimmed file version and the reply, not only a newer one,
            ' switches the update button's image.
            If Trim(FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion) <> Trim(data) Then
                ButtonItemFourth.Image = Resources2.GetBitmapResource25()
            End If
        Catch ex As Exception
            ' Network and parsing failures are only written to the console, so startup is never
            ' interrupted.
            Console.WriteLine(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Maps the "@" language codes to file names; any other value, including empty, passes through
    ''' unchanged.
    ''' </summary>
    Private Function MapLanguageCode(ByVal lng As String) As String
        Dim result As String

        Select Case lng
            Case "@english"
                result = "english"
            Case "@english-default"
                result = "english"
            Case "@russian"
                result = "russian"
            Case Else
                result = lng
        End Select

        Return result
    End Function

    ''' <summary>
    ''' Reads the first four bytes and picks an encoding by byte-order mark, defaulting to ASCII.
    ''' The UTF-32 little-endian test must precede the UTF-16 one, because both marks start with FF
    ''' FE.
    ''' </summary>
    Public Shared Function GetEncoding(ByVal filename As String) As Encoding
        Dim bom = New Byte(3) {}

        Using file = New FileStream(filename, FileMode.Open, FileAccess.Read)
            file.Read(bom, 0, 4)
        End Using

        If bom(0) = &H2B AndAlso bom(1) = &H2F AndAlso bom(2) = &H76 Then Return Encoding.UTF7
        If bom(0) = &HEF AndAlso bom(1) = &HBB AndAlso bom(2) = &HBF Then Return Encoding.UTF8
        If bom(0) = &HFF AndAlso bom(1) = &HFE AndAlso bom(2) = 0 AndAlso bom(3) = 0 Then Return Encoding.UTF32
        If bom(0) = &HFF AndAlso bom(1) = &HFE Then Return Encoding.Unicode
        If bom(0) = &HFE AndAlso bom(1) = &HFF Then Return Encoding.BigEndianUnicode
        If bom(0) = 0 AndAlso bom(1) = 0 AndAlso bom(2) = &HFE AndAlso bom(3) = &HFF Then Return New UTF32Encoding(True, True)
        Return Encoding.ASCII
    End Function

    ''' <summary>
    ''' Загрузка данных для текущего аппарата
    ''' </summary>
    Private Sub LoadMachineSettings(ByVal sender As Object, ByVal e As EventArgs) Handles SelectionComboBox.SelectedIndexChanged
        Dim s As New Stopwatch
        s.Start()

        ' DoEvents lets the wait cursor appear before the settings load blocks the UI thread.
        Me.UseWaitCursor = True
        Application.DoEvents()

        ' Each machine has its own INI named after the combo text in the settings folder. The
        ' selection itself is saved to the application INI right away.
        _machineSettings.Path = SettingsPath() & "\" & SelectionComboBox.Text & ".ini"
        _machineSettings.Load()
        _appSettings.SaveSetting("MainForm", SelectionComboBox)

        Try
            ' The tree root comes from RootPath, defaulting to "0:\"; CurrentPath then selects the
            ' folder inside it.
            Dim rootItem As New CShItem(_machineSettings.ReadString("Options", "RootPath", "0:\"))
            Dim currentPath As String = _machineSettings.ReadString("Options", "CurrentPath", String.Empty)

            'SaveBrowser
            ExplorerTree.RootItem = rootItem
            ExplorerTree.SelectPath = currentPath.ToString

            InteractiveControl.SetShowHidden(_machineSettings.ReadString("Options", "FilesysHidden", "False"))
            InteractiveControl.SetSortColumn(_machineSettings.ReadString("Options", "SortColumn", "Name"))

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Me.UseWaitCursor = False
            Exit Sub
        End Try

        InteractiveControl.RefreshList(False)

        UpdateMenuState()
        ExplorerTree.Cursor = Cursors.Default
        Me.UseWaitCursor = False

        s.Stop()
    End Sub

    ''' <summary>
    ''' Update buttons for ribbon bar
    ''' </summary>
    Private Sub UpdateButtonsState(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ItemListView.MouseUp
        ' PrimaryButton is enabled only while the list has a selection, and this is re-evaluated
        ' on each mouse-up.
        If ItemListView.SelectedIndices.Count > 0 Then
            PrimaryButton.Enabled = True
            Exit Sub
        End If
        PrimaryButton.Enabled = False
    End Sub

#Region "Ribbon Bar Events"

    ''' <summary>
    ''' Ribbon Tab "Файл"
    ''' </summary>
    Private Sub OnExitClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        If MsgBox("Do you want to quit?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Quit") = MsgBoxResult.Yes Then Me.Close()
    End Sub

#End Region


    ''' <summary>
    ''' Правый клик по списку аппаратов 
    ''' </summary>
    Private Sub OnViewModeClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles InteractiveControl.FileListMouse
        ' OnClickDb chooses the file list mouse action: 0 shows properties, 1 views the file, 2
        ' (the default) transfers it. Other numbers do nothing, and a non-numeric value makes
        ' Convert.ToInt32 throw.
        Select Case System.Convert.ToInt32(_appSettings.ReadString("Options", "OnClickDb", "2"))
            Case 0
                ShowFileProperties(sender, e)
            Case 1
                ViewSelectedFile(sender, e)
            Case 2
                OnTransferClicked(sender, e)
        End Select
    End Sub

#Region "View menu"

    ''' <summary>
    ''' The menu item and the check box share this toggle. The new state is persisted, and the side
    ''' panel collapses when it is off.
    ''' </summary>
    Private Sub OnTogglePanelClick(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItemSixth.Click, CheckBoxSecond.Click
        MenuItemSixth.Checked = Not MenuItemSixth.Checked
        _appSettings.SaveSetting("MainForm.SaveBrowser", MenuItemSixth)

        If MenuItemSixth.Checked Then
            SideSplitter.Panel2Collapsed = False
        Else
            SideSplitter.Panel2Collapsed = True
        End If
    End Sub

    ''' <summary>
    ''' Toggles the path display, persists it under MainForm.ViewBrowser and applies it to the file
    ''' list at once.
    ''' </summary>
    Private Sub OnToggleOptionClick(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItemFifth.Click, CheckBoxFirst.Click
        MenuItemFifth.Checked = Not Me.MenuItemFifth.Checked
        _appSettings.SaveSetting("MainForm.ViewBrowser", MenuItemFifth)
        InteractiveControl.SetShowPath(MenuItemFifth.Checked)
    End Sub

    Private Sub OnAboutClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItemThird.Click, MenuItemFourteenth.Click
        My.Forms.frmAbout.ShowDialog()
    End Sub

#End Region

End Class
End Namespace
