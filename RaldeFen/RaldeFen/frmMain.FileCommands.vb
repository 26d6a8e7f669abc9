' Handles the main form's file commands: restarting the program elevated, closing tabs, deleting,
' opening, inspecting and viewing files, creating folders, and dropping files onto the folder tree
' or the file list. Most commands act on whichever view is shown, taking the path from
' InteractiveControl or else from SearchView. UpdateMenuState then sets the shared command items'
' Enabled state from that view's selection. The _isBusy flag blocks closing and deleting while a
' job runs. The drop handlers share _dropMode with the drop menu's handlers: a drop sets it to
' AskMe, shows the menu, and pumps messages until a menu click or the menu's closing replaces it.
Namespace RaldeFen
Partial Public Class frmMain
    Inherits DevComponents.DotNetBar.Office2007RibbonForm


    ''' <summary>
    ''' Starts the program path built from the executable's directory with the runas verb and an
    ''' argument, then waits for that process to end. If that start failed or the process exits with
    ''' code 1, the program is started again elevated without arguments and this form closes;
    ''' otherwise a command-line result message is shown.
    ''' </summary>
    Private Sub RestartApplication(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonItemNinth.Click
        Dim sFilename As String = IO.Path.GetDirectoryName(Application.ExecutablePath)
        sFilename &= StringResolver.GetString(1285878070)
        Dim pProcess As Process = Nothing
        Dim start As New ProcessStartInfo()
        start.FileName = sFilename
        ' The runas verb asks the shell for elevation, which is why UseShellExecute must be True;
        ' a refused prompt throws, leaving pProcess Nothing.
        start.Verb = "runas"
        start.Arguments = StringResolver.GetString(1285878231)
        start.WindowStyle = ProcessWindowStyle.Normal
        start.UseShellExecute = True
        Try
            pProcess = Diagnostics.Process.Start(start)
        Catch ex As Exception
            MessageBox.Show(_language.GetText("ADMIN", "Admin.rights"),
                            _language.GetText("ADMIN", StringResolver.GetString(1285828217)), MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            ' Waiting here makes ExitCode readable below; reading ExitCode while the process still
            ' runs would throw.
            If pProcess IsNot Nothing Then pProcess.WaitForExit()
        End Try

        ' Nothing means the first start failed or was refused; exit code 1 is the other case that
        ' leads to the plain restart.
        If ((pProcess Is Nothing) OrElse (pProcess.ExitCode = 1)) Then
            Try
                ' Clearing the arguments reuses the same start info, so the restart keeps the
                ' runas verb and is still elevated.
                start.Arguments = ""
                pProcess = Diagnostics.Process.Start(start)
                ' This form closes only when the second start did not throw, and FormClosing then
                ' saves the window state.
                Me.Close()
            Catch
                MsgBox(_language.GetText("ADMIN", "AdminUnable") & sFilename, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, _language.GetText("ERROR", StringResolver.GetString(1285828217)))
                Exit Sub
            End Try

        Else
            MsgBox(_language.GetText("ADMIN", "commandline.update"), MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
        End If
        ' Whichever process object is held last is disposed, the restarted one if there was one.
        If pProcess IsNot Nothing Then pProcess.Dispose()

    End Sub
    ''' <summary>
    ''' With the search view shown nothing is closed; otherwise the current tab is closed unless a
    ''' job is running.
    ''' </summary>
    Private Sub CloseCurrentTab(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonItemFourteenth.Click
        If InteractiveControl.Visible Then
            ' CurrentFile is called here only for its effect; its result is not kept.
            InteractiveControl.CurrentFile()
        ElseIf (SearchView.Visible) Then
            Exit Sub
        End If

        If _isBusy Then
            MsgBox(_language.GetText("PROCESS", "progress.run"), MsgBoxStyle.Exclamation)

        Else
            InteractiveControl.CloseTab()
        End If
    End Sub
    ''' <summary>
    ''' Sends each selected file that still exists to the recycle bin with the shell's dialogs
    ''' shown. It then reloads the list, clears the detail list and recomputes the command states.
    ''' </summary>
    Private Sub DeleteSelectedFiles(ByVal sender As Object, ByVal e As System.EventArgs) Handles RefreshMenuItem.Click, ExitButtonItem.Click
        If _isBusy Then
            MsgBox(_language.GetText("PROCESS", "progress.run"), MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If InteractiveControl.Visible Then
            If InteractiveControl.SelectedFiles() IsNot Nothing Then
                Try
                    For Each sFile As String In InteractiveControl.SelectedFiles()
                        If System.IO.File.Exists(sFile) Then
                            ' UICancelOption.DoNothing means a cancel in the shell dialog does not
                            ' throw, so the loop goes on to the next file.
                            My.Computer.FileSystem.DeleteFile(sFile, FileIO.UIOption.AllDialogs, FileIO.RecycleOption.SendToRecycleBin, FileIO.UICancelOption.DoNothing)
                        End If
                    Next
                    InteractiveControl.RefreshList(False)
                    ItemListView.Items.Clear()
                    UpdateMenuState()
                Catch ex As Exception
                    ' Any other failure stops the loop; files already handled stay deleted, and
                    ' the list is not refreshed.
                    MsgBox(ex.Message, MsgBoxStyle.Critical)
                End Try
            End If
        End If
    End Sub
    ''' <summary>
    ''' Hands the current file to the shell, which opens it with its associated program; any
    ''' failure, such as no association, is ignored.
    ''' </summary>
    Private Sub OpenFileExternally(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextMenuItemThird.Click
        Try
            Process.Start(InteractiveControl.CurrentFile())
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Opens the info dialog for the selected file of the visible view, filled with its name,
    ''' folder, length in bytes, last write time and comment, plus copies of the detail list rows.
    ''' After the dialog closes, a change reloads the list; otherwise the tab is saved.
    ''' </summary>
    Private Sub ShowFileProperties(ByVal sender As Object, ByVal e As System.EventArgs) Handles PropertiesMenuItem.Click, AboutButtonItem.Click
        Dim selectfile As String = String.Empty
        If InteractiveControl.Visible Then
            selectfile = InteractiveControl.CurrentFile()
        ElseIf SearchView.Visible Then
            selectfile = SearchView.GetSelectedPath()
        End If
        ' Nothing happens when neither view is shown, the selection is empty, or the path is not
        ' an existing file, such as a folder.
        If Not selectfile = String.Empty Then
            If IO.File.Exists(selectfile) Then


                Dim Dlginfo As New frmInfo
                Dlginfo.CurrentMachine = _machineSettings
                Dlginfo.Settings = _appSettings
                Dlginfo.FileNameBox.Enabled = True
                Dlginfo.BrowseFileButton.Enabled = False
                Dlginfo.OrgFileName = selectfile
                Dlginfo.FileNameBox.Text = System.IO.Path.GetFileNameWithoutExtension(selectfile)
                Dlginfo.DirectoryBox.Text = IO.Path.GetDirectoryName(selectfile)
                Dlginfo.ExtensionBox.Text = FileLen(selectfile).ToString
                Dlginfo.SizeBox.Text = IO.File.GetLastWriteTime(selectfile).ToString
                Dlginfo.ProgramNameBox.Text = LocalizedText.GetFileComment(selectfile, LocalizedText.MachineType.Unknown)

                For Each Li As ListViewItem In ItemListView.Items
                    ' Rows are cloned because a ListViewItem can belong to only one ListView, and
                    ' adding the originals to a second list would throw.
                    Dlginfo.InfoListView.Items.Add(CType(Li.Clone, ListViewItem))
                Next
                ' Appends the file name to the dialog's own caption text.
                Dlginfo.Text &= IO.Path.GetFileName(selectfile)
                Dlginfo.ShowDialog()
                If Dlginfo.HasChanged Then
                    InteractiveControl.RefreshList(False)
                Else
                    InteractiveControl.DoSaveTab()
                End If
                UpdateMenuState()
                ' ShowDialog does not dispose the form, so it is closed and disposed here.
                Dlginfo.Close()
                Dlginfo.Dispose()
            End If
        End If

    End Sub
    ''' <summary>
    ''' A double-click in the detail list acts like the view command; the mouse arguments are not
    ''' passed on.
    ''' </summary>
    Private Sub HandleFileListClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ItemListView.MouseDoubleClick
        ViewSelectedFile(sender, Nothing)
    End Sub

    ''' <summary>
    ''' With Shift held, an external file manager is started showing the selected file; otherwise
    ''' the built-in viewer opens it, using the language from the Options section.
    ''' </summary>
    Private Sub ViewSelectedFile(ByVal sender As Object, ByVal e As System.EventArgs) Handles CopyMenuItem.Click, PrintButtonItem.Click
        Dim Filename As String
        If My.Computer.Keyboard.ShiftKeyDown Then
            Dim prc As New Process()
            Dim pInfo As New ProcessStartInfo()
            pInfo.FileName = "Dopus.exe"
            ' Two arguments, the first quoted whole, so a path with spaces arrives as one; the file
            ' is the one selected in the view that is shown, as for the viewer below.
            pInfo.Arguments = """FRONTDIR=" & If(InteractiveControl.Visible, InteractiveControl.CurrentFile(), SearchView.GetSelectedPath()) & """ REVEAL=SELECTED"
            prc.StartInfo = pInfo
            prc.Start()
        Else
            Filename = String.Empty

            If InteractiveControl.Visible Then
                Filename = InteractiveControl.CurrentFile()
            ElseIf SearchView.Visible Then
                Filename = SearchView.GetSelectedPath()
            End If
            ' With neither view visible, the viewer receives an empty file name.
            OpenViewer(Filename, _appSettings.ReadString("Options", "Language", String.Empty), False)
        End If
    End Sub

    ''' <summary>
    ''' Builds and shows a viewer form for fileName. A UTF-8 copy goes to a new temp file, and the
    ''' file kind and detected machine type decide whether the viewer reads that copy or the
    ''' original in binary mode. When waitForClose is True, messages are pumped until the viewer is
    ''' hidden, so the caller blocks without a modal dialog.
    ''' </summary>
    Private Sub OpenViewer(ByVal fileName As String, ByVal language As String, ByVal waitForClose As Boolean)
        Dim Dlg As frmView2
        Dlg = New frmView2
        Dlg.sLang = language
        ' GetTempFileName creates an empty file with a unique name, which CreateUtf8File then
        ' fills from the source.
        Dim Temp As String = IO.Path.GetTempFileName
        Dim FileType As LocalizedText.FileKind
        LocalizedText.CreateUtf8File(fileName, Temp)
        FileType = LocalizedText.GetFileKind(fileName)

        If Program.ShowSplash Then
            Dlg.Chop = True
        End If
        Dlg.OrgFilename = fileName
        Dlg.Binary = False
        Dlg._settings = _machineSettings
        ' EIA files are shown in binary mode whatever machine type is found below; later steps can
        ' only switch Binary on, never off.
        If FileType = LocalizedText.FileKind.EIA Then Dlg.Binary = True

        Dim MazakType As String
        MazakType = LocalizedText.MachineTypeName(LocalizedText.DetectMachineType(fileName, True))

        ' An undetected type or MAZBIN falls back to the type from the machine settings and always
        ' forces binary mode.
        If MazakType = LocalizedText.MachineTypeName(LocalizedText.MachineType.Unknown) Or MazakType = LocalizedText.MachineTypeName(LocalizedText.MachineType.MAZBIN) Then
            Dlg.MazakType = _machineSettings.Setting("Mazak", LocalizedText.MachineTypeName(LocalizedText.MachineType.Unknown))
            Dlg.Binary = True
        Else
            Dlg.MazakType = MazakType
        End If
        ' These types, and any binary case, read the original file; only the remaining text cases
        ' read the UTF-8 temp copy. For example, a text file detected as SMART opens the original,
        ' while one of another detected text type opens Temp.
        If MazakType = LocalizedText.MachineTypeName(LocalizedText.MachineType.MATRIXMILL) _
          Or MazakType = LocalizedText.MachineTypeName(LocalizedText.MachineType.SMART) Or MazakType = LocalizedText.MachineTypeName(LocalizedText.MachineType.SMOOTH) Or MazakType = LocalizedText.MachineTypeName(LocalizedText.MachineType.SMOOTHC) _
          Or MazakType = LocalizedText.MachineTypeName(LocalizedText.MachineType.Model32Bin) Then
            Dlg.Filename = fileName
        ElseIf Dlg.Binary Then
            Dlg.Filename = fileName
        Else
            Dlg.Filename = Temp
        End If

        Dlg.FileComment = LocalizedText.GetFileComment(fileName, LocalizedText.MachineType.Unknown)
        Dlg.sPreviewLang = _machineSettings.Setting("Preview.Language", String.Empty)
        Dlg.Inch = _machineSettings.Setting("Preview.Inch", False)
        If waitForClose Then
            Dlg.Show()
            ' Dlg never becomes Nothing in this loop; the exit comes from Visible turning False
            ' once the viewer is closed or hidden.
            Do Until Dlg Is Nothing
                If Dlg.Visible = False Then Exit Do
                Application.DoEvents()
            Loop
        Else
            Dlg.Show()
        End If

        ' Temp is recorded whether or not the viewer reads it.
        Program.OpenForms.Add(Temp)
    End Sub

    Private Sub EnableEditingItems(ByVal sender As Object, ByVal e As System.EventArgs) Handles InteractiveControl.Enter
        ' On entering the list, the item commands are enabled only when exactly one item is
        ' selected; other counts leave the states unchanged.
        If InteractiveControl.SelectedItems.Count() > 0 And InteractiveControl.SelectedItems.Count() < 2 Then
            PrimaryButton.Enabled = True
            MenuItemEighth.Enabled = True
            ContextMenuItemThird.Enabled = True
            RenameMenuItem.Enabled = True
            DeleteMenuItem.Enabled = True
            MenuItemTwentyThird.Enabled = True

        End If

    End Sub
    Private Sub UpdateToolbarState(ByVal sender As Object, ByVal e As System.EventArgs) Handles InteractiveControl.Leave
        ' Leaving the list disables the single-item commands unless focus moved to PrimaryButton,
        ' which would otherwise be disabled while it is being clicked; the open and delete items
        ' stay enabled.
        If Not PrimaryButton.Focused Then

            PrimaryButton.Enabled = False
            MenuItemEighth.Enabled = False
            ContextMenuItemThird.Enabled = True
            RenameMenuItem.Enabled = False
            MenuItemTwentyThird.Enabled = False
            DeleteMenuItem.Enabled = True
        End If
    End Sub

    Private Sub OnPopupOpen(ByVal sender As Object, ByVal e As PopupEventArgs)

    End Sub
    Private Sub ShowHelpTips(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonItemTenth.Click, MenuItemTwelfth.Click
        ' Shows a hint on each of five areas, the tree, list, detail list, status panel and menu
        ' strip, with texts from StringResolver.
        MainToolTip.Show(StringResolver.GetString(1285877940), ExplorerTree)
        HintToolTip.Show(StringResolver.GetString(1285878589), InteractiveControl)
        ToolTipThird.Show(StringResolver.GetString(1285878441), ItemListView)
        StatusToolTip.Show(StringResolver.GetString(1285881147), StatusPanel)
        PanelToolTip.Show(StringResolver.GetString(1285881315), MenuStripMain)
    End Sub

    'Aktualisiert Befehle
    Private Sub UpdateMenuState()
        ' In the list view, all fourteen items are enabled for exactly one selected item and
        ' disabled for none or several; in the search view, a non-empty selected path enables them
        ' all.
        If InteractiveControl.Visible Then
            If InteractiveControl.SelectedItem() Is Nothing OrElse InteractiveControl.SelectedItems().Count > 1 Then
                OpenButtonItem.Enabled = False
                PrintButtonItem.Enabled = False
                ExitButtonItem.Enabled = False
                ExportButtonItem.Enabled = False
                AboutButtonItem.Enabled = False
                PrimaryButton.Enabled = False
                MenuItemEighth.Enabled = False
                ContextMenuItemThird.Enabled = False
                RenameMenuItem.Enabled = False
                DeleteMenuItem.Enabled = False
                MenuItemTwentyThird.Enabled = False
                PasteMenuItem.Enabled = False
                PropertiesMenuItem.Enabled = False
                NewFolderMenuItem.Enabled = False
            Else
                OpenButtonItem.Enabled = True
                PrintButtonItem.Enabled = True
                ExitButtonItem.Enabled = True
                ExportButtonItem.Enabled = True
                AboutButtonItem.Enabled = True
                PrimaryButton.Enabled = True
                MenuItemEighth.Enabled = True
                ContextMenuItemThird.Enabled = True
                RenameMenuItem.Enabled = True
                DeleteMenuItem.Enabled = True
                MenuItemTwentyThird.Enabled = True
                PasteMenuItem.Enabled = True
                PropertiesMenuItem.Enabled = True
                NewFolderMenuItem.Enabled = True
            End If
        Else
            If SearchView.GetSelectedPath() = String.Empty Then
                OpenButtonItem.Enabled = False
                PrintButtonItem.Enabled = False
                ExitButtonItem.Enabled = False
                ExportButtonItem.Enabled = False
                AboutButtonItem.Enabled = False
                PrimaryButton.Enabled = False
                MenuItemEighth.Enabled = False
                ContextMenuItemThird.Enabled = False
                RenameMenuItem.Enabled = False
                DeleteMenuItem.Enabled = False
                MenuItemTwentyThird.Enabled = False
                PasteMenuItem.Enabled = False
                PropertiesMenuItem.Enabled = False
                NewFolderMenuItem.Enabled = False
            Else
                OpenButtonItem.Enabled = True
                PrintButtonItem.Enabled = True
                ExitButtonItem.Enabled = True
                ExportButtonItem.Enabled = True
                AboutButtonItem.Enabled = True
                PrimaryButton.Enabled = True
                MenuItemEighth.Enabled = True
                ContextMenuItemThird.Enabled = True
                RenameMenuItem.Enabled = True
                DeleteMenuItem.Enabled = True
                MenuItemTwentyThird.Enabled = True
                PasteMenuItem.Enabled = True
                PropertiesMenuItem.Enabled = True
                NewFolderMenuItem.Enabled = True
            End If
        End If
    End Sub

    Private Sub ClearSelection(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonItemThirteenth.Click
        ' Reloads the file list with RefreshList(False), as the other commands here do.
        InteractiveControl.RefreshList(False)
    End Sub

    Private Sub CloseWindow(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemThird.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Takes only a sender, so it matches no standard event signature; it just recomputes the
    ''' command states.
    ''' </summary>
    Private Sub RefreshItemStates(ByVal sender As Object)
        UpdateMenuState()
    End Sub

    Private Sub SaveWindowState(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Tabs are closed before the settings are written, and the settings are skipped when none
        ' are loaded; the size is stored as DivWidth and DivHeight, plus whether the window was
        ' maximized.
        InteractiveControl.CloseAllTabs()
        If Not _appSettings Is Nothing Then
            _appSettings.WriteInteger("WindowState", "Left", Me.Left)
            _appSettings.WriteInteger("WindowState", "Top", Me.Top)
            _appSettings.WriteInteger("WindowState", "DivWidth", Me.Width)
            _appSettings.WriteInteger("WindowState", "DivHeight", Me.Height)
            _appSettings.WriteBool("WindowState", "Zoomed", Me.WindowState = FormWindowState.Maximized)
        End If
    End Sub

    Private Sub OpenWebsite(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonItemEleventh.Click, MenuItemThirteenth.Click
        ' Passes a resolved string to the shell, which opens it with its default handler.
        Process.Start(StringResolver.GetString(1285881255))
    End Sub

    Private Sub ShowTreeContextMenu(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ExplorerTree.MouseUp
        ' On right mouse release over a node, that node is selected and the tree context menu is
        ' shown at the point; the bounds test ignores clicks beside the node's label.
        If e.Button = MouseButtons.Right Then
            Dim p As New Point(e.X, e.Y)
            ExplorerTree.TreeView.PointToClient(p)

            Dim tn As TreeNode = ExplorerTree.TreeView.GetNodeAt(p)
            If tn Is Nothing Then Exit Sub
            If tn.Bounds.Contains(p) Then 'Grenerkennung 

                ExplorerTree.TreeView.SelectedNode = tn

                ContextMenuMain.Show(ExplorerTree.TreeView, p)
            End If
        End If
    End Sub

    Private Sub CreateFolder(ByVal sender As Object, ByVal e As System.EventArgs) Handles NewFolderMenuItem.Click
        ' Creates the entered folder below the tree's selected path, reloads the tree and selects
        ' the new folder; Cancel returns an empty string, so it does nothing, as does empty input.
        Dim NewName As String = InputBox(_language.GetText("FILESYSTEM", "InputFoldername"),
                                        _language.GetText("FILESYSTEM", "CreateNewFolder"))
        If Not NewName = String.Empty Then
            Dim SelPath As String = ExplorerTree.SelectPath
            Try
                ' CreateDirectory also succeeds when the folder already exists; invalid names or
                ' denied access land in the Catch.
                IO.Directory.CreateDirectory(SelPath & "\" & NewName)
                ExplorerTree.RefreshTree(Nothing)
                ExplorerTree.SelectPath = SelPath & "\" & NewName
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            End Try
        End If
    End Sub

    Private Sub OnEmptyHandler(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    'LizenzoptionenPrüfen....
    Private Sub OnFormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Mono raises Shown even for the viewer command line's form, which its Load has closed.
        If _exitRequested Then Exit Sub
        If Program.ShowSplash Then
            ' With ShowSplash set, the trial form must return OK, or the application exits.
            If License.Lic.ShowTrialForm(104,
                                        StringResolver.GetString(1285880854),
                                        StringResolver.GetString(1285880868),
                                        _language.Language) <> Windows.Forms.DialogResult.OK Then
                System.Windows.Forms.Application.Exit()
            End If
        End If
        ' The flag defaults to True, so the language settings are applied on the first run;
        ' writing False afterwards keeps later starts from repeating it.
        If (_appSettings.ReadBool("General", StringResolver.GetString(1285881030), True)) Then
            ApplyLanguageSettings(sender, e)
            _appSettings.WriteBool("General", StringResolver.GetString(1285881030), False)
        End If
    End Sub
    ''' <summary>
    ''' Changes the visibletyp of the FileInfo bar an saves the changes to the ini file
    ''' </summary>
    ''' <param name="sender">Der Sender</param>
    ''' <param name="e">Die Argumente des Ereignisses</param>
    Private Sub OnShowToolbarChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxThird.Click
        ' The setting is written before the panel is toggled, so the saved value follows the check
        ' box.
        _appSettings.WriteBool("Options", "Visible", CheckBoxThird.Checked)
        InteractiveControl.ShowFileInfo(CheckBoxThird.Checked)

    End Sub
    ''' <summary>
    ''' Control the Handling of the Dragndrop binaries copy und cut.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub HandleTreeDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ExplorerTree.DragDrop


        Dim FilToWrite() As String
        Dim tn, ns As TreeNode
        Dim TargetDir As String
        Dim sSourcefile As String
        ' e.X and e.Y are screen coordinates; the target node is found from their client
        ' conversion, while the menu below is shown at the screen point.
        Dim pt As New Point(e.X, e.Y)
        Dim clientPt As Point = ExplorerTree.PointToClient(pt)
        tn = ExplorerTree.GetNodeAt(clientPt.X, clientPt.Y)
        ns = ExplorerTree.SelectedNode
        sSourcefile = String.Empty
        If Not tn Is Nothing Then
            ' The target node is selected with EnableEventPost off; the same pattern restores the
            ' former node ns on the exit paths below.
            ExplorerTree.EnableEventPost = False
            ExplorerTree.SelectedNode = tn
            ExplorerTree.EnableEventPost = True
            _dropMode = DropMode.AskMe
            ContextMenuSecond.Show(pt)
            ' Waits for the drop menu: its item clicks set Copy, Move or Cancel, and its Closing
            ' handler sets Cancel if the mode is still AskMe, so the loop ends once the menu is
            ' gone.
            While (_dropMode = DropMode.AskMe)
                Application.DoEvents()
            End While
            ' Cancel restores the former node and leaves before any file is touched.
            If _dropMode = DropMode.Cancel Or _dropMode = DropMode.AskMe Then
                ExplorerTree.EnableEventPost = False
                ExplorerTree.SelectedNode = ns
                ExplorerTree.EnableEventPost = True
                Exit Sub
            End If

            If e.Data.GetDataPresent(DataFormats.FileDrop) Then
                TargetDir = ExplorerTree.NodeToPath(tn) & "\"
                If Not TargetDir = String.Empty Then
                    FilToWrite = CType(e.Data.GetData(DataFormats.FileDrop), String())
                    ' The first dropped name is kept so that after a copy it can be selected in
                    ' the list.
                    sSourcefile = FilToWrite(0)

                    Dim i, lastIndex As Integer
                    lastIndex = FilToWrite.Length - 1

                    For i = 0 To lastIndex
                        Select Case _dropMode
                            Case DropMode.Copy
                                ' A conflict or a cancel is handled by the shell dialog; with
                                ' UICancelOption.DoNothing a cancel skips that file without
                                ' throwing.
                                My.Computer.FileSystem.CopyFile(FilToWrite(i), TargetDir & IO.Path.GetFileName(FilToWrite(i)), FileIO.UIOption.AllDialogs, FileIO.UICancelOption.DoNothing)
                            Case DropMode.Move
                                My.Computer.FileSystem.MoveFile(FilToWrite(i), TargetDir & IO.Path.GetFileName(FilToWrite(i)), FileIO.UIOption.AllDialogs, FileIO.UICancelOption.DoNothing)
                            Case Else
                        End Select
                    Next


                End If
                ' After a copy, the former node is restored quietly and then the target is
                ' selected with events on, and the first copied file is selected in the list.
                ' After a move, the list is reloaded and the former node restored quietly.
                Select Case _dropMode
                    Case DropMode.Copy
                        ExplorerTree.EnableEventPost = False
                        ExplorerTree.SelectedNode = ns
                        ExplorerTree.EnableEventPost = True
                        ExplorerTree.SelectedNode = tn
                        InteractiveControl.CurrentFile(IO.Path.GetFileName(sSourcefile))
                    Case Else
                        InteractiveControl.RefreshList(False)

                        ExplorerTree.EnableEventPost = False
                        ExplorerTree.SelectedNode = ns
                        ExplorerTree.EnableEventPost = True
                End Select
            End If

        End If
    End Sub

    Private Sub AllowDragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ExplorerTree.DragEnter, InteractiveControl.DragEnter
        ' Accepting all effects for file-drop data only lets DragDrop fire for files; other data
        ' keeps the default None effect and cannot be dropped.
        If (e.Data.GetDataPresent(DataFormats.FileDrop)) Then

            ' Display the Copy cursor.
            e.Effect = DragDropEffects.All
        End If

    End Sub

    Private Sub SetDropModeCopy(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemSixteenth.Click
        ' The three drop menu items set the mode that ends the wait loops in the drop handlers.
        _dropMode = DropMode.Copy
    End Sub
    Private Sub SetDropModeMove(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemSeventeenth.Click
        _dropMode = DropMode.Move
    End Sub
    Private Sub SetDropModeCancel(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemEighteenth.Click
        _dropMode = DropMode.Cancel
    End Sub
    Private Sub OnDropDownClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripDropDownClosingEventArgs) Handles ContextMenuSecond.Closing
        ' Closing the menu without a choice, for example by Escape or a click elsewhere, turns
        ' AskMe into Cancel so a waiting drop loop ends.
        If _dropMode = DropMode.AskMe Then _dropMode = DropMode.Cancel

    End Sub

    ''' <summary>
    ''' Enable popup menubutton Paste from clipboard.
    ''' </summary>
    ''' <param name="sender">Das Quellobjekt</param>
    Private Sub UpdatePasteState(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TreeContextMenu.Opening


        ' While the list view is shown, the paste item is enabled only when the clipboard holds a
        ' file drop list, and the other command states are recomputed.
        If InteractiveControl.Visible Then

            If My.Computer.Clipboard.ContainsFileDropList Then
                MenuItemTwentyFirst.Enabled = True
            Else
                MenuItemTwentyFirst.Enabled = False
            End If
            UpdateMenuState()
        End If
    End Sub

    Private Sub AllowDragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ExplorerTree.DragOver, InteractiveControl.DragOver
        If (e.Data.GetDataPresent(DataFormats.FileDrop)) Then

            ' Display the Copy cursor.
            e.Effect = DragDropEffects.All
        End If
    End Sub

    ''' <summary>
    ''' Follows the same flow as HandleTreeDrop but copies or moves into the list's current folder,
    ''' then reloads the list for either mode.
    ''' </summary>
    Private Sub HandleFileListDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles InteractiveControl.DragDrop
        Dim FilToWrite() As String
        Dim TargetDir As String
        Dim pt As New Point(e.X, e.Y)
        InteractiveControl.PointToClient(pt)

        If Not sender Is Me Then

            _dropMode = DropMode.AskMe
            ContextMenuSecond.Show(pt)
            While (_dropMode = DropMode.AskMe)
                Application.DoEvents()
            End While
            ' A cancelled menu leaves the files untouched and the list as it was.
            If Not (_dropMode = DropMode.Cancel Or _dropMode = DropMode.AskMe) Then


                If e.Data.GetDataPresent(DataFormats.FileDrop) Then
                    TargetDir = InteractiveControl.CurrentPath() & "\"
                    If Not TargetDir = String.Empty Then
                        FilToWrite = CType(e.Data.GetData(DataFormats.FileDrop), String())

                        Dim i, lastIndex As Integer
                        lastIndex = FilToWrite.Length - 1

                        For i = 0 To lastIndex
                            Select Case _dropMode
                                Case DropMode.Copy
                                    My.Computer.FileSystem.CopyFile(FilToWrite(i), TargetDir & IO.Path.GetFileName(FilToWrite(i)), FileIO.UIOption.AllDialogs, FileIO.UICancelOption.DoNothing)
                                Case DropMode.Move
                                    My.Computer.FileSystem.MoveFile(FilToWrite(i), TargetDir & IO.Path.GetFileName(FilToWrite(i)), FileIO.UIOption.AllDialogs, FileIO.UICancelOption.DoNothing)
                                Case Else
                            End Select
                        Next
                    End If
                    Select Case _dropMode
                        Case DropMode.Copy
                            InteractiveControl.RefreshList(False)
                        Case DropMode.Move
                            InteractiveControl.RefreshList(False)
                    End Select
                End If

            End If
        End If
    End Sub

End Class
End Namespace
