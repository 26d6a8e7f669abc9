' Provides the main form's file commands: clipboard cut, copy and paste of files, enabling
' context-menu items, running an external tracer program and saving or converting its output,
' importing, search, reloading the language, batch conversion and extraction of selected files,
' and opening help. Cut and copy put a file drop list and a four-byte "Preferred DropEffect"
' stream on the clipboard. The two paste handlers read that stream back and store either
' DropMode.Move or DropMode.Copy in the shared _dropMode field before copying or moving files into
' InteractiveControl.CurrentPath. Most commands act on InteractiveControl when it is visible and
' otherwise on SearchView. Conversions pass files to Writer, NullHost and ExportJob and delete
' their temp files afterwards.
Imports System.ComponentModel
Imports System.IO

Namespace RaldeFen
Partial Public Class frmMain
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

#Region "Private Member"
#End Region

    ''' <summary>
    ''' Marks the selection for moving: the paste handlers turn the leading 2 of the effect stream
    ''' into DropMode.Move. The files come from InteractiveControl when it is visible, otherwise
    ''' from the one path selected in SearchView. If neither view is visible or nothing is selected,
    ''' the clipboard is left as it was.
    ''' </summary>
    Private Sub CutFilesToClipboard(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItemNineteenth.Click
        If InteractiveControl.Visible Then
            ' This parses as (SelectedFiles Is Nothing) = False, so it runs only when a selection
            ' array exists; an empty array still puts an empty drop list on the clipboard.
            If InteractiveControl.SelectedFiles Is Nothing = False Then
                Dim dataObj As New DataObject
                ' The effect is stored as a MemoryStream rather than a plain array because both
                ' paste handlers cast the clipboard data back to MemoryStream and read only byte
                ' 0.
                Dim Bytes1 As Byte() = {2, 0, 0, 0}
                Dim effectStream As New IO.MemoryStream()
                effectStream.Write(Bytes1, 0, Bytes1.Length)

                Dim DropList As New Specialized.StringCollection
                DropList.AddRange(InteractiveControl.SelectedFiles)
                dataObj.SetFileDropList(DropList)
                ' The format name must match the string the paste handlers look up, character for
                ' character, or they fall back to copying.
                dataObj.SetData("Preferred DropEffect", effectStream)
                My.Computer.Clipboard.SetDataObject(dataObj)
            End If
        Else
            If SearchView.Visible Then
                ' This parses as (path = String.Empty) = False, so it runs only for a non-empty
                ' path.
                If SearchView.GetSelectedPath() = String.Empty = False Then
                    Dim dataObj As New DataObject
                    Dim Bytes3 As Byte() = {2, 0, 0, 0}
                    Dim effectStream As New IO.MemoryStream()
                    effectStream.Write(Bytes3, 0, Bytes3.Length)

                    Dim DropList As New Specialized.StringCollection
                    ' SearchView yields a single path, so the drop list has exactly one entry
                    ' here.
                    DropList.Add(SearchView.GetSelectedPath())
                    dataObj.SetFileDropList(DropList)
                    dataObj.SetData("Preferred DropEffect", effectStream)
                    My.Computer.Clipboard.SetDataObject(dataObj)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Identical to the cut handler except for the leading 5, which the paste handlers read as
    ''' DropMode.Copy, so the source files stay where they are.
    ''' </summary>
    Private Sub CopyFilesToClipboard(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItemTwentieth.Click
        If InteractiveControl.Visible Then
            If InteractiveControl.SelectedFiles Is Nothing = False Then
                Dim dataObj As New DataObject
                Dim Bytes1 As Byte() = {5, 0, 0, 0}
                Dim effectStream As New IO.MemoryStream()
                effectStream.Write(Bytes1, 0, Bytes1.Length)

                Dim DropList As New Specialized.StringCollection

                DropList.AddRange(InteractiveControl.SelectedFiles)
                dataObj.SetFileDropList(DropList)
                dataObj.SetData("Preferred DropEffect", effectStream)
                My.Computer.Clipboard.SetDataObject(dataObj)
            End If
        Else
            If SearchView.Visible Then
                If SearchView.GetSelectedPath() = String.Empty = False Then
                    Dim dataObj As New DataObject
                    Dim Bytes3 As Byte() = {5, 0, 0, 0}
                    Dim effectStream As New IO.MemoryStream()
                    effectStream.Write(Bytes3, 0, Bytes3.Length)

                    Dim DropList As New Specialized.StringCollection
                    DropList.Add(SearchView.GetSelectedPath())
                    dataObj.SetFileDropList(DropList)
                    dataObj.SetData("Preferred DropEffect", effectStream)
                    My.Computer.Clipboard.SetDataObject(dataObj)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Pastes into the folder shown in InteractiveControl, and three different menu and button
    ''' items call it. The effect stream selects copy or move. Each file goes through
    ''' My.Computer.FileSystem with AllDialogs, so the shell shows progress and overwrite prompts.
    ''' UICancelOption.DoNothing makes a user cancel return quietly instead of throwing. Errors are
    ''' caught and shown, unlike in PasteFilesQuiet.
    ''' </summary>
    Private Sub PasteFiles(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItemTwentyFirst.Click, PasteMenuItem.Click, ExportButtonItem.Click
        If My.Computer.Clipboard.ContainsFileDropList Then
            Dim formatobj As IDataObject = My.Computer.Clipboard.GetDataObject()
            Dim Pos As Point = New Point(System.Windows.Forms.Cursor.Position.X, System.Windows.Forms.Cursor.Position.Y)
            InteractiveControl.PointToClient(Pos)
            ' Updated before each file is attempted, so after an error it names the file that
            ' failed.
            Dim lastFile As String = String.Empty

            If formatobj.GetDataPresent(DataFormats.FileDrop) Then
                ' The target folder always ends with a separator, so a file name can be appended
                ' directly.
                Dim targetFolder As String = InteractiveControl.CurrentPath + Path.DirectorySeparatorChar
                ' _dropMode is a form field rather than a local, so the mode picked here remains
                ' set after the handler returns.
                _dropMode = DropMode.Copy

                Dim buffer() As Byte = {5, 0, 0, 0}
                ' Only the first byte is checked. An effect other than 2 or 5 ends the paste
                ' before any file is touched; a list without an effect is copied.
                If formatobj.GetDataPresent("Preferred DropEffect") Then DirectCast(My.Computer.Clipboard.GetData("Preferred DropEffect"), IO.MemoryStream).Read(buffer, 0, buffer.Length)

                ' Example: after the cut handler the stream is {2,0,0,0} and gives Move; after the
                ' copy handler it is {5,0,0,0} and gives Copy.
                Select Case buffer(0)
                    Case 2
                        _dropMode = DropMode.Move
                    Case 5
                        _dropMode = DropMode.Copy
                    Case Else
                        Return
                End Select

                Try
                    If targetFolder <> String.Empty Then
                        ' GetData returns Object, and assigning it to String() relies on late
                        ' conversion, so this line needs Option Strict Off.
                        Dim files As String() = formatobj.GetData(DataFormats.FileDrop)
                        Dim lastIndex As Integer = files.Length - 1
                        For i = 0 To lastIndex
                            lastFile = files(i)
                            ' The full paths are compared in lower case. Pasting C:\Data\A.DAT
                            ' into C:\data therefore gives c:\data\a.dat on both sides, and the
                            ' file is skipped instead of being copied onto itself.
                            If files(i).ToLower <> (targetFolder + Path.GetFileName(files(i))).ToLower Then
                                Select Case _dropMode
                                    Case DropMode.Copy
                                        ' The target is always the source file name placed in the
                                        ' current folder, so pasting can never rename a file.
                                        My.Computer.FileSystem.CopyFile(files(i), targetFolder + Path.GetFileName(files(i)), FileIO.UIOption.AllDialogs, FileIO.UICancelOption.DoNothing)
                                    Case DropMode.Move
                                        My.Computer.FileSystem.MoveFile(files(i), targetFolder + Path.GetFileName(files(i)), FileIO.UIOption.AllDialogs, FileIO.UICancelOption.DoNothing)
                                End Select
                            End If
                        Next
                    End If
                Catch ex As Exception
                    ' An exception ends the loop. Files after the failing one are not processed,
                    ' while those already copied or moved stay that way. Execution then continues
                    ' to the view update below.
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                End Try

                ' This is also reached after a caught error, so the view flag is reset even when
                ' the paste stopped part way.
                Select Case _dropMode
                    Case DropMode.Copy
                        InteractiveControl.RefreshFileView = False
                        ' lastFile holds the last file attempted, so after a copy the view opens
                        ' at that name.
                        InteractiveControl.CurrentFile(Path.GetFileName(lastFile))
                        Return
                    Case DropMode.Move
                        InteractiveControl.RefreshFileView = False
                End Select
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs each time the main context menu opens. The two items are disabled while the tree's root
    ''' is selected. MenuItemTwentySecond, whose click runs PasteFilesQuiet, is enabled only while
    ''' the clipboard holds a file drop list.
    ''' </summary>
    Private Sub UpdateMenuState(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuMain.Opening
        If ExplorerTree.SelectedItem.Path = ExplorerTree.RootItem.Path Then
            MenuItemTwentySixth.Enabled = False
            MenuItemTwentyFifth.Enabled = False
        Else
            MenuItemTwentySixth.Enabled = True
            MenuItemTwentyFifth.Enabled = True
        End If

        ' This is the same test the paste handlers make first, so the item is enabled exactly when
        ' a paste would get past that check.
        If My.Computer.Clipboard.ContainsFileDropList Then
            MenuItemTwentySecond.Enabled = True
        Else
            MenuItemTwentySecond.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Same paste, but without catching errors, so a failure reaches the caller. The view is not
    ''' reopened afterwards.
    ''' </summary>
    Private Sub PasteFilesQuiet(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItemTwentySecond.Click
        ' Apart from the missing Try block and the final CurrentFile call, the steps match
        ' PasteFiles.
        If My.Computer.Clipboard.ContainsFileDropList Then
            Dim formatobj As IDataObject = My.Computer.Clipboard.GetDataObject()
            Dim Pos As Point = New Point(System.Windows.Forms.Cursor.Position.X, System.Windows.Forms.Cursor.Position.Y)
            InteractiveControl.PointToClient(Pos)

            ' Hier gibt es zu beachten das dieses DataObject nicht verändert werden darf!
            ' Diese Informationen sind wichtig für das einfügen der Dateien!!!!
            If formatobj.GetDataPresent(DataFormats.FileDrop) Then

                Dim targetFolder As String = InteractiveControl.CurrentPath + Path.DirectorySeparatorChar
                _dropMode = DropMode.Copy

                Dim buffer() As Byte = {5, 0, 0, 0}
                ' As in PasteFiles, only byte 0 of the buffer decides the mode, and a missing
                ' stream leaves the default 5, which means copy.
                If formatobj.GetDataPresent("Preferred DropEffect") Then DirectCast(My.Computer.Clipboard.GetData("Preferred DropEffect"), IO.MemoryStream).Read(buffer, 0, buffer.Length)

                Select Case buffer(0)
                    Case 2
                        _dropMode = DropMode.Move
                    Case 5
                        _dropMode = DropMode.Copy
                    Case Else
                        Return
                End Select

                If targetFolder <> String.Empty Then
                    Dim files As String() = formatobj.GetData(DataFormats.FileDrop)

                    Dim lastIndex As Integer = files.Length - 1
                    ' Any exception from CopyFile or MoveFile leaves this loop and the handler.
                    ' Files already processed are not rolled back.
                    For i = 0 To lastIndex
                        ' As in PasteFiles, a file is not pasted onto itself in its own folder.
                        If files(i).ToLower = (targetFolder + Path.GetFileName(files(i))).ToLower Then Continue For
                        Select Case _dropMode
                            Case DropMode.Copy
                                My.Computer.FileSystem.CopyFile(files(i), targetFolder + Path.GetFileName(files(i)), FileIO.UIOption.AllDialogs, FileIO.UICancelOption.DoNothing)
                            Case DropMode.Move
                                My.Computer.FileSystem.MoveFile(files(i), targetFolder + Path.GetFileName(files(i)), FileIO.UIOption.AllDialogs, FileIO.UICancelOption.DoNothing)
                        End Select
                    Next
                End If

                Select Case _dropMode
                    Case DropMode.Copy
                        InteractiveControl.RefreshFileView = False
                        Return
                    Case DropMode.Move
                        InteractiveControl.RefreshFileView = False
                End Select

            End If
        End If

    End Sub


    ''' <summary>
    ''' The context-menu item and the main-menu item share this handler.
    ''' </summary>
    Private Sub RefreshView(ByVal sender As Object, ByVal e As EventArgs) Handles ContextMenuItemSeventh.Click, MenuItemTwentyFourth.Click
        InteractiveControl.RefreshList()
    End Sub

    ''' <summary>
    ''' Starts NcTrace.exe from the program folder with the path of a new temp file as its only
    ''' argument, waits for it to exit, and on exit code 1 lets the user choose a target and runs an
    ''' ExportJob on the temp file. The process is disposed and the temp file deleted at the end,
    ''' whether or not anything was saved.
    ''' </summary>
    Private Sub RunExternalConverterAndSave(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonItemSixth.Click
        Dim sWorkingDirectory As String = Path.GetDirectoryName(Application.ExecutablePath)
        Const _ApplicationName As String = "NcTrace.exe"
        sWorkingDirectory = sWorkingDirectory & "\" & _ApplicationName

        ' GetTempFileName creates an empty file and returns its path, so the file already exists
        ' when NcTrace.exe starts.
        Dim tempfilePath As String = Path.GetTempFileName

        Dim myProcess As Process = Nothing
        Dim myProcessstartInfo As New ProcessStartInfo()
        myProcessstartInfo.FileName = sWorkingDirectory
        ' The "runas" verb requests elevation, and it only takes effect because UseShellExecute is
        ' True below.
        myProcessstartInfo.Verb = "runas"
        ' The quotes keep a temp path that contains spaces together as a single argument.
        myProcessstartInfo.Arguments = """" & tempfilePath & """"
        myProcessstartInfo.WindowStyle = ProcessWindowStyle.Normal
        myProcessstartInfo.UseShellExecute = True

        Dim form As New frmSelectMazak
        Dim index As Integer
        ' The selection dialog runs before NcTrace.exe starts. Its returned index is later passed
        ' to the export job as its second parameter.
        index = form.ShowDialog2()

        Try
            ' Start the process.
            myProcess = Process.Start(myProcessstartInfo)
        Catch
            ' If the start fails, for example because elevation is refused, myProcess stays
            ' Nothing. Every later step except deleting the temp file is then skipped.
            System.Windows.Forms.MessageBox.Show(_language.GetText(587, "Die Datei konnte nicht gestartet werden."), _language.GetText(591, "Sicherung fehlgeschlagen"), System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand)

        Finally
            If myProcess IsNot Nothing Then
                ' WaitForExit blocks the UI thread, so the form does not respond until NcTrace.exe
                ' exits.
                myProcess.WaitForExit()
            End If
        End Try

        If myProcess IsNot Nothing Then
            ' Only exit code 1 leads to saving. With any other code the temp file is simply
            ' deleted.
            If myProcess.ExitCode = 1 Then
                Dim sDialog As New SaveFileDialog
                sDialog.InitialDirectory = ExplorerTree.SelectPath
                sDialog.FileName = "M32TRACE.DAT"
                sDialog.Filter = "*.dat|*.dat|*.*|*.*" & _machineSettings.ReadString("General", "DefaultExt", ".m32")
                ' Comes from the machine settings under General/DefaultExt, with ".m32" when that
                ' entry is not set.
                sDialog.DefaultExt = _machineSettings.ReadString("General", "DefaultExt", ".m32")
                If sDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    ' Built the same way as in ImportFile, except that the source is NcTrace.exe's
                    ' temp file rather than a file the user picked.
                    Dim job As New ExportJob("#31608")
                    Me.Cursor = Cursors.WaitCursor
                    job.AddParameter(tempfilePath)
                    job.SetTargetFile(sDialog.FileName)
                    job.AddParameter(index)
                    job.SetExtension(_machineSettings.ReadString("General", "DefaultExt", ".m32"))
                    job.Show()
                    Me.Cursor = Cursors.Default
                End If
            End If
        End If


        If myProcess IsNot Nothing Then
            ' ExitCode has already been read above; once disposed, the object can no longer report
            ' it.
            myProcess.Dispose()
        End If

        Try
            ' The empty Catch ignores a failed delete, for example when the file is still locked,
            ' so the handler always finishes. This also runs when the start failed.
            File.Delete(tempfilePath)
        Catch
        End Try

    End Sub

    Private Sub NoOpClick(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    ''' <summary>
    ''' Launches NcTrace.exe in the same way as RunExternalConverterAndSave, but without the
    ''' selection dialog and without a conversion step; the temp file is saved as is. Once the
    ''' process has started, a save dialog always follows. Exit code 1 suggests M32TRACE.DAT, and
    ''' any other code suggests MT640TRACE.DAT.
    ''' </summary>
    Private Sub ExportRawFile(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonItemSeventh.Click
        Dim sWorkingDirectory As String = Path.GetDirectoryName(Application.ExecutablePath)
        Const _ApplicationName As String = "NcTrace.exe"
        sWorkingDirectory = sWorkingDirectory & "\" & _ApplicationName

        Dim tempfilePath As String = Path.GetTempFileName

        Dim myProcess As Process = Nothing
        Dim myProcessstartInfo As New ProcessStartInfo()
        myProcessstartInfo.FileName = sWorkingDirectory
        myProcessstartInfo.Verb = "runas"
        myProcessstartInfo.Arguments = """" & tempfilePath & """"
        myProcessstartInfo.WindowStyle = ProcessWindowStyle.Normal
        myProcessstartInfo.UseShellExecute = True


        Try
            ' Start the process.
            myProcess = Process.Start(myProcessstartInfo)
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(_language.GetText(596, "Die Datei konnte nicht gestartet werden."), _language.GetText(591, "Sicherung fehlgeschlagen"), System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand)

        Finally
            If myProcess IsNot Nothing Then
                myProcess.WaitForExit()
            End If
        End Try

        If myProcess IsNot Nothing Then
            If myProcess.ExitCode = 1 Then
                Dim sDialog As New SaveFileDialog
                sDialog.FileName = "M32TRACE.DAT"
                sDialog.Filter = "Dat-File (*.dat)|*.dat|All Files (*.*)|*.*"
                sDialog.DefaultExt = "DAT"
                If sDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    ' The dialog's default overwrite prompt has already asked about an existing
                    ' target before this copy runs.
                    FileCopy(tempfilePath, sDialog.FileName)
                End If
            Else
                Dim sDialog As New SaveFileDialog
                sDialog.FileName = "MT640TRACE.DAT"
                sDialog.Filter = "Dat-File (*.dat)|*.dat|All Files (*.*)|*.*"
                sDialog.DefaultExt = "DAT"
                If sDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    FileCopy(tempfilePath, sDialog.FileName)
                End If
            End If
        End If


        If myProcess IsNot Nothing Then
            myProcess.Dispose()
        End If

        Try
            File.Delete(tempfilePath)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Runs the same ExportJob as RunExternalConverterAndSave on a .dat file the user picks. The
    ''' selection dialog appears first, even if the user then cancels the file dialog. The suggested
    ''' target name is the source name without its extension, and the configured default extension
    ''' is added to it.
    ''' </summary>
    Private Sub ImportFile(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonItemEighth.Click

        Dim ofd As New OpenFileDialog
        Dim Form As New frmSelectMazak
        Dim index As Integer = Form.ShowDialog2()

        ofd.FileName = String.Empty
        ofd.Filter = "Dat-File (*.dat)|*.dat|All Files (*.*)|*.*"
        ofd.DefaultExt = "DAT"
        If ofd.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim sDialog As New SaveFileDialog
            sDialog.InitialDirectory = ExplorerTree.SelectPath
            ' Example: choosing C:\in\part.dat suggests "part", which becomes part.m32 when
            ' General/DefaultExt is unset.
            sDialog.FileName = Path.GetFileNameWithoutExtension(ofd.FileName)
            sDialog.Filter = "*.dat|*.dat|*.*|*.*" & _machineSettings.ReadString("General", "DefaultExt", ".m32")
            sDialog.DefaultExt = _machineSettings.ReadString("General", "DefaultExt", ".m32")
            If sDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim job As New ExportJob("#31608")
                Me.Cursor = Cursors.WaitCursor
                job.AddParameter(ofd.FileName)
                job.SetTargetFile(sDialog.FileName)
                job.AddParameter(index)
                job.SetExtension(_machineSettings.ReadString("General", "DefaultExt", ".m32"))
                job.Show()
                Me.Cursor = Cursors.Default
            End If

        End If
    End Sub
    Private Sub NoOpLoad(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Private Sub KeyDownPlaceholder(ByVal sender As Object, ByVal e As KeyEventArgs)

    End Sub
    Private Sub KeyPressPlaceholder(ByVal sender As Object, ByVal e As KeyEventArgs)

    End Sub

    Private Sub KeyUpPlaceholder(ByVal sender As Object, ByVal e As KeyEventArgs)

    End Sub

    ''' <summary>
    ''' KeyDown fires before the typed character reaches the box, so SearchText holds the text as it
    ''' was before this key. Pressing Enter searches with the current text in whichever view is
    ''' visible, and InteractiveControl takes precedence.
    ''' </summary>
    Private Sub OnSearchKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxItemMain.KeyDown

        InteractiveControl.SearchText = TextBoxItemMain.Text

        If e.KeyCode = Keys.Enter Then
            If InteractiveControl.Visible Then
                InteractiveControl.SearchFiles(TextBoxItemMain.Text)
            Else
                If SearchView.Visible Then
                    SearchView.FilterItems(TextBoxItemMain.Text)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the first-start dialog, then reloads texts from "&lt;Language&gt;.lng" in the program
    ''' folder. For example, Options/Language=en loads "&lt;program folder&gt;\en.lng". With no language
    ''' set, only the panel title and the layout are refreshed.
    ''' </summary>
    Private Sub ApplyLanguageSettings(ByVal sender As Object, ByVal e As EventArgs)
        ' The language setting is read only after this modal dialog closes, so a change it makes
        ' to _appSettings takes effect in the same call.
        Dim Form As New frmFirstStart()
        Form.Settings = _appSettings
        Form.CurrentMachine = _machineSettings
        Form.ShowDialog(Me)
        ' This parses as (value = String.Empty) = False, so translation runs only when
        ' Options/Language is set.
        If _appSettings.ReadString("Options", "Language", String.Empty) = String.Empty = False Then
            _language.LanguageFile = IO.Path.GetDirectoryName(Application.ExecutablePath) & "\" & _appSettings.ReadString("Options", "Language", String.Empty) & ".lng"
            _language.Unicode = True
            ' The form and each context menu are translated by separate calls, always with Me as
            ' the second argument.
            _language.Translate(Me, Me)
            _language.Translate(TreeContextMenu, Me)
            _language.Translate(ContextMenuMain, Me)
            _language.Translate(ContextMenuSecond, Me)

            ' The file converter is pointed at the same .lng path as _language, so converter texts
            ' follow the same language.
            Me._fileConverter.LanguageFile(IO.Path.GetDirectoryName(Application.ExecutablePath) & "\" & _appSettings.ReadString("Options", "Language", String.Empty) & ".lng")
            With MainRibbon.SystemText
                .MaximizeRibbonText = _language.GetText(13184, 13198, 13089)
                .MinimizeRibbonText = _language.GetText(13184, 13128, 12771)
                .QatAddItemText = _language.GetText(13184, 12802, 12697)
                .QatCustomizeMenuLabel = _language.GetText(13184, 12743, 12899)
                .QatCustomizeText = _language.GetText(13184, 12941, 12899)
                .QatDialogAddButton = _language.GetText(13184, 12834, 12861)
                .QatDialogCancelButton = _language.GetText(13184, 12878, 12146)
                .QatDialogCaption = _language.GetText(13184, 15594, 12899)
                .QatDialogCategoriesLabel = _language.GetText(13184, 15619, 15520)
                .QatDialogOkButton = _language.GetText(13184, 15548, 12211)
                .QatDialogPlacementCheckbox = _language.GetText(13184, 15700, "")
                .QatDialogRemoveButton = _language.GetText(13184, 15735, 15635)
                .QatPlaceAboveRibbonText = _language.GetText(13184, 15649, 15679)
                .QatPlaceBelowRibbonText = _language.GetText(13184, 15359, 15261)
                .QatRemoveItemText = _language.GetText(13184, 15452, 15476)
            End With
        End If

        PanelMain.Text = _language.GetText(16046, 16065)

        ' New texts can change item widths, so each ribbon bar, then the ribbon itself and finally
        ' the form, are laid out again and repainted.
        HomeRibbonBar.RecalcLayout()
        ToolsRibbonBar.RecalcLayout()
        ButtonItemFourth.RecalcSize()
        RibbonBarMain.RecalcLayout()
        ViewRibbonBar.RecalcLayout()
        RibbonBarSecond.RecalcLayout()


        MainRibbon.RecalcLayout()
        MainRibbon.Refresh()

        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Refuses to run while _isBusy is set. For each selected file that exists and is flagged by
    ''' GetFileKind, the machine type chooses a Writer method and an output extension beside the
    ''' source: Model640 gives .VM32, MillTurn640 gives .TH2 and MillTurn640Pro gives .MT6. Other
    ''' types are skipped. Any exception is shown once and stops the remaining files.
    ''' </summary>
    Private Sub ConvertSelectedFiles(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonItemSixteenth.Click
        If _isBusy Then
            MsgBox(_language.GetText(16086, 16182), MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Dim Continue32 As Boolean = False

        Try

            Dim filterList As String() = InteractiveControl.SelectedFiles
            ' With nothing selected there is nothing to convert.
            If filterList Is Nothing Then Exit Sub
            For Each item As String In filterList

                If File.Exists(item) = True Then

                    Select Case LocalizedText.GetFileKind(item)
                        Case LocalizedText.FileKind.NC_TYP_WINDOWS
                            Continue32 = True
                        Case LocalizedText.FileKind.NC_MAZATROL_TYP_NICHT_ERKANNT
                    End Select

                    Dim ncTyp As LocalizedText.MachineType = LocalizedText.DetectMachineType(item)

                    If Continue32 = True Then
                        Select Case ncTyp
                            Case LocalizedText.MachineType.Model640
                                ' Example: C:\nc\part.dat detected as Model640 is written to
                                ' C:\nc\part.VM32 in the same folder.
                                Dim ncName As String = (Path.ChangeExtension(item, ".VM32"))
                                Writer.M640convert(item, ncName)
                            Case LocalizedText.MachineType.MillTurn640
                                Dim Name As String = Path.ChangeExtension(item, ".TH2")
                                Writer.t640convert(item, Name)
                            Case LocalizedText.MachineType.MillTurn640Pro
                                Dim Name As String = Path.ChangeExtension(item, ".MT6")
                                Writer.ProConvert(item, Name)
                            Case Else

                        End Select
                    End If

                End If
            Next

            InteractiveControl.RefreshFileView = False

            ' The list view is cleared only after every file has been handled. An exception skips
            ' this, along with the refresh flag.
            ItemListView.Items.Clear()
            UpdateMenuState()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub RefreshSearch(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonItemTwelfth.Click
        InteractiveControl.SearchFiles(TextBoxItemMain.Text)
    End Sub

    Private Sub OnIdlePlaceholder(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    ''' <summary>
    ''' For each selected file that exists, Tool640 and MillTurn640 files produce a .P68 beside the
    ''' source, and Model640 files produce a .PP3. Other types are skipped. Exceptions are not
    ''' caught here, so a failure stops the remaining files.
    ''' </summary>
    Private Sub ExtractSelectedFiles(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonItemSeventeenth.Click


        Dim filterList As String() = InteractiveControl.SelectedFiles
        ' With nothing selected there is nothing to extract.
        If filterList Is Nothing Then Exit Sub
        For Each item As String In filterList
            If File.Exists(item) = True Then

                Dim Result As LocalizedText.MachineType = LocalizedText.DetectMachineType(item)

                If Result = LocalizedText.MachineType.Tool640 Or Result = LocalizedText.MachineType.MillTurn640 Then
                    Dim TemP2 As String = IO.Path.GetTempFileName()
                    Dim namesFile As String = IO.Path.GetTempFileName()
                    Dim headerFile As String = IO.Path.GetTempFileName()
                    Dim p68File As String = IO.Path.ChangeExtension(item, ".P68")
                    ' headerFile and namesFile are empty temp files that exist only for this call.
                    ' The result goes to p68File, for example C:\nc\part.dat gives C:\nc\part.P68.
                    NullHost.P68Generator(item, String.Empty, headerFile, namesFile, p68File)
                    ' Every temp file created for this item is removed before the next item is
                    ' handled.
                    For Each sTemp As String In {TemP2, namesFile, headerFile}
                        File.Delete(sTemp)
                    Next
                ElseIf Result = LocalizedText.MachineType.Model640 Then
                    Dim programsFile As String = Path.GetTempFileName()
                    Dim pp3File As String = Path.ChangeExtension(item, ".PP3")
                    Dim header As String = String.Empty
                    Dim typeName As String = String.Empty
                    NullHost.TextFilesExtractor(item, typeName, header, programsFile)
                    ' The combinator gets the same temp file and header string that were given to
                    ' the extractor, so it must run after it.
                    NullHost.TextFilesKombinator(programsFile, header, pp3File)
                    File.Delete(programsFile)

                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' For each selected file that exists, calls NullHost.P68Generator twice to produce a .m32
    ''' beside the source. Before that, it works out a program name and a machine type from the
    ''' file's content. A file kind it does not recognise shows a message and ends the whole
    ''' handler, so the remaining files and the final view flag are skipped.
    ''' </summary>
    Private Sub ConvertSelectedFilesToFormat(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonItemEighteenth.Click
        If InteractiveControl.SelectedFiles Is Nothing = False Then
            Dim filterList As String() = InteractiveControl.SelectedFiles

            Dim index As Integer = 0

            While index < filterList.Length

                Dim item As String = filterList(index)
                If File.Exists(item) Then
                    Dim headerFile As String = Path.GetTempFileName
                    Dim p68File As String = Path.GetTempFileName
                    Dim namesFile As String = Path.GetTempFileName
                    Dim tempi As String = Path.GetTempFileName

                    Dim longNames As String()
                    Dim programName As String
                    Dim m32File As String = Path.ChangeExtension(item, ".m32")
                    Dim baseName As String
                    Dim typeName As String = String.Empty

                    Dim Result As LocalizedText.MachineType = LocalizedText.DetectMachineType(item)
                    Dim deviceType As LocalizedText.FileKind = LocalizedText.GetFileKind(item)


                    longNames = LocalizedText.GetProgramNames(item)
                    programName = "O1001"
                    ' If GetProgramNames finds no names, "O1001" is used. Otherwise the first name
                    ' is used with trailing NUL characters removed, so "O1234" followed by NULs
                    ' becomes "O1234".
                    If longNames.Length > 0 Then
                        programName = longNames(0).TrimEnd(ControlChars.NullChar)
                    End If

                    ' Every branch either sets Result or leaves the handler. MF432 and MT_PRO map
                    ' to MillTurn640, SYNCHRON maps to Model640, and any other kind stops
                    ' processing.
                    Select Case deviceType
                        Case LocalizedText.FileKind.NC_MAZATROL_TYP_M32_MF432
                            Result = LocalizedText.MachineType.MillTurn640

                        Case LocalizedText.FileKind.NC_MAZATROL_TYP_M32_SYNCHRON
                            Result = LocalizedText.MachineType.Model640
                        Case Else
                            If deviceType = LocalizedText.FileKind.NC_MAZATROL_TYP_MT_PRO Then
                                Result = LocalizedText.MachineType.MillTurn640
                            Else
                                MessageBox.Show("Unbekannter Dateityp")
                                Exit Sub
                            End If
                    End Select

                    baseName = Path.GetFileNameWithoutExtension(item)

                    ' Both calls share headerFile, namesFile and p68File, so they must run in this order.
                    NullHost.P68Generator(item, typeName, headerFile, namesFile, p68File)
                    ' Compared with the first call, namesFile and headerFile swap places. Example:
                    ' C:\nc\part.dat passes C:\nc\part.m32 with base name "part".
                    NullHost.P68Generator(m32File, baseName, namesFile, headerFile, p68File, programName, Result)
                    For Each sTemp As String In {headerFile, p68File, namesFile, tempi}
                        File.Delete(sTemp)
                    Next

                End If

                ' The index advances for missing files too, so a path that no longer exists is
                ' skipped rather than ending the loop.
                index = index + 1
            End While
            InteractiveControl.RefreshFileView = False

        End If
    End Sub

    Private Sub OnShownPlaceholder(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    ''' <summary>
    ''' A RaldeFen.pdf beside the assembly is preferred. Otherwise the CHM is chosen from the
    ''' language file name, e.g. "EN.lng" gives "en" and opens RaldeFen_EN.chm. Unknown codes and an
    ''' unset language fall back to RaldeFen_DE.chm.
    ''' </summary>
    Private Sub ShowHelp(ByVal sender As Object, ByVal e As EventArgs) Handles HelpButtonItem.Click, MenuItemEleventh.Click
        ' The PDF is looked for beside the running assembly and, if found, is opened through
        ' Process.Start with the file's associated program.
        Dim helpPath As String = Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly.Location) & "\RaldeFen.pdf"
        If File.Exists(helpPath) = True Then
            Process.Start(helpPath)
        Else
            Dim helpfile As String = "RaldeFen_DE.chm"

            Dim sprache As String
            If String.IsNullOrEmpty(_language.Language) Then
                sprache = "de"
            Else
                ' Lower-casing before the comparisons below lets "EN.lng" and "en.lng" both select
                ' the English file.
                sprache = Path.GetFileNameWithoutExtension(_language.Language.ToLower)
            End If

            ' These are separate If tests, and the language code for Spanish is checked as "sp".
            ' At most one can match, and otherwise the initial RaldeFen_DE.chm stays in place.
            If sprache = "de" Then
                helpfile = "RaldeFen_DE.chm"
            End If

            If sprache = "en" Then
                helpfile = "RaldeFen_EN.chm"
            End If
            If sprache = "fr" Then
                helpfile = "RaldeFen_FR.chm"
            End If
            If sprache = "sp" Then
                helpfile = "RaldeFen_SP.chm"
            End If
            If sprache = "it" Then
                helpfile = "RaldeFen_IT.chm"
            End If
            DWHelp.Help.ShowHelp(helpfile, "", String.Empty, True)
        End If
    End Sub

End Class
End Namespace
