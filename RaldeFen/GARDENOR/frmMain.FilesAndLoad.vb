' Lists, opens and archives machine program files for the machine chosen in cmbMachines, and sets
' up the main window at startup. MainForm_Load creates the Settings and CurrentMachine stores,
' runs the licence check that sets Demo, and restores the saved view states. ChooseFolder then
' points CurrentMachine at the chosen machine's settings file, and the other handlers read that
' file for base paths and machine types. FillList, OpenFile and ArchiveFile each work on a
' temporary copy made by Path.GetTempFileName. Each copy is deleted at the end, or queued in
' CleanupList if deletion fails.
#Region " Imports "

Imports System.IO

#End Region

Namespace GARDENOR
Partial Public Class frmMain
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

#Region " File list and information "

    ''' <summary>
    ''' Fills lst with the entries of filename, but only when ToolStripMenuItem3 is checked;
    ''' otherwise the list stays empty. The file is first converted into a UTF-8 temp copy, and
    ''' m_FileConverter parses that copy. The machine type is settled by three fallbacks in turn:
    ''' from wb's current file, then by detection from the copy's content, then from the type
    ''' configured in CurrentMachine.
    ''' </summary>
    Private Sub FillList(ByVal filename As String)
        Dim arrName(), arrAttributes(), arrSize(), arrFileTime(), arrRatio() As String
        Dim DetectedFormat As LocalizedText.MachineType = LocalizedText.MachineType.Unknown
        ' GetTempFileName creates an empty file on disk at once, so the delete at the end of the
        ' method is needed on every path, even when ToolStripMenuItem3 is unchecked and nothing is
        ' parsed.
        Dim tmpPath As String = IO.Path.GetTempFileName
        Dim Extension As String
        lst.Items.Clear()

        If ToolStripMenuItem3.Checked = True Then

            ' The arrays start with one element each. The loop below walks arrName and indexes the
            ' other four arrays with the same index, so after LoadData each of them must be at
            ' least as long as arrName.
            arrName = New String(0) {}
            arrAttributes = New String(0) {}
            arrSize = New String(0) {}
            arrFileTime = New String(0) {}
            arrRatio = New String(0) {}
            LocalizedText.CreateUtf8File(filename, tmpPath)

            ' Each fallback runs only while the result is still Unknown. For example, if neither
            ' the current file nor the copy's content gives a type, the machine's configured type
            ' decides.
            DetectedFormat = LocalizedText.GetMachineType(wb.CurrentFile())
            If DetectedFormat = LocalizedText.MachineType.Unknown Then DetectedFormat = LocalizedText.DetectMachineType(tmpPath)
            If DetectedFormat = LocalizedText.MachineType.Unknown Then DetectedFormat = LocalizedText.GetMachineType(CurrentMachine.ReadString(StringPool.Decode(-1020368039), StringPool.Decode(-1020370502), StringPool.Decode(-1020392754)))
            ' The converter receives the language file before LoadData, and only when MainLanguage
            ' exists.
            If MainLanguage IsNot Nothing Then m_FileConverter.LanguageFile(MainLanguage.GetLanguageFile())
            m_FileConverter.LoadData(tmpPath, DetectedFormat, arrName, arrAttributes, arrSize, arrFileTime, arrRatio)
            Extension = System.IO.Path.GetExtension(filename)
            ' For one particular extension, the first row's attribute column is replaced by the
            ' file comment read from the temp copy.
            If Extension = StringPool.Decode(-1020395177) Then arrAttributes(0) = LocalizedText.GetFileComment(tmpPath, LocalizedText.MachineType.Unknown)
            lst.Items.Clear()
            For i As Integer = 0 To arrName.Length - 1
                Dim newlvwItem As ListViewItem = lst.Items.Add(arrName(i))
                newlvwItem.SubItems.Add(arrAttributes(i))
                newlvwItem.SubItems.Add(arrSize(i))
                ' The time column goes through GetUnitText with the detected type, so the same raw
                ' value can display differently for different machine types.
                newlvwItem.SubItems.Add(LocalizedText.GetUnitText(arrFileTime(i), DetectedFormat))
                newlvwItem.SubItems.Add(arrRatio(i))
            Next
            ' icFav is offered only for the Model640, MillTurn640 and MillTurn640Pro types. Every
            ' other type, Unknown included, disables it.
            If DetectedFormat = LocalizedText.MachineType.Model640 Or DetectedFormat = LocalizedText.MachineType.MillTurn640 Or DetectedFormat = LocalizedText.MachineType.MillTurn640Pro Then
                icFav.Enabled = True
            Else
                icFav.Enabled = False
            End If
        End If
        ' If the temp copy can't be deleted, for example because it is still open, the path goes
        ' into CleanupList instead of raising an error.
        Try
            If File.Exists(tmpPath) Then File.Delete(tmpPath)
        Catch ex As Exception
            CleanupList.Add(tmpPath)
        End Try
        ' UpdateUI runs whether or not the list was filled.
        UpdateUI()
    End Sub

#End Region

#Region " Open files "

    ''' <summary>
    ''' Takes one of two routes depending on whether CurrentMachine has a base path. With a base
    ''' path, an offline archive view opens with wb's current file preselected. Without one, the
    ''' current file is checked and handed to an ExportForm.
    ''' </summary>
    Private Sub OpenFile(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim basePath As String = CurrentMachine.ReadString(StringPool.Decode(-1020363186), StringPool.Decode(-1020363173), String.Empty)
        If basePath <> String.Empty Then
            ' The working path comes from the global Settings store and defaults to the machine's
            ' base path, so a machine with no stored working path starts at its base.
            Dim workingPath As String = Settings.ReadString(StringPool.Decode(-1020363186), StringPool.Decode(-1020362839), basePath)
            Dim NewOfflineView As New frmOfflineView(workingPath, basePath)
            NewOfflineView.ViewMode = frmOfflineView.ArchiveViewType.OfflineArchiving
            NewOfflineView.txtMachine.Text = cmbMachines.Text
            NewOfflineView.txtPath.Text = basePath
            NewOfflineView.SelectFile(wb.CurrentFile())
            NewOfflineView.ShowDialog()
        Else
            ' The type comes from the machine configuration, not from the file. Unknown stops the
            ' method with a warning before any file is touched.
            Dim DetectedFormat As LocalizedText.MachineType = LocalizedText.GetMachineType(CurrentMachine.ReadString(StringPool.Decode(-1020368039), StringPool.Decode(-1020370502), StringPool.Decode(-1020392754)))
            If DetectedFormat = LocalizedText.MachineType.Unknown Then
                MsgBox(MainLanguage.GetText(StringPool.Decode(-1020362829), StringPool.Decode(-1020362864)), MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            wb.CurrentFile()
            ' The file kind is taken from the current file's name alone; only kinds outside the
            ' listed five reach the export steps.
            Select Case LocalizedText.GetFileKind(wb.CurrentFile())
                ' Files of the kinds M1, M2, M4, M5 and M6 are rejected; every other kind opens.
                Case LocalizedText.FileKind.M1, LocalizedText.FileKind.M2, LocalizedText.FileKind.M4, LocalizedText.FileKind.M5, LocalizedText.FileKind.M6
                    MsgBox(MainLanguage.GetText(StringPool.Decode(-1020362994), StringPool.Decode(-1020362898)), MsgBoxStyle.Critical)
                    Exit Sub
                Case Else
                    'Demoversion
                    If Demo = True Then MsgBox(StringPool.Decode(-1020366684), MsgBoxStyle.Information)

                    ' The settings file path is built from SettingsPath, the machine name in
                    ' cmbMachines and a fixed suffix. ChooseFolder assigns the same path to
                    ' CurrentMachine.Path.
                    Dim exportForm As New RaldeFen.ExportForm(RaldeFen.frmMain.SettingsPath() & StringPool.Decode(-1020388232) & cmbMachines.Text & StringPool.Decode(-1020366794), Nothing)

                    ' DialogResult is read here before the form has been shown, so only a value
                    ' set while the form was being built can skip the export.
                    If exportForm.DialogResult <> System.Windows.Forms.DialogResult.Abort Then
                        Dim bintmpFile As String = IO.Path.GetTempFileName
                        Dim FileName As String = wb.CurrentFile()
                        ' In Demo mode a fixed file under wb's current path replaces the selected
                        ' one.
                        If Demo = True Then FileName = wb.CurrentPath() & StringPool.Decode(-1020366847)
                        ' The validity check and PrepareExport both read the UTF-8 copy, while the
                        ' original FileName is passed alongside for PrepareExport.
                        LocalizedText.CreateUtf8File(FileName, bintmpFile)

                        'Testen, ob Datei geöffnet werden darf
                        If m_FileConverter.IsValid(bintmpFile, DetectedFormat) = False Then
                            ' Answering Yes continues with the export despite the failed check.
                            ' Answering No deletes the copy and disposes the form before leaving.
                            If MsgBox(MainLanguage.GetText(StringPool.Decode(-1020366831), StringPool.Decode(-1020366738)), MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then
                                File.Delete(bintmpFile)
                                exportForm.Dispose()
                                Exit Sub
                            End If
                        End If
                        ' The dialog is shown only when PrepareExport succeeds; either way, the
                        ' copy is removed next.
                        If exportForm.PrepareExport(bintmpFile, FileName) = True Then exportForm.ShowDialog()
                        Try
                            If File.Exists(bintmpFile) Then File.Delete(bintmpFile)
                        Catch ex As Exception
                            CleanupList.Add(bintmpFile)
                        End Try
                    End If
                    ' Runs on both outcomes of the DialogResult test above, so the form is
                    ' disposed whenever this branch ends normally.
                    exportForm.Dispose()
            End Select
        End If
    End Sub

#End Region

#Region " Archive file "

    ''' <summary>
    ''' With a base path, lets the user pick an archived file and navigates to it. Without one,
    ''' captures data through ExportForm.Mount into a temp file and checks its machine type. Then it
    ''' settles a file name and asks for name and location in frmInfo. Finally it moves or copies
    ''' the temp file there and refreshes wb.
    ''' </summary>
    Private Sub ArchiveFile(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim basePath As String = CurrentMachine.ReadString(StringPool.Decode(-1020363186), StringPool.Decode(-1020363173), String.Empty)
        If basePath <> String.Empty Then
            Dim workingPath As String = Settings.ReadString(StringPool.Decode(-1020363186), StringPool.Decode(-1020362839), basePath)
            Dim NewOfflineView As New frmOfflineView(workingPath, basePath)
            ' On OK, the chosen file's folder is selected in expTree and loaded in wb, then the
            ' file itself is selected. On Cancel, nothing further happens.
            If NewOfflineView.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim SelectedPath As String = System.IO.Path.GetDirectoryName(NewOfflineView.GetFilename())
                If SelectedPath <> String.Empty Then expTree.SelectPath = SelectedPath
                If SelectedPath <> String.Empty Then wb.LoadFolder(SelectedPath)
                wb.CurrentFile(IO.Path.GetFileName(NewOfflineView.GetFilename()))
                Exit Sub
            End If
        Else
            ' In DemoWeb mode, capturing is blocked entirely on this route.
            If DemoWeb Then
                MsgBox(MainLanguage.GetText(StringPool.Decode(-1020366434), StringPool.Decode(-1020366343)), MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            Dim format As LocalizedText.MachineType = LocalizedText.GetMachineType(CurrentMachine.ReadString(StringPool.Decode(-1020368039), StringPool.Decode(-1020370502), StringPool.Decode(-1020392754)))
            ' Capturing needs both a known machine type and a non-empty value for a second machine
            ' setting. Because the test uses Or, both sides are always evaluated.
            If format = LocalizedText.MachineType.Unknown Or CurrentMachine.ReadString(StringPool.Decode(-1020368039), StringPool.Decode(-1020370552), String.Empty) = String.Empty Then
                MsgBox(MainLanguage.GetText(StringPool.Decode(-1020362829), StringPool.Decode(-1020362864)), MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            Dim exportForm As New RaldeFen.ExportForm(RaldeFen.frmMain.SettingsPath() & StringPool.Decode(-1020388232) & cmbMachines.Text & StringPool.Decode(-1020366794), Nothing)

            If Demo = True Then MsgBox(StringPool.Decode(-1020366553), MsgBoxStyle.Information)
            Dim tmpPath As String = IO.Path.GetTempFileName
            ' Mount receives the temp path. After the dialog returns OK, the machine type is
            ' detected from that same file.
            If exportForm.Mount(tmpPath, MainLanguage.GetText(StringPool.Decode(-1020366151), StringPool.Decode(-1020366201))) = True Then
                If exportForm.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Dim newInfo As frmInfo
                    Dim newName As String = exportForm.GetFileName()
                    Dim newFormat As LocalizedText.MachineType = LocalizedText.DetectMachineType(tmpPath)
                    ' A type mismatch only warns; archiving continues with the captured data.
                    If format <> newFormat Then
                        MsgBox(MainLanguage.GetText(StringPool.Decode(-1020366188), StringPool.Decode(-1020366102) & LocalizedText.MachineTypeName(format) & StringPool.Decode(-1020366288) & LocalizedText.MachineTypeName(newFormat) & StringPool.Decode(-1020366280)), MsgBoxStyle.Exclamation, StringPool.Decode(-1020366225))
                    End If
                    ' With this setting on (the default), purely numeric names lose their leading
                    ' zeros, for example "000123" becomes "123".
                    If CurrentMachine.Setting(StringPool.Decode(-1020366211), True) AndAlso IsNumeric(newName) Then newName = CStr(CLng(newName))
                    ' Replaces the name with a generated one when this setting is on and the form
                    ' reports that a new name is needed.
                    If CurrentMachine.Setting(StringPool.Decode(-1020366250), True) AndAlso exportForm.NeedsNewName() Then newName = LocalizedText.GetNewNameForFile(cmbMachines.Text, #1/1/1974#)
                    ' An empty name always gets a generated one, whatever the settings are.
                    If newName = String.Empty Then newName = LocalizedText.GetNewNameForFile(cmbMachines.Text, #1/1/1974#)
                    newInfo = New frmInfo
                    newInfo.btnBrowse.Enabled = True
                    newInfo.TempFileName = tmpPath
                    ' In Demo mode, fixed name and location texts are shown and locked against
                    ' editing.
                    If Demo Then
                        newInfo.txtFilename.Text = StringPool.Decode(-1020365909)
                        newInfo.txtLocation.Text = StringPool.Decode(-1020365898)
                        newInfo.txtFilename.Enabled = False
                        newInfo.txtLocation.Enabled = False
                    Else
                        newInfo.txtFilename.Text = newName
                        newInfo.txtLocation.Text = expTree.SelectPath
                    End If
                    ' Size and last-modified time describe the captured temp file, not any
                    ' existing target file.
                    newInfo.txtSize.Text = FileLen(tmpPath).ToString
                    newInfo.txtLastModified.Text = File.GetLastWriteTime(tmpPath).ToString
                    With newInfo
                        .Text = .Text & MainLanguage.GetText(StringPool.Decode(-1020366151), StringPool.Decode(-1020366201))
                        newInfo.UpdateInfo()
                        If newInfo.ShowDialog = Windows.Forms.DialogResult.OK Then
                            Try
                                ' The setting chooses between moving and copying. The move happens
                                ' only when CanOverwrite allows the target. The target is deleted
                                ' first because File.Move fails if the destination exists. On the
                                ' copy route, the temp file stays behind and is removed by the
                                ' cleanup below.
                                If CurrentMachine.Setting(StringPool.Decode(-1020365946), True) = True Then
                                    If LocalizedText.CanOverwrite(newInfo.Filename, 5) = True Then
                                        File.Delete(newInfo.Filename)
                                        File.Move(tmpPath, newInfo.Filename)
                                        LocalizedText.SetFileComment(newInfo.Filename, newInfo.txtFileComment.Text) '                                      Datei kommentieren o.ä.
                                    Else
                                        MsgBox(MainLanguage.GetText(StringPool.Decode(-1020365930), StringPool.Decode(-1020365839)), MsgBoxStyle.Critical)
                                    End If
                                Else
                                    File.Delete(newInfo.Filename)
                                    File.Copy(tmpPath, newInfo.Filename, True)
                                    LocalizedText.SetFileComment(newInfo.Filename, newInfo.txtFileComment.Text) '                                      Datei kommentieren o.ä.
                                End If
                            Catch ex As Exception
                                ' Any failure in deleting, moving, copying or commenting is only
                                ' reported; the list is still refreshed afterwards.
                                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                            End Try
                            wb.Focus()
                            ' The folders are compared case-insensitively. The new file is added
                            ' to wb only when it landed in the folder wb is showing; after that,
                            ' the list is refreshed and the file selected.
                            If wb.CurrentPath().ToLower = System.IO.Path.GetDirectoryName(newInfo.Filename).ToLower Then
                                wb.AddFile(newInfo.Filename)
                            End If
                            wb.RefreshList()
                            wb.CurrentFile(IO.Path.GetFileName(newInfo.Filename))
                        End If
                    End With
                    newInfo.Dispose()
                End If
            End If
            ' After a successful move the temp file no longer exists, so the File.Exists test
            ' skips the delete.
            Try
                If File.Exists(tmpPath) Then File.Delete(tmpPath)
            Catch ex As Exception
                CleanupList.Add(tmpPath)
            End Try
            ' exportForm is disposed on every path that reaches here. The early exits above return
            ' before it is created.
            exportForm.Dispose()
        End If

    End Sub

#End Region

#Region " Keys "

    ''' <summary>
    ''' F4 gives cmbMachines focus and toggles its drop-down, unless the box already has focus. F5
    ''' refreshes wb without its optional behaviour. Alt toggles the menu strip. F12 flips the
    ''' visibility of IC_File and icFav and re-lays out rbHistory.
    ''' </summary>
    Private Sub MainForm_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F4
                If Not cmbMachines.Focused Then
                    cmbMachines.Focus()
                    cmbMachines.DroppedDown = Not cmbMachines.DroppedDown
                End If
            Case Keys.F5
                wb.RefreshList(False)
        End Select
        If e.KeyCode = Keys.F5 Then
            wb.RefreshList(False)
        End If
        If e.KeyCode = Keys.Menu Then
            MenuStrip1.Visible = Not MenuStrip1.Visible
        End If
        If e.KeyCode = Keys.F12 Then
            ' Each control is flipped on its own, so if their visibility ever differs, it keeps
            ' differing.
            IC_File.Visible = Not IC_File.Visible
            icFav.Visible = Not icFav.Visible
            rbHistory.RecalcLayout()
        End If
    End Sub

#End Region

#Region " Application settings "

    ''' <summary>
    ''' Shows frmSettings for the current machine as a modal dialog. AddMachines then reloads the
    ''' machine list whatever the dialog result was.
    ''' </summary>
    Private Sub ShowSettings(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim settingsForm As New frmSettings
        settingsForm.SelectedMachine = cmbMachines.Text
        settingsForm.ShowDialog()
        AddMachines()
    End Sub

#End Region

#Region " First startup and main screen "

#Region " List Programs "


    ''' <summary>
    ''' Returns the bitwise exclusive OR of a and b.
    ''' </summary>
    Private Function XOR_function(ByVal a As Integer, ByVal b As Integer) As Integer
        Dim Output As Integer
        Output = a Xor b
        Return Output
    End Function
    ''' <summary>
    ''' Passes key to CheckWebLicIsOk and XORs the result with GetHash. It returns True only when
    ''' that XOR equals the fixed constant.
    ''' </summary>
    Private Function Check(ByVal key As Integer) As Boolean
        Dim checkValue As Integer = GetHash()
        Dim keyValue As Integer = CheckWebLicIsOk(key)
        If XOR_function(keyValue, checkValue) = -2043475937 Then
            Return True
        Else
            Return False
        End If
    End Function

#End Region

    ''' <summary>
    ''' Builds the main window at startup. In order it removes a leftover file, runs the licence
    ''' check that fills the splash labels or sets Demo, and creates Settings and CurrentMachine. It
    ''' then applies the saved language, restores view states and window geometry, handles a
    ''' command-line file, and may show frmUpdate.
    ''' </summary>
    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Check1 As New frmSplash
        Try
            ' Any error while deleting this file next to the executable is ignored, so startup
            ' continues.
            If File.Exists(Path.GetDirectoryName(Application.ExecutablePath) & StringPool.Decode(-1020366033)) Then
                File.Delete(Path.GetDirectoryName(Application.ExecutablePath) & StringPool.Decode(-1020366033))
            End If
        Catch ex As Exception
        End Try

        Dim Registration As String, FileSize As String
        ' Both strings start as 255 zero characters and serve as buffers. After filling, Mid keeps
        ' everything up to and including the first separator; for example, a separator at position
        ' 6 keeps 6 characters. If no separator is found, InStr returns 0 and the result is empty.
        Registration = New String(Convert.ToChar(0), 255)
        FileSize = New String(Convert.ToChar(0), 255)
        ' A failed check sets Demo and uses fixed texts, and the splash form is then never shown.
        If Check(54) Then
            GetUserNameEx(Registration, 54)
            Registration = Mid(Registration, 1, InStr(Registration, StringPool.Decode(-1020393486), CompareMethod.Binary))
            GetLicenseNumber(FileSize, 54)
            FileSize = Mid(FileSize, 1, InStr(FileSize, StringPool.Decode(-1020393486), CompareMethod.Binary))
        Else
            Registration = StringPool.Decode(-1020366018)
            FileSize = StringPool.Decode(-1020366055)
            Demo = True
        End If
        If Demo = False Then
            Check1.lblLicenseFor.Text = Registration
            Check1.lblLicNr.Text = FileSize
            Check1.Show()
        End If


        ' Settings is an INI file named after the executable inside SettingsPath. CurrentMachine
        ' starts with an empty path until ChooseFolder sets it.
        Settings = New cSettings(RaldeFen.frmMain.SettingsPath() & StringPool.Decode(-1020388232) & System.IO.Path.GetFileNameWithoutExtension(System.Windows.Forms.Application.ExecutablePath) & StringPool.Decode(-1020365980))
        CurrentMachine = New cSettings(String.Empty)
        Settings.SetType = cSettings.SettingsType.Ini

        wb.SetShowCheckBoxes(True)

        wb.ContextMenuStrip = mnuLst
        Dim TmpLang As String = Settings.ReadString(StringPool.Decode(-1020368039), StringPool.Decode(-1020367705), String.Empty)
        ' Translation runs only when a language is stored and it differs from one fixed value. The
        ' form, its menus, m_FileConverter and the ribbon texts all use the same language file.
        ' Each GetText call supplies the text used as the default.
        If TmpLang <> String.Empty And TmpLang.ToLower <> StringPool.Decode(-1020367690) Then
            MainLanguage.LanguageFile = System.IO.Path.GetDirectoryName(Application.ExecutablePath) & StringPool.Decode(-1020388232) & Settings.ReadString(StringPool.Decode(-1020368039), StringPool.Decode(-1020367705), String.Empty) & StringPool.Decode(-1020367740)
            MainLanguage.Unicode = True
            MainLanguage.Translate(Me, Me)
            MainLanguage.Translate(Me.mnuLst, Me)
            MainLanguage.Translate(Me.EditToolStripMenuItem, Me)
            MainLanguage.Translate(Me.mnuOpen, Me)
            m_FileConverter.LanguageFile(System.IO.Path.GetDirectoryName(Application.ExecutablePath) & StringPool.Decode(-1020388232) & Settings.ReadString(StringPool.Decode(-1020368039), StringPool.Decode(-1020367705), String.Empty) & StringPool.Decode(-1020367740))
            icFetch.Text = MainLanguage.GetText(StringPool.Decode(-1020365969), StringPool.Decode(-1020365955), StringPool.Decode(-1020366004))
            ribbon.SystemText.MaximizeRibbonText = MainLanguage.GetText(StringPool.Decode(-1020365969), StringPool.Decode(-1020365990), StringPool.Decode(-1020365645))
            ribbon.SystemText.MinimizeRibbonText = MainLanguage.GetText(StringPool.Decode(-1020365969), StringPool.Decode(-1020365676), StringPool.Decode(-1020365587))
            ribbon.SystemText.QatAddItemText = MainLanguage.GetText(StringPool.Decode(-1020365969), StringPool.Decode(-1020365618), StringPool.Decode(-1020365789))
            ribbon.SystemText.QatCustomizeMenuLabel = MainLanguage.GetText(StringPool.Decode(-1020365969), StringPool.Decode(-1020365807), StringPool.Decode(-1020365715))
            ribbon.SystemText.QatCustomizeText = MainLanguage.GetText(StringPool.Decode(-1020365969), StringPool.Decode(-1020365737), StringPool.Decode(-1020365715))
            ribbon.SystemText.QatDialogAddButton = MainLanguage.GetText(StringPool.Decode(-1020365969), StringPool.Decode(-1020365394), StringPool.Decode(-1020365433))
            ribbon.SystemText.QatDialogCancelButton = MainLanguage.GetText(StringPool.Decode(-1020365969), StringPool.Decode(-1020365414), StringPool.Decode(-1020367970))
            ribbon.SystemText.QatDialogCaption = MainLanguage.GetText(StringPool.Decode(-1020365969), StringPool.Decode(-1020365322), StringPool.Decode(-1020365715))
            ribbon.SystemText.QatDialogCategoriesLabel = MainLanguage.GetText(StringPool.Decode(-1020365969), StringPool.Decode(-1020365363), StringPool.Decode(-1020365524))
            ribbon.SystemText.QatDialogOkButton = MainLanguage.GetText(StringPool.Decode(-1020365969), StringPool.Decode(-1020365560), StringPool.Decode(-1020368555))
            ribbon.SystemText.QatDialogPlacementCheckbox = MainLanguage.GetText(StringPool.Decode(-1020365969), StringPool.Decode(-1020365472), String.Empty)
            ribbon.SystemText.QatDialogRemoveButton = MainLanguage.GetText(StringPool.Decode(-1020365969), StringPool.Decode(-1020365503), StringPool.Decode(-1020365475))
            ribbon.SystemText.QatPlaceAboveRibbonText = MainLanguage.GetText(StringPool.Decode(-1020365969), StringPool.Decode(-1020365141), StringPool.Decode(-1020365175))
            ribbon.SystemText.QatPlaceBelowRibbonText = MainLanguage.GetText(StringPool.Decode(-1020365969), StringPool.Decode(-1020365111), StringPool.Decode(-1020365273))
            ribbon.SystemText.QatRemoveItemText = MainLanguage.GetText(StringPool.Decode(-1020365969), StringPool.Decode(-1020365208), StringPool.Decode(-1020365248))
        End If


        pnlMain.Text = MainLanguage.GetText(StringPool.Decode(-1020364881), StringPool.Decode(-1020364928))
        ' The panel title appends the Registration and FileSize texts worked out above.
        pnlMain.Text = pnlMain.Text & StringPool.Decode(-1020391597) & Registration & StringPool.Decode(-1020372984) & FileSize & StringPool.Decode(-1020392244)

        ' The machine list is filled before the saved cmbMachines state is loaded.
        AddMachines()

        Settings.LoadSetting(StringPool.Decode(-1020364905), cmbMachines)
        Settings.LoadSetting(StringPool.Decode(-1020364819), ToolStripMenuItem3)
        Settings.LoadSetting(StringPool.Decode(-1020364801), ToolStripMenuItem2)

        ' Menu item and button mirror the states just loaded for ToolStripMenuItem2 and ToolStripMenuItem3.
        chbSmallImages.Checked = ToolStripMenuItem2.Checked
        chbLargeImages.Checked = ToolStripMenuItem3.Checked
        ' chbDetails defaults to True when nothing is stored, and it drives whether wb shows
        ' hidden entries.
        chbDetails.Checked = Settings.ReadBool(StringPool.Decode(-1020368039), StringPool.Decode(-1020364846), True)

        wb.SetShowHidden(chbDetails.Checked)
        wb.SetShowPath(ToolStripMenuItem2.Checked)

        ' The lower panel is visible only when ToolStripMenuItem3 is checked, the same option
        ' FillList requires before it fills lst.
        If ToolStripMenuItem3.Checked = True Then
            SplitContainer2.Panel2Collapsed = False
        Else
            SplitContainer2.Panel2Collapsed = True
        End If

        btnCloseCapture.Enabled = False
        btnAddSave.Enabled = True


        ' When no saved machine was restored, the first machine in the list is selected.
        If Me.cmbMachines.Text = String.Empty AndAlso cmbMachines.Items.Count > 0 Then Me.cmbMachines.SelectedIndex = 0

        ' Saved geometry is applied only when both stored width and height are at least 100. A
        ' stored width of 80, say, skips the whole block. Missing entries default to the current
        ' size and so pass.
        If Not (Settings.ReadInteger(StringPool.Decode(-1020365016), StringPool.Decode(-1020365003), Me.Width) < 100 Or Settings.ReadInteger(StringPool.Decode(-1020365016), StringPool.Decode(-1020365055), Me.Height) < 100) Then
            Me.Left = Settings.ReadInteger(StringPool.Decode(-1020365016), StringPool.Decode(-1020365042), Me.Left)
            Me.Top = Settings.ReadInteger(StringPool.Decode(-1020365016), StringPool.Decode(-1020365031), Me.Top)
            Me.Width = Settings.ReadInteger(StringPool.Decode(-1020365016), StringPool.Decode(-1020365003), Me.Width)
            Me.Height = Settings.ReadInteger(StringPool.Decode(-1020365016), StringPool.Decode(-1020365055), Me.Height)
            If Settings.ReadBool(StringPool.Decode(-1020365016), StringPool.Decode(-1020364957), False) = True Then
                Me.WindowState = FormWindowState.Maximized
            End If
        End If

        ' The splash timer is enabled even in Demo mode, where the splash form was never shown.
        Check1.Timer1.Enabled = True

        Dim progInfo As FileVersionInfo = FileVersionInfo.GetVersionInfo(Application.ExecutablePath)
        Me.Text = StringPool.Decode(-1020364941) & progInfo.FileVersion

        ' Argument 0 is the executable itself, so a second argument is treated as a file path and
        ' split into folder and file name.
        If Environment.GetCommandLineArgs.Length > 1 Then
            expTree.SelectPath = System.IO.Path.GetDirectoryName(Environment.GetCommandLineArgs(1))
            wb.CurrentFile(System.IO.Path.GetFileName(Environment.GetCommandLineArgs(1)))
        End If

        ' When this option is on (the default), the file next to the executable is shown in
        ' frmUpdate only when its length differs from the stored length. The new length is then
        ' stored, so it appears once per change.
        If Settings.ReadBool(StringPool.Decode(-1020368039), StringPool.Decode(-1020364989), True) = True Then
            Dim strPath As String = Path.GetDirectoryName(Application.ExecutablePath) & StringPool.Decode(-1020364968)
            If File.Exists(strPath) Then
                Dim copyInfo As New FileInfo(strPath)
                If Settings.ReadInteger(StringPool.Decode(-1020368039), StringPool.Decode(-1020360534), 0) <> copyInfo.Length Then
                    Dim updateForm As New frmUpdate
                    updateForm.Settings = Settings
                    updateForm.txtbox.LoadFile(strPath)
                    updateForm.Owner = Me
                    updateForm.Show(Me)
                    Settings.WriteInteger(StringPool.Decode(-1020368039), StringPool.Decode(-1020360534), CInt(copyInfo.Length))
                End If
            End If
        End If
        ' These controls are re-laid out after all the text and visibility changes above.
        RibbonBar6.RecalcLayout()
        RibbonBar5.RecalcLayout()
        expTree.RecalcSize()
        brGardenor.RecalcLayout()
        rbHistory.RecalcLayout()
        brSingle.RecalcLayout()

        Me.Cursor = Cursors.Default

    End Sub

#End Region

#Region " Select folder "

    ''' <summary>
    ''' Switches CurrentMachine to the settings file of the machine in cmbMachines and saves that
    ''' choice.
    ''' </summary>
    Private Sub ChooseFolder(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The stopwatch is started and stopped but its value is never read.
        Dim newtimer As New Stopwatch
        newtimer.Start()
        Me.UseWaitCursor = True
        ' DoEvents lets the wait cursor appear before the slower work below.
        Application.DoEvents()

        'Desktop Settingsdatei laden
        CurrentMachine.Path = RaldeFen.frmMain.SettingsPath() & StringPool.Decode(-1020388232) & cmbMachines.Text & StringPool.Decode(-1020366794)

        ' The chosen machine is saved at once, so MainForm_Load can restore it next time.
        Settings.SaveSetting(StringPool.Decode(-1020364905), cmbMachines, StringPool.Decode(-1020368039))

        Try
            ' Root folder, default destination, the hidden-file option and the sort column all
            ' come from the machine's file, with defaults. Any failure, such as CShItem rejecting
            ' the root, shows the message, resets the cursor and leaves before wb is refreshed.
            Dim RootFolder As ExpTreeLib.CShItem = New ExpTreeLib.CShItem(CurrentMachine.ReadString(StringPool.Decode(-1020368039), StringPool.Decode(-1020360516), StringPool.Decode(-1020360565)))
            Dim DefaultDestination As String = CurrentMachine.ReadString(StringPool.Decode(-1020368039), StringPool.Decode(-1020360549), StringPool.Decode(-1020360470))
            'Hier Destination neuer BrowsePath auswählen
            expTree.RootItem = RootFolder
            expTree.SelectPath = DefaultDestination
            wb.SetShowHidden(CurrentMachine.ReadString(StringPool.Decode(-1020368039), StringPool.Decode(-1020360453), StringPool.Decode(-1020388643)))
            wb.SetSortColumn(CurrentMachine.ReadString(StringPool.Decode(-1020368039), StringPool.Decode(-1020360497), StringPool.Decode(-1020360668)))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Me.UseWaitCursor = False
            Exit Sub
        End Try

        ' Runs only after the machine switch succeeded, so list and UI reflect the new machine.
        wb.RefreshList(False)
        UpdateUI()
        expTree.Cursor = Cursors.Default
        Me.UseWaitCursor = False
        newtimer.Stop()
    End Sub

#End Region

#Region " Archiv selected "

    ''' <summary>
    ''' btnCloseCapture is enabled exactly when at least one row of lst is selected.
    ''' </summary>
    Private Sub ArchiveSelected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If lst.SelectedIndices.Count > 0 Then
            btnCloseCapture.Enabled = True
        Else
            btnCloseCapture.Enabled = False
        End If
    End Sub

#End Region

End Class

End Namespace
