#Region " Imports "

Imports System.IO

#End Region

Namespace GARDENOR
Partial Public Class frmMain
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

#Region " File list and information "

    Private Sub FillList(ByVal filename As String)
        Dim arrName(), arrAttributes(), arrSize(), arrFileTime(), arrRatio() As String
        Dim DetectedFormat As FormatType = FormatType.NoFormat
        ' GetTempFileName creates the file on disk, so the cleanup at the end runs whether or not
        ' the info view is on.
        Dim tmpPath As String = IO.Path.GetTempFileName
        Dim Extension As String
        lvFiles.Items.Clear()

        If btnArchiveInfo.Checked = True Then

            ' Each array starts with one slot. The loop below reads all five at the same index, so
            ' they must keep the length of arrName.
            arrName = New String(0) {}
            arrAttributes = New String(0) {}
            arrSize = New String(0) {}
            arrFileTime = New String(0) {}
            arrRatio = New String(0) {}
            ExtractToTemp(filename, tmpPath)

            ' Detection falls back in order: the selected file name, then the content of the temp
            ' copy, then the default format of the current machine. The first result other than
            ' NoFormat is used.
            DetectedFormat = DetectFileFormat(RibbonBar.GetFullFileName())
            If DetectedFormat = FormatType.NoFormat Then DetectedFormat = DetectFileTypeByArchive(tmpPath)
            If DetectedFormat = FormatType.NoFormat Then DetectedFormat = DetectFileFormat(CurrentMachine.ReadString(StringPool.Decode(-1020368039), StringPool.Decode(-1020370502), StringPool.Decode(-1020392754)))
            ' The lister gets the current language file before listing, so its column texts match
            ' the interface. This is skipped when no translator exists.
            If Translator IsNot Nothing Then ArchiveLister.SetLanguageFile(Translator.GetLanguageFile())
            ArchiveLister.GetFileList(tmpPath, DetectedFormat, arrName, arrAttributes, arrSize, arrFileTime, arrRatio)
            Extension = System.IO.Path.GetExtension(filename)
            ' For this one extension, the attribute column of the first row is replaced by a
            ' preview of the temp copy.
            If Extension = StringPool.Decode(-1020395177) Then arrAttributes(0) = PreviewBin(tmpPath, FormatType.NoFormat)
            lvFiles.Items.Clear()
            For i As Integer = 0 To arrName.Length - 1
                Dim newlvwItem As ListViewItem = lvFiles.Items.Add(arrName(i))
                newlvwItem.SubItems.Add(arrAttributes(i))
                newlvwItem.SubItems.Add(arrSize(i))
                newlvwItem.SubItems.Add(GetFileDateTimeString(arrFileTime(i), DetectedFormat))
                newlvwItem.SubItems.Add(arrRatio(i))
            Next
            ' SFX creation is offered only for 7z, RAR and Zip. Every other result, including
            ' NoFormat, disables it.
            If DetectedFormat = FormatType.SevenZip Or DetectedFormat = FormatType.Rar Or DetectedFormat = FormatType.Zip Then
                SFXCreationToolStripMenuItem.Enabled = True
            Else
                SFXCreationToolStripMenuItem.Enabled = False
            End If
        End If
        ' A failed delete, for example on a file still in use, is not fatal. The path is queued in
        ' CleanupList for later removal.
        Try
            If File.Exists(tmpPath) Then File.Delete(tmpPath)
        Catch ex As Exception
            CleanupList.Add(tmpPath)
        End Try
        UpdateUI()
    End Sub

#End Region

#Region " Open files "

    ''' <summary>
    ''' With a base path set for the machine, packages open in the offline view. Otherwise a temp
    ''' copy is checked and handed to the check dialog.
    ''' </summary>
    Private Sub OpenFile(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim basePath As String = CurrentMachine.ReadString(StringPool.Decode(-1020363186), StringPool.Decode(-1020363173), String.Empty)
        If basePath <> String.Empty Then
            ' The working path falls back to the base path when none is saved.
            Dim workingPath As String = Settings.ReadString(StringPool.Decode(-1020363186), StringPool.Decode(-1020362839), basePath)
            Dim NewOfflineView As New frmOfflineView(workingPath, basePath)
            NewOfflineView.ViewMode = frmOfflineView.ArchiveViewType.OfflineArchiving
            NewOfflineView.txtMachine.Text = cbFilename.Text
            NewOfflineView.txtPath.Text = basePath
            NewOfflineView.SelectFile(RibbonBar.GetSelectedFileName())
            NewOfflineView.ShowDialog()
        Else
            ' A machine without a recognisable default format cannot open packages. The user is
            ' warned and nothing else happens.
            Dim DetectedFormat As FormatType = DetectFileFormat(CurrentMachine.ReadString(StringPool.Decode(-1020368039), StringPool.Decode(-1020370502), StringPool.Decode(-1020392754)))
            If DetectedFormat = FormatType.NoFormat Then
                MsgBox(Translator.GetText(StringPool.Decode(-1020362829), StringPool.Decode(-1020362864)), MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            RibbonBar.GetSelectedFileName()
            Select Case GetFormatUsage(RibbonBar.GetSelectedFileName())
                ' Only usages that allow full opening pass. Extract-only, create-only, no-SFX and
                ' unsupported formats are rejected.
                Case UsageType.NoFormat, UsageType.NoSFXFormat, UsageType.ExtractOnly, UsageType.CreateOnly, UsageType.Unsupported
                    MsgBox(Translator.GetText(StringPool.Decode(-1020362994), StringPool.Decode(-1020362898)), MsgBoxStyle.Critical)
                    Exit Sub
                Case Else
                    'Demoversion
                    If Demo = True Then MsgBox(StringPool.Decode(-1020366684), MsgBoxStyle.Information)

                    Dim Check As New frmCheck(SettingsPath() & StringPool.Decode(-1020388232) & cbFilename.Text & StringPool.Decode(-1020366794))

                    If Check.DialogResult <> System.Windows.Forms.DialogResult.Abort Then
                        Dim bintmpFile As String = IO.Path.GetTempFileName
                        Dim FileName As String = RibbonBar.GetSelectedFileName()
                        ' In demo mode the selected file is always replaced by one fixed file in
                        ' the current folder, so only that file reaches the check dialog.
                        If Demo = True Then FileName = RibbonBar.GetFolder() & StringPool.Decode(-1020366847)
                        ' All work is done on the temp copy. The selected file is changed only
                        ' through ReplaceFile.
                        ExtractToTemp(FileName, bintmpFile)

                        'Testen, ob Datei geöffnet werden darf
                        If ArchiveLister.TestWorkFile(bintmpFile, DetectedFormat) = False Then
                            ' A failed test is not final: Yes goes on with the same temp copy, No
                            ' cancels the open.
                            If MsgBox(Translator.GetText(StringPool.Decode(-1020366831), StringPool.Decode(-1020366738)), MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then
                                Exit Sub
                            End If
                        End If
                        ' The dialog is shown only when ReplaceFile reports success.
                        If Check.ReplaceFile(bintmpFile, FileName) = True Then Check.ShowDialog()
                        Try
                            If File.Exists(bintmpFile) Then File.Delete(bintmpFile)
                        Catch ex As Exception
                            CleanupList.Add(bintmpFile)
                        End Try
                    End If
            End Select
        End If
    End Sub

#End Region

#Region " Archive file "

    ''' <summary>
    ''' A new archive is first built into a temp file. The target is replaced only after the info
    ''' dialog is confirmed with OK.
    ''' </summary>
    Private Sub ArchiveFile(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim basePath As String = CurrentMachine.ReadString(StringPool.Decode(-1020363186), StringPool.Decode(-1020363173), String.Empty)
        If basePath <> String.Empty Then
            Dim workingPath As String = Settings.ReadString(StringPool.Decode(-1020363186), StringPool.Decode(-1020362839), basePath)
            Dim NewOfflineView As New frmOfflineArchive(workingPath, basePath)
            ' After OK, the folder browser and ribbon move to the folder of the chosen file and
            ' its name goes into the edit box. An empty directory part leaves the folder
            ' unchanged.
            If NewOfflineView.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim SelectedPath As String = System.IO.Path.GetDirectoryName(NewOfflineView.GetFilename())
                If SelectedPath <> String.Empty Then FolderBrowser.SelectPath = SelectedPath
                If SelectedPath <> String.Empty Then RibbonBar.SetFolder(SelectedPath)
                RibbonBar.SetEditText(IO.Path.GetFileName(NewOfflineView.GetFilename()))
                Exit Sub
            End If
        Else
            ' In the web demo, archive creation is blocked completely.
            If DemoWeb Then
                MsgBox(Translator.GetText(StringPool.Decode(-1020366434), StringPool.Decode(-1020366343)), MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            Dim format As FormatType = DetectFileFormat(CurrentMachine.ReadString(StringPool.Decode(-1020368039), StringPool.Decode(-1020370502), StringPool.Decode(-1020392754)))
            ' Creation needs both a recognisable default format and a non-empty value in a second
            ' machine setting.
            If format = FormatType.NoFormat Or CurrentMachine.ReadString(StringPool.Decode(-1020368039), StringPool.Decode(-1020370552), String.Empty) = String.Empty Then
                MsgBox(Translator.GetText(StringPool.Decode(-1020362829), StringPool.Decode(-1020362864)), MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            Dim Check As New frmCheck(SettingsPath() & StringPool.Decode(-1020388232) & cbFilename.Text & StringPool.Decode(-1020366794))

            If Demo = True Then MsgBox(StringPool.Decode(-1020366553), MsgBoxStyle.Information)
            Dim tmpPath As String = IO.Path.GetTempFileName
            If Check.CreateNewArchive(tmpPath, Translator.GetText(StringPool.Decode(-1020366151), StringPool.Decode(-1020366201))) = True Then
                If Check.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Dim newInfo As frmInfo
                    Dim TextStr As String = Check.GetArchiveName()
                    Dim newFormat As FormatType = DetectFileTypeByArchive(tmpPath)
                    ' A mismatch between the expected and the produced format only warns. The new
                    ' archive is still offered for saving.
                    If format <> newFormat Then
                        MsgBox(Translator.GetText(StringPool.Decode(-1020366188), StringPool.Decode(-1020366102) & GetUseNameFromSFX(format) & StringPool.Decode(-1020366288) & GetUseNameFromSFX(newFormat) & StringPool.Decode(-1020366280)), MsgBoxStyle.Exclamation, StringPool.Decode(-1020366225))
                    End If
                    ' Numeric names are normalised through CLng, for example "0042" becomes "42".
                    If CurrentMachine.Setting(StringPool.Decode(-1020366211), True) AndAlso IsNumeric(TextStr) Then TextStr = CStr(CLng(TextStr))
                    ' A date-based name replaces the typed one when the setting and the dialog's
                    ' date option are both on. An empty name also falls back to it.
                    If CurrentMachine.Setting(StringPool.Decode(-1020366250), True) AndAlso Check.UseDate() Then TextStr = BuildArchiveName(cbFilename.Text, #1/1/1974#)
                    If TextStr = String.Empty Then TextStr = BuildArchiveName(cbFilename.Text, #1/1/1974#)
                    newInfo = New frmInfo
                    newInfo.btnInfo.Enabled = True
                    newInfo.TempFileName = tmpPath
                    ' In demo mode the name and path are fixed texts and locked, so the user
                    ' cannot choose the target.
                    If Demo Then
                        newInfo.txtFilename.Text = StringPool.Decode(-1020365909)
                        newInfo.txtPath.Text = StringPool.Decode(-1020365898)
                        newInfo.txtFilename.Enabled = False
                        newInfo.txtPath.Enabled = False
                    Else
                        newInfo.txtFilename.Text = TextStr
                        newInfo.txtPath.Text = FolderBrowser.SelectPath
                    End If
                    ' Size and date shown are those of the temp archive.
                    newInfo.txtOriginalSize.Text = FileLen(tmpPath).ToString
                    newInfo.txtOriginalDate.Text = File.GetLastWriteTime(tmpPath).ToString
                    With newInfo
                        .Text = .Text & Translator.GetText(StringPool.Decode(-1020366151), StringPool.Decode(-1020366201))
                        newInfo.UpdateInfo()
                        If newInfo.ShowDialog = Windows.Forms.DialogResult.OK Then
                            Try
                                ' With this setting on (default True), the old file must first be
                                ' removed through DeleteFileFromArchive. Only on success is the
                                ' target replaced, by moving the temp file, so nothing is left for
                                ' the cleanup below.
                                If CurrentMachine.Setting(StringPool.Decode(-1020365946), True) = True Then
                                    If DeleteFileFromArchive(newInfo.Filename, 5) = True Then
                                        File.Delete(newInfo.Filename)
                                        File.Move(tmpPath, newInfo.Filename)
                                        SetArchiveComment(newInfo.Filename, newInfo.txtPackageCmt.Text) '                                      Datei kommentieren o.ä.
                                    Else
                                        MsgBox(Translator.GetText(StringPool.Decode(-1020365930), StringPool.Decode(-1020365839)), MsgBoxStyle.Critical)
                                    End If
                                Else
                                    ' File.Delete does not fail when the target does not exist
                                    ' yet. The copy overwrites, and the temp file is removed in
                                    ' the cleanup below.
                                    File.Delete(newInfo.Filename)
                                    File.Copy(tmpPath, newInfo.Filename, True)
                                    SetArchiveComment(newInfo.Filename, newInfo.txtPackageCmt.Text) '                                      Datei kommentieren o.ä.
                                End If
                            Catch ex As Exception
                                ' Any failure while replacing is only reported. The refresh below
                                ' still runs.
                                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                            End Try
                            RibbonBar.Focus()
                            ' The archive is reloaded only when the new file lies in the folder
                            ' shown. The comparison ignores case.
                            If RibbonBar.GetFolder().ToLower = System.IO.Path.GetDirectoryName(newInfo.Filename).ToLower Then
                                RibbonBar.ReloadArchive(newInfo.Filename)
                            End If
                            RibbonBar.RefreshFolder()
                            RibbonBar.SetEditText(IO.Path.GetFileName(newInfo.Filename))
                        End If
                    End With
                End If
            End If
            Try
                If File.Exists(tmpPath) Then File.Delete(tmpPath)
            Catch ex As Exception
                CleanupList.Add(tmpPath)
            End Try
            ' Check is disposed on every path that reaches here. The early exits above return
            ' before it is created.
            Check.Dispose()
        End If

    End Sub

#End Region

#Region " Keys "

    Private Sub MainForm_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F4
                ' F4 only moves focus and toggles the drop-down when the box is not focused yet.
                If Not cbFilename.Focused Then
                    cbFilename.Focus()
                    cbFilename.DroppedDown = Not cbFilename.DroppedDown
                End If
            Case Keys.F5
                RibbonBar.RefreshFolder(False)
        End Select
        If e.KeyCode = Keys.F5 Then
            RibbonBar.RefreshFolder(False)
        End If
        ' Keys.Menu is the Alt key; it toggles the classic menu.
        If e.KeyCode = Keys.Menu Then
            mnuMain.Visible = Not mnuMain.Visible
        End If
        If e.KeyCode = Keys.F12 Then
            btnExpertTools.Visible = Not btnExpertTools.Visible
            SFXCreationToolStripMenuItem.Visible = Not SFXCreationToolStripMenuItem.Visible
            ' The ribbon strip must recalculate its layout to show or hide the toggled items.
            RibbonStrip1.RecalcLayout()
        End If
    End Sub

#End Region

#Region " Application settings "

    Private Sub ShowSettings(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim newEinstell As New frmSettings
        newEinstell.SelectedMachine = cbFilename.Text
        newEinstell.ShowDialog()
        ' FillMenu runs again after the dialog closes, so the menu reflects any settings changed
        ' there.
        FillMenu()
    End Sub

#End Region

#Region " First startup and main screen "

#Region " List Programs "


    Private Function XOR_function(ByVal a As Integer, ByVal b As Integer) As Integer
        Dim Output As Integer
        Output = a Xor b
        Return Output
    End Function
    ''' <summary>
    ''' Returns True only when the key value XOR the check value equals the fixed constant. Any
    ''' other result means demo mode during Load.
    ''' </summary>
    Private Function Check(ByVal key As Integer) As Boolean
        Dim checkValue As Integer = GetCheckValue()
        Dim keyValue As Integer = GetKeyValue(key)
        If XOR_function(keyValue, checkValue) = -2043475937 Then
            Return True
        Else
            Return False
        End If
    End Function

#End Region

    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Check1 As New frmSplash
        Try
            ' A file beside the executable is removed on every start. Failures are ignored so that
            ' loading goes on.
            If File.Exists(Path.GetDirectoryName(Application.ExecutablePath) & StringPool.Decode(-1020366033)) Then
                File.Delete(Path.GetDirectoryName(Application.ExecutablePath) & StringPool.Decode(-1020366033))
            End If
        Catch ex As Exception
        End Try

        Dim Registration As String, FileSize As String
        Registration = New String(Convert.ToChar(0), 255)
        FileSize = New String(Convert.ToChar(0), 255)
        If Check(54) Then
            ReadRegistrationName(Registration, 54)
            ' Mid up to InStr keeps the text up to and including the first marker character,
            ' cutting off the 255 NUL characters used as padding. If the marker is missing, InStr
            ' gives 0, Mid takes zero characters and the text becomes empty.
            Registration = Mid(Registration, 1, InStr(Registration, StringPool.Decode(-1020393486), CompareMethod.Binary))
            ReadRegistrationSize(FileSize, 54)
            FileSize = Mid(FileSize, 1, InStr(FileSize, StringPool.Decode(-1020393486), CompareMethod.Binary))
        Else
            ' When the check fails, fixed texts are shown and Demo is set. The splash is shown
            ' only for registered copies.
            Registration = StringPool.Decode(-1020366018)
            FileSize = StringPool.Decode(-1020366055)
            Demo = True
        End If
        If Demo = False Then
            Check1.registration.Text = Registration
            Check1.filesize.Text = FileSize
            Check1.Show()
        End If


        ' The settings file is named after the executable. CurrentMachine starts with an empty
        ' path until ChooseFolder assigns one.
        Settings = New cSettings(SettingsPath() & StringPool.Decode(-1020388232) & System.IO.Path.GetFileNameWithoutExtension(System.Windows.Forms.Application.ExecutablePath) & StringPool.Decode(-1020365980))
        CurrentMachine = New cSettings(String.Empty)
        Settings.SetType = 0

        RibbonBar.SetBrowseButtonCheckState(True)

        RibbonBar.ContextMenuStrip = mnuPopup
        Dim TmpLang As String = Settings.ReadString(StringPool.Decode(-1020368039), StringPool.Decode(-1020367705), String.Empty)
        ' Translation runs only when a language is saved and it is not the one excluded value.
        If TmpLang <> String.Empty And TmpLang.ToLower <> StringPool.Decode(-1020367690) Then
            Translator.LanguageFile = System.IO.Path.GetDirectoryName(Application.ExecutablePath) & StringPool.Decode(-1020388232) & Settings.ReadString(StringPool.Decode(-1020368039), StringPool.Decode(-1020367705), String.Empty) & StringPool.Decode(-1020367740)
            Translator.Unicode = True
            Translator.Translate(Me, Me)
            Translator.Translate(Me.mnuPopup, Me)
            Translator.Translate(Me.mnuEdit, Me)
            Translator.Translate(Me.mnuOpen, Me)
            ArchiveLister.SetLanguageFile(System.IO.Path.GetDirectoryName(Application.ExecutablePath) & StringPool.Decode(-1020388232) & Settings.ReadString(StringPool.Decode(-1020368039), StringPool.Decode(-1020367705), String.Empty) & StringPool.Decode(-1020367740))
            btnCreateArchive.Text = Translator.GetText(StringPool.Decode(-1020365969), StringPool.Decode(-1020365955), StringPool.Decode(-1020366004))
            RibbonControl.SystemText.MaximizeRibbonText = Translator.GetText(StringPool.Decode(-1020365969), StringPool.Decode(-1020365990), StringPool.Decode(-1020365645))
            RibbonControl.SystemText.MinimizeRibbonText = Translator.GetText(StringPool.Decode(-1020365969), StringPool.Decode(-1020365676), StringPool.Decode(-1020365587))
            RibbonControl.SystemText.QatAddItemText = Translator.GetText(StringPool.Decode(-1020365969), StringPool.Decode(-1020365618), StringPool.Decode(-1020365789))
            RibbonControl.SystemText.QatCustomizeMenuLabel = Translator.GetText(StringPool.Decode(-1020365969), StringPool.Decode(-1020365807), StringPool.Decode(-1020365715))
            RibbonControl.SystemText.QatCustomizeText = Translator.GetText(StringPool.Decode(-1020365969), StringPool.Decode(-1020365737), StringPool.Decode(-1020365715))
            RibbonControl.SystemText.QatDialogAddButton = Translator.GetText(StringPool.Decode(-1020365969), StringPool.Decode(-1020365394), StringPool.Decode(-1020365433))
            RibbonControl.SystemText.QatDialogCancelButton = Translator.GetText(StringPool.Decode(-1020365969), StringPool.Decode(-1020365414), StringPool.Decode(-1020367970))
            RibbonControl.SystemText.QatDialogCaption = Translator.GetText(StringPool.Decode(-1020365969), StringPool.Decode(-1020365322), StringPool.Decode(-1020365715))
            RibbonControl.SystemText.QatDialogCategoriesLabel = Translator.GetText(StringPool.Decode(-1020365969), StringPool.Decode(-1020365363), StringPool.Decode(-1020365524))
            RibbonControl.SystemText.QatDialogOkButton = Translator.GetText(StringPool.Decode(-1020365969), StringPool.Decode(-1020365560), StringPool.Decode(-1020368555))
            RibbonControl.SystemText.QatDialogPlacementCheckbox = Translator.GetText(StringPool.Decode(-1020365969), StringPool.Decode(-1020365472), String.Empty)
            RibbonControl.SystemText.QatDialogRemoveButton = Translator.GetText(StringPool.Decode(-1020365969), StringPool.Decode(-1020365503), StringPool.Decode(-1020365475))
            RibbonControl.SystemText.QatPlaceAboveRibbonText = Translator.GetText(StringPool.Decode(-1020365969), StringPool.Decode(-1020365141), StringPool.Decode(-1020365175))
            RibbonControl.SystemText.QatPlaceBelowRibbonText = Translator.GetText(StringPool.Decode(-1020365969), StringPool.Decode(-1020365111), StringPool.Decode(-1020365273))
            RibbonControl.SystemText.QatRemoveItemText = Translator.GetText(StringPool.Decode(-1020365969), StringPool.Decode(-1020365208), StringPool.Decode(-1020365248))
        End If


        pnlRegistration.Text = Translator.GetText(StringPool.Decode(-1020364881), StringPool.Decode(-1020364928))
        pnlRegistration.Text = pnlRegistration.Text & StringPool.Decode(-1020391597) & Registration & StringPool.Decode(-1020372984) & FileSize & StringPool.Decode(-1020392244)

        FillMenu()

        Settings.LoadSetting(StringPool.Decode(-1020364905), cbFilename)
        Settings.LoadSetting(StringPool.Decode(-1020364819), btnArchiveInfo)
        Settings.LoadSetting(StringPool.Decode(-1020364801), btnFavourites)

        ' Menu item and button mirror the states just loaded for btnFavourites and btnArchiveInfo.
        mnuArchiv.Checked = btnFavourites.Checked
        btnAddArchive.Checked = btnArchiveInfo.Checked
        btnShowFiles.Checked = Settings.ReadBool(StringPool.Decode(-1020368039), StringPool.Decode(-1020364846), True)

        RibbonBar.SetShowFiles(btnShowFiles.Checked)
        RibbonBar.SetAddPathToSaveText(btnFavourites.Checked)

        If btnArchiveInfo.Checked = True Then
            pnlList.Panel2Collapsed = False
        Else
            pnlList.Panel2Collapsed = True
        End If

        btnEditProgram.Enabled = False
        btnRemoveProgram.Enabled = True


        ' When nothing was restored and entries exist, the first machine is selected.
        If Me.cbFilename.Text = String.Empty AndAlso cbFilename.Items.Count > 0 Then Me.cbFilename.SelectedIndex = 0

        ' Saved geometry is applied only when both the saved width and the saved height are at
        ' least 100. Each read falls back to the current value, so missing keys still pass and the
        ' window keeps its present size and position.
        If Not (Settings.ReadInteger(StringPool.Decode(-1020365016), StringPool.Decode(-1020365003), Me.Width) < 100 Or Settings.ReadInteger(StringPool.Decode(-1020365016), StringPool.Decode(-1020365055), Me.Height) < 100) Then
            Me.Left = Settings.ReadInteger(StringPool.Decode(-1020365016), StringPool.Decode(-1020365042), Me.Left)
            Me.Top = Settings.ReadInteger(StringPool.Decode(-1020365016), StringPool.Decode(-1020365031), Me.Top)
            Me.Width = Settings.ReadInteger(StringPool.Decode(-1020365016), StringPool.Decode(-1020365003), Me.Width)
            Me.Height = Settings.ReadInteger(StringPool.Decode(-1020365016), StringPool.Decode(-1020365055), Me.Height)
            If Settings.ReadBool(StringPool.Decode(-1020365016), StringPool.Decode(-1020364957), False) = True Then
                Me.WindowState = FormWindowState.Maximized
            End If
        End If

        ' The splash timer is started even when the splash was not shown.
        Check1.SplashTimer.Enabled = True

        Dim progInfo As FileVersionInfo = FileVersionInfo.GetVersionInfo(Application.ExecutablePath)
        Me.Text = StringPool.Decode(-1020364941) & progInfo.FileVersion

        ' The first argument after the executable is taken as a file path. Its folder is selected
        ' and its name goes into the edit box.
        If Environment.GetCommandLineArgs.Length > 1 Then
            FolderBrowser.SelectPath = System.IO.Path.GetDirectoryName(Environment.GetCommandLineArgs(1))
            RibbonBar.SetEditText(System.IO.Path.GetFileName(Environment.GetCommandLineArgs(1)))
        End If

        ' The update note is shown once for each file size. The stored length is compared with the
        ' current one and overwritten after showing, so the note comes back only when the file's
        ' length changes.
        If Settings.ReadBool(StringPool.Decode(-1020368039), StringPool.Decode(-1020364989), True) = True Then
            Dim strPath As String = Path.GetDirectoryName(Application.ExecutablePath) & StringPool.Decode(-1020364968)
            If File.Exists(strPath) Then
                Dim copyInfo As New FileInfo(strPath)
                If Settings.ReadInteger(StringPool.Decode(-1020368039), StringPool.Decode(-1020360534), 0) <> copyInfo.Length Then
                    Dim updateForm As New frmUpdate
                    updateForm.LanguageBox.LoadFile(strPath)
                    updateForm.Owner = Me
                    updateForm.Show(Me)
                    Settings.WriteInteger(StringPool.Decode(-1020368039), StringPool.Decode(-1020360534), CInt(copyInfo.Length))
                End If
            End If
        End If
        ' Layout is recalculated last, after visibility, texts and size have changed.
        picPreview.RecalcLayout()
        Bar1.RecalcLayout()
        expTree.RecalcSize()
        Bar2.RecalcLayout()
        RibbonStrip1.RecalcLayout()
        Bar3.RecalcLayout()

        Me.Cursor = Cursors.Default

    End Sub

#End Region

#Region " Select folder "

    ''' <summary>
    ''' Switches CurrentMachine to the settings file of the machine in cbFilename and saves that
    ''' choice.
    ''' </summary>
    Private Sub ChooseFolder(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim newtimer As New Stopwatch
        newtimer.Start()
        Me.UseWaitCursor = True
        ' DoEvents lets the wait cursor appear before the slow loading starts.
        Application.DoEvents()

        'Desktop Settingsdatei laden
        CurrentMachine.Path = SettingsPath() & StringPool.Decode(-1020388232) & cbFilename.Text & StringPool.Decode(-1020366794)

        Settings.SaveSetting(StringPool.Decode(-1020364905), cbFilename, StringPool.Decode(-1020368039))

        ' Any failure while reading or applying these paths ends the switch. The cursor is reset
        ' and the folder is not refreshed.
        Try
            Dim RootFolder As ExpTreeLib.CShItem = New ExpTreeLib.CShItem(CurrentMachine.ReadString(StringPool.Decode(-1020368039), StringPool.Decode(-1020360516), StringPool.Decode(-1020360565)))
            Dim DefaultDestination As String = CurrentMachine.ReadString(StringPool.Decode(-1020368039), StringPool.Decode(-1020360549), StringPool.Decode(-1020360470))
            'Hier Destination neuer BrowsePath auswählen
            FolderBrowser.RootItem = RootFolder
            FolderBrowser.SelectPath = DefaultDestination.ToString
            RibbonBar.SetDataPath(CurrentMachine.ReadString(StringPool.Decode(-1020368039), StringPool.Decode(-1020360453), StringPool.Decode(-1020388643)))
            RibbonBar.SetFileName(CurrentMachine.ReadString(StringPool.Decode(-1020368039), StringPool.Decode(-1020360497), StringPool.Decode(-1020360668)))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Me.UseWaitCursor = False
            Exit Sub
        End Try

        RibbonBar.RefreshFolder(False)
        UpdateUI()
        FolderBrowser.Cursor = Cursors.Default
        Me.UseWaitCursor = False
        newtimer.Stop()
    End Sub

#End Region

#Region " Archiv selected "

    ''' <summary>
    ''' Editing is enabled only while at least one row is selected.
    ''' </summary>
    Private Sub ArchiveSelected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If lvFiles.SelectedIndices.Count > 0 Then
            btnEditProgram.Enabled = True
        Else
            btnEditProgram.Enabled = False
        End If
    End Sub

#End Region

End Class

End Namespace
