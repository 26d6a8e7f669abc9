' Handles the main form's file manager actions. It pastes files from the clipboard into wb's
' current folder and enables the paste menu item. It runs CONNECT.EXE to fetch data into a
' temporary file, converts and exports data files, and encodes and decodes the selected files. It
' also switches the interface language and opens the manual. Pasting reads the clipboard's file
' list and Explorer's drop effect into the shared PasteMode field, copies or moves each file, then
' refreshes wb. The CONNECT.EXE handlers share one order: create a temporary file, start the
' program elevated with that file as argument, wait for it, act on its exit code, and delete the
' file last.
Imports System.ComponentModel
Imports System.IO

Namespace GARDENOR
Partial Public Class frmMain
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    '----------------------------------------------------- File Manager-------------------------------------------------
#Region "File Manager"

    ''' <summary>
    ''' Pastes the clipboard's file list into the folder from wb.CurrentPath as a copy or a move,
    ''' chosen from the drop effect, then refreshes wb; after a copy it also passes the last file
    ''' handled to wb.CurrentFile.
    ''' </summary>
    Private Sub FileManager_Paste(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If My.Computer.Clipboard.ContainsFileDropList Then
            Dim clipboardData As IDataObject = My.Computer.Clipboard.GetDataObject

            'Get original control position
            Dim gPoint As Point = New Point(System.Windows.Forms.Cursor.Position.X, System.Windows.Forms.Cursor.Position.Y)

            'Convert it to client location
            wb.PointToClient(gPoint)

            ' Holds the last file the loop reached, so after pasting A.prg and B.prg by copy,
            ' B.prg is the name passed to wb.CurrentFile; it stays empty if the list holds no
            ' files.
            Dim filePath As String = String.Empty

            If clipboardData.GetDataPresent(DataFormats.FileDrop) Then
                Dim i As Integer
                ' The trailing separator lets each file name be appended directly, e.g. "D:\Prog"
                ' becomes "D:\Prog\P1.prg".
                Dim DropPath As String = wb.CurrentPath() & Path.DirectorySeparatorChar

                ' Copy is the default mode until the drop effect has been read.
                PasteMode = DropMode.Copy

                'retrieve the mode of drop
                Dim bt(3) As Byte
                ' Explorer stores the cut or copy choice as a 4-byte "Preferred DropEffect" value.
                ' Only the low byte is checked: 2 is move, and 5 is copy plus link (1 or 4). A list
                ' from a program that sets no drop effect is copied.
                Dim DropEffect As MemoryStream = CType(My.Computer.Clipboard.GetData("Preferred DropEffect"), MemoryStream)
                If DropEffect Is Nothing Then bt(0) = 5 Else DropEffect.Read(bt, 0, bt.Length)

                'check if the drop mode is Move or Copy
                Select Case bt(0)
                    'Move=2
                    Case 2
                        PasteMode = DropMode.Move
                        'Copy=5
                    Case 5
                        PasteMode = DropMode.Copy
                    Case Else
                        ' Any other low byte, such as 1 for copy alone, leaves the handler without
                        ' pasting or refreshing anything.
                        Exit Sub
                End Select

                Try
                    If DropPath <> String.Empty Then

                        Dim filesPasted() As String = CType(clipboardData.GetData(DataFormats.FileDrop), String())
                        For i = 0 To filesPasted.Length - 1
                            filePath = filesPasted(i)
                            ' A file is skipped when its target equals its own path, compared in
                            ' lower case: pasting D:\Prog\P1.prg into D:\Prog gives the target
                            ' d:\prog\p1.prg, the same as the source, so nothing is copied or
                            ' moved.
                            If Not filesPasted(i).ToLower = (DropPath & Path.GetFileName(filesPasted(i))).ToLower Then
                                Select Case PasteMode
                                    Case DropMode.Move
                                        ' AllDialogs shows the system progress and overwrite
                                        ' prompts, and DoNothing means a user who cancels gets no
                                        ' exception, so the loop goes on to the next file.
                                        My.Computer.FileSystem.MoveFile(filesPasted(i), DropPath & Path.GetFileName(filesPasted(i)), FileIO.UIOption.AllDialogs, FileIO.UICancelOption.DoNothing)

                                    Case DropMode.Copy
                                        My.Computer.FileSystem.CopyFile(filesPasted(i), DropPath & Path.GetFileName(filesPasted(i)), FileIO.UIOption.AllDialogs, FileIO.UICancelOption.DoNothing)

                                End Select
                            End If
                        Next
                    End If

                Catch ex As Exception
                    ' The first failing file ends the loop, so later files in the list are not
                    ' pasted; the refresh below still runs because it sits outside the Try.
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                End Try

                ' After a copy, the file named by filePath is also passed to wb.CurrentFile; a
                ' move only refreshes the list.
                Select Case PasteMode
                    Case DropMode.Copy
                        wb.RefreshList(False)
                        wb.CurrentFile(Path.GetFileName(filePath))
                    Case DropMode.Move
                        wb.RefreshList(False)
                End Select

            End If
        End If
    End Sub

    ''' <summary>
    ''' Enables the popup's paste item only while the clipboard holds a file list; the popup itself
    ''' is never cancelled here.
    ''' </summary>
    Private Sub FileManager_Popup(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs)
        If My.Computer.Clipboard.ContainsFileDropList Then
            popPaste.Enabled = True
        Else
            popPaste.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' This does the same as FileManager_Paste but has no catch. An error from the file system
    ''' leaves this handler.
    ''' </summary>
    Private Sub FileManager_PasteVersion(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If My.Computer.Clipboard.ContainsFileDropList Then
            Dim clipboardData As IDataObject = My.Computer.Clipboard.GetDataObject

            'Get original control position
            Dim gPoint As Point = New Point(System.Windows.Forms.Cursor.Position.X, System.Windows.Forms.Cursor.Position.Y)

            'Convert it to client location
            wb.PointToClient(gPoint)

            If clipboardData.GetDataPresent(DataFormats.FileDrop) Then
                Dim i As Integer
                Dim DropPath As String = wb.CurrentPath() & Path.DirectorySeparatorChar

                PasteMode = DropMode.Copy

                'retrieve the mode of drop
                Dim bt(3) As Byte
                Dim DropEffect As MemoryStream = CType(My.Computer.Clipboard.GetData("Preferred DropEffect"), MemoryStream)
                ' A missing drop effect counts as copy here too, and any low byte other than 2 or
                ' 5 leaves without pasting.
                If DropEffect Is Nothing Then bt(0) = 5 Else DropEffect.Read(bt, 0, bt.Length)

                'check if the drop mode is Move or Copy
                Select Case bt(0)
                    'Move=2
                    Case 2
                        PasteMode = DropMode.Move
                        'Copy=5
                    Case 5
                        PasteMode = DropMode.Copy
                    Case Else
                        Exit Sub
                End Select

                If DropPath <> String.Empty Then

                    Dim filesPasted() As String = CType(clipboardData.GetData(DataFormats.FileDrop), String())
                    For i = 0 To filesPasted.Length - 1
                        ' As in FileManager_Paste, a file is not pasted onto itself.
                        If Not filesPasted(i).ToLower = (DropPath & Path.GetFileName(filesPasted(i))).ToLower Then
                            Select Case PasteMode
                                Case DropMode.Move
                                    My.Computer.FileSystem.MoveFile(filesPasted(i), DropPath & Path.GetFileName(filesPasted(i)), FileIO.UIOption.AllDialogs, FileIO.UICancelOption.DoNothing)

                                Case DropMode.Copy
                                    My.Computer.FileSystem.CopyFile(filesPasted(i), DropPath & Path.GetFileName(filesPasted(i)), FileIO.UIOption.AllDialogs, FileIO.UICancelOption.DoNothing)

                            End Select
                        End If
                    Next
                End If

                ' Both modes only refresh wb; unlike FileManager_Paste, no file is passed to
                ' wb.CurrentFile afterwards.
                Select Case PasteMode
                    Case DropMode.Copy
                        wb.RefreshList(False)
                    Case DropMode.Move
                        wb.RefreshList(False)
                End Select
            End If
        End If
    End Sub

    Private Sub FileManager_EnablePasteScript(ByVal sender As System.Object, ByVal e As System.EventArgs)
        wb.RefreshList()
    End Sub

    ''' <summary>
    ''' Runs CONNECT.EXE to write received data into a temporary file. When it exits with code 1,
    ''' the file is exported through an ExportJob to a target the user picks.
    ''' </summary>
    Private Sub FileManager_EditEx(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' CONNECT.EXE is looked for in the folder of the running executable.
        Dim connectProgram As String = System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\CONNECT.EXE"
        ' GetTempFileName creates an empty file with a unique name; CONNECT.EXE gets its path, and
        ' the file is deleted at the end of this method.
        Dim DataFileName As String = System.IO.Path.GetTempFileName()
        Dim start_info As ProcessStartInfo
        Dim proc As Process = Nothing
        ' Describe the program to run: filename and arguments.
        start_info = New ProcessStartInfo()
        start_info.FileName = connectProgram
        ' The runas verb asks Windows to start the program elevated; verbs are only honoured when
        ' UseShellExecute is True, as set below.
        start_info.Verb = "runas"
        ' The path is wrapped in quotes so a temporary folder with spaces, such as C:\Temp
        ' Dir\tmp1.tmp, stays one argument.
        start_info.Arguments = """" & DataFileName & """"

        ' Use a normal window style.
        start_info.WindowStyle = ProcessWindowStyle.Normal
        start_info.UseShellExecute = True

        Dim machineDialog As frmSelectMazak = New frmSelectMazak
        ' The machine type is asked for before CONNECT.EXE starts and is later passed to the
        ' export job as its second AddParameter value.
        Dim machineType As Integer = machineDialog.ShowDialog2()

        Try
            ' If the start fails, for instance when the elevation prompt is declined, the error is
            ' shown and proc stays Nothing, so no dialog follows and only the temporary file is
            ' deleted.
            proc = Process.Start(start_info)
        Catch ex As Exception
            MessageBox.Show(MainLanguage.GetText("CreateError", "Unable to start the program!"), MainLanguage.GetText("Creating", "Creating"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If Not proc Is Nothing Then
                ' WaitForExit blocks the form until CONNECT.EXE ends, so its exit code and the
                ' data file are complete when they are read below.
                proc.WaitForExit()
            End If
        End Try

        If Not proc Is Nothing Then
            ' Only exit code 1 leads to the export; any other code goes straight to the cleanup.
            If proc.ExitCode = 1 Then
                Dim saveDialog As New SaveFileDialog
                saveDialog.InitialDirectory = expTree.SelectPath

                saveDialog.FileName = "Pugin_List"
                ' The filter and default extension come from CONFIG/DataFileType, with ".dat" when
                ' it is unset, giving the filter OutDataFile|*.dat.
                saveDialog.Filter = "OutDataFile|*" & CurrentMachine.ReadString("CONFIG", "DataFileType", ".dat")
                saveDialog.DefaultExt = CurrentMachine.ReadString("CONFIG", "DataFileType", ".dat")
                If saveDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    ' The job gets the received data file, the chosen target, the machine type and
                    ' the extension in that order, and the wait cursor is shown around its Show
                    ' call.
                    Dim exportJob As RaldeFen.ExportJob = New RaldeFen.ExportJob("DB")
                    Me.Cursor = Cursors.WaitCursor
                    exportJob.AddParameter(DataFileName)
                    exportJob.SetTargetFile(saveDialog.FileName)
                    exportJob.AddParameter(machineType)
                    exportJob.SetExtension(CurrentMachine.ReadString("CONFIG", "DataFileType", ".dat"))
                    exportJob.Show()
                    Me.Cursor = Cursors.Default
                End If
            End If
        End If
        ' Whether or not the export ran, the process is disposed if it started, and a failed
        ' delete of the temporary file is ignored.
        If Not proc Is Nothing Then proc.Dispose()
        Try
            File.Delete(DataFileName)
        Catch ex As Exception
        End Try

    End Sub

    Private Sub ButtonItemEditDirectXText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Works like FileManager_EditEx but asks for no machine type and runs no export: the received
    ''' temporary file is copied as it is to a .pin file the user names.
    ''' </summary>
    Private Sub ButtonItemReceiveData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim connectProgram As String = System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\CONNECT.EXE"
        Dim DataFileName As String = System.IO.Path.GetTempFileName()
        Dim start_info As ProcessStartInfo
        Dim proc As Process = Nothing
        ' Describe the program to run: filename and arguments.
        start_info = New ProcessStartInfo()
        start_info.FileName = connectProgram
        start_info.Verb = "runas"
        start_info.Arguments = """" & DataFileName & """"

        ' Use a normal window style.
        start_info.WindowStyle = ProcessWindowStyle.Normal
        start_info.UseShellExecute = True

        Try
            proc = Process.Start(start_info)
        Catch ex As Exception
            MessageBox.Show(MainLanguage.GetText("CreateError", "Unable to start the program!"), MainLanguage.GetText("Creating", "Creating"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If Not proc Is Nothing Then
                proc.WaitForExit()
            End If
        End Try

        If Not proc Is Nothing Then
            ' Exit code 1 offers Pugin_List as the name, and any other exit code offers Log_List;
            ' both copy the same temporary file.
            If proc.ExitCode = 1 Then
                Dim saveDialog As New SaveFileDialog
                saveDialog.FileName = "Pugin_List"
                saveDialog.Filter = "InDataFile|*.pin"
                saveDialog.DefaultExt = ".pin"
                If saveDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    ' The copy is made before the temporary file is deleted below, so the saved
                    ' .pin keeps CONNECT.EXE's output.
                    FileCopy(DataFileName, saveDialog.FileName)
                End If
            Else
                Dim saveLogDialog As New SaveFileDialog
                saveLogDialog.FileName = "Log_List"
                saveLogDialog.Filter = "InDataFile|*.pin"
                saveLogDialog.DefaultExt = ".pin"
                If saveLogDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    FileCopy(DataFileName, saveLogDialog.FileName)
                End If
            End If
        End If
        ' As in FileManager_EditEx, the cleanup runs whether or not a file was saved.
        If Not proc Is Nothing Then proc.Dispose()
        Try
            File.Delete(DataFileName)
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Converts an existing .pin file through the same ExportJob steps as FileManager_EditEx, using
    ''' the chosen file in place of received data.
    ''' </summary>
    Private Sub ButtonItemEditSCRIPTConverter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim openDialog As New OpenFileDialog

        Dim machineDialog As frmSelectMazak = New frmSelectMazak
        ' The machine type is asked for first, even if the open dialog is cancelled afterwards.
        Dim machineType As Integer = machineDialog.ShowDialog2()
        openDialog.FileName = String.Empty
        openDialog.Filter = "InDataFile|*.pin"
        openDialog.DefaultExt = ".pin"

        If openDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Dim saveDialog As New SaveFileDialog
            saveDialog.InitialDirectory = expTree.SelectPath
            ' The output name starts as the input's base name, so Job7.pin is offered as Job7 with
            ' the DataFileType extension, for example Job7.dat.
            saveDialog.FileName = System.IO.Path.GetFileNameWithoutExtension(openDialog.FileName)
            saveDialog.Filter = "OutDataFile|*" & CurrentMachine.ReadString("CONFIG", "DataFileType", ".dat")
            saveDialog.DefaultExt = CurrentMachine.ReadString("CONFIG", "DataFileType", ".dat")
            If saveDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Dim exportJob As RaldeFen.ExportJob = New RaldeFen.ExportJob("DB")
                Me.Cursor = Cursors.WaitCursor
                exportJob.AddParameter(openDialog.FileName)
                exportJob.SetTargetFile(saveDialog.FileName)
                exportJob.AddParameter(machineType)
                exportJob.SetExtension(CurrentMachine.ReadString("CONFIG", "DataFileType", ".dat"))
                exportJob.Show()
                Me.Cursor = Cursors.Default
            End If
        End If

    End Sub

    Private Sub Main_Ribbon_DragDrop(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Main_Ribbon_PreviewKeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    End Sub

    Private Sub Main_Ribbon_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    End Sub

    Private Sub Main_Ribbon_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    End Sub

    ''' <summary>
    ''' Picks the manual name from the current language file name and opens it as xml through
    ''' DWHelp.Help.ShowHelp.
    ''' </summary>
    Private Sub ButtonItemShowManual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim helpmanual As String = "MazView"
        Dim language As String
        If MainLanguage.Language Is Nothing Then
            language = "hungarian"
        Else
            ' The language is the lower-cased file name without its extension, so German.lng gives
            ' german; with no language file it is taken as hungarian.
            language = Path.GetFileNameWithoutExtension(MainLanguage.Language.ToLower)
        End If
        If language = "hungarian" Then
            helpmanual = "MazView"
        End If
        If language = "german" Then
            helpmanual = "MAZVIEWD"
        End If
        If language = "english" Then
            helpmanual = "MAZVIEWE"
        End If
        ' This test runs last: any language other than hungarian or english gets the same manual
        ' as german, so French.lng gives that one too.
        If language <> "hungarian" And language <> "english" Then
            helpmanual = "MAZVIEWD"
        End If
        Call DWHelp.Help.ShowHelp(helpmanual, "xml", String.Empty, True)
        Call DWHelp.Help.ShowHelp(helpmanual, "xml", String.Empty, True)
    End Sub

    ''' <summary>
    ''' Every key release copies ti.Text into wb.SearchText, but only Enter runs wb.SearchFiles with
    ''' that text.
    ''' </summary>
    Private Sub ComboBoxExFilterList_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        wb.SearchText = ti.Text
        If e.KeyCode = Keys.Enter Then
            wb.SearchFiles(ti.Text)
        End If
    End Sub

    ''' <summary>
    ''' Shows frmFirstStart modally, then reloads the translations from the language chosen there
    ''' and lays out the ribbon bars again.
    ''' </summary>
    Private Sub ButtonItemChangeLanguage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        frmFirstStart.ShowDialog(Me)

        ' An empty CONFIG/Language setting skips the translation, but the manual button text and
        ' the layout below are still updated.
        If Settings.ReadString("CONFIG", "Language", "") <> String.Empty Then
            ' The file sits beside the executable and is named after the setting, so german gives
            ' german.lng in the executable's folder; m_FileConverter is given the same path.
            MainLanguage.LanguageFile = System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\" & Settings.ReadString("CONFIG", "Language", "") & ".lng"
            MainLanguage.Unicode = True
            MainLanguage.Translate(Me, Me)
            MainLanguage.Translate(MenuStrip1, Me)
            MainLanguage.Translate(ribbon, Me)
            m_FileConverter.LanguageFile(System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\" & Settings.ReadString("CONFIG", "Language", "") & ".lng")

            ' Each of these texts is read from the SELECT_TOOLS section, with the English text as
            ' the default argument.
            icFetch.Text = MainLanguage.GetText("SELECT_TOOLS", "PEN", "Pen")
            ribbon.SystemText.MaximizeRibbonText = MainLanguage.GetText("SELECT_TOOLS", "MaximizeRibbon", "Maximize the Ribbon")
            ribbon.SystemText.MinimizeRibbonText = MainLanguage.GetText("SELECT_TOOLS", "MinimizeRibbon", "Minimize the Ribbon")
            ribbon.SystemText.QatAddItemText = MainLanguage.GetText("SELECT_TOOLS", "QatAddItem", "Add to Quick Access Toolbar")
            ribbon.SystemText.QatCustomizeMenuLabel = MainLanguage.GetText("SELECT_TOOLS", "QatCustomizeMenu", "Customize Quick Access Toolbar")
            ribbon.SystemText.QatCustomizeText = MainLanguage.GetText("SELECT_TOOLS", "QatCustomize", "Customize Quick Access Toolbar")
            ribbon.SystemText.QatDialogAddButton = MainLanguage.GetText("SELECT_TOOLS", "QatDialogAdd", "Add >>")
            ribbon.SystemText.QatDialogCancelButton = MainLanguage.GetText("SELECT_TOOLS", "QatDialogCancel", "Cancel")
            ribbon.SystemText.QatDialogCaption = MainLanguage.GetText("SELECT_TOOLS", "QatDialogCaption", "Customize Quick Access Toolbar")
            ribbon.SystemText.QatDialogCategoriesLabel = MainLanguage.GetText("SELECT_TOOLS", "QatDialogCategories", "Choose commands from:")
            ribbon.SystemText.QatDialogOkButton = MainLanguage.GetText("SELECT_TOOLS", "QatDialogOk", "OK")
            ribbon.SystemText.QatDialogPlacementCheckbox = MainLanguage.GetText("SELECT_TOOLS", "QatDialogPlacement", String.Empty)
            ribbon.SystemText.QatDialogRemoveButton = MainLanguage.GetText("SELECT_TOOLS", "QatDialogRemove", "<< Remove")
            ribbon.SystemText.QatPlaceAboveRibbonText = MainLanguage.GetText("SELECT_TOOLS", "QatPlaceAbove", "Place Quick Access Toolbar above the Ribbon")
            ribbon.SystemText.QatPlaceBelowRibbonText = MainLanguage.GetText("SELECT_TOOLS", "QatPlaceBelow", "Place Quick Access Toolbar below the Ribbon")
            ribbon.SystemText.QatRemoveItemText = MainLanguage.GetText("SELECT_TOOLS", "QatRemoveItem", "Remove from Quick Access Toolbar")
        End If

        IC_Help.Text = MainLanguage.GetText("SHOWMANUAL", "Manual")

        ' Layout is recalculated only after all texts have changed, so the bars and IC_Right2 are
        ' measured with the new captions.
        RibbonBar6.RecalcLayout()
        RibbonBar5.RecalcLayout()

        IC_Right2.RecalcSize()

        brGardenor.RecalcLayout()
        rbHistory.RecalcLayout()
        brSingle.RecalcLayout()

    End Sub

    ''' <summary>
    ''' Converts each selected file that exists and whose kind is NC_TYP_WINDOWS. The output is
    ''' written beside the file, with an extension chosen by its machine type.
    ''' </summary>
    Private Sub ButtonItemConvertFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' While bIsUnzipped is True, no selected file is converted.
        If bIsUnzipped Then
            MsgBox(MainLanguage.GetText("ConvertLocked", "The conversion is not allowed now!"), MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Dim bConvert As Boolean = False
        Try
            For Each fileName As String In wb.SelectedFiles()
                ' Each file is judged by its own kind.
                bConvert = False
                If File.Exists(fileName) Then
                    ' Only NC_TYP_WINDOWS sets bConvert; the other listed kind and any unlisted
                    ' kind leave the file unconverted.
                    Select Case LocalizedText.GetFileKind(fileName)
                        Case LocalizedText.FileKind.NC_TYP_WINDOWS
                            bConvert = True
                        Case LocalizedText.FileKind.NC_MAZATROL_TYP_NICHT_ERKANNT
                    End Select
                    Dim fileFormat As LocalizedText.MachineType = LocalizedText.DetectMachineType(fileName)
                    If bConvert Then
                        ' Model640 writes .txt, MillTurn640 writes .cmp and MillTurn640Pro writes
                        ' .ext, so a Model640 file D:\Prog\P1.prg gives D:\Prog\P1.txt; other
                        ' types write nothing.
                        Select Case fileFormat
                            Case LocalizedText.MachineType.Model640
                                Dim textFile As String = Path.ChangeExtension(fileName, ".txt")
                                Writer.M640convert(fileName, textFile)
                            Case LocalizedText.MachineType.MillTurn640
                                Dim compressedFile As String = Path.ChangeExtension(fileName, ".cmp")
                                Writer.t640convert(fileName, compressedFile)
                            Case LocalizedText.MachineType.MillTurn640Pro
                                Dim extendedFile As String = Path.ChangeExtension(fileName, ".ext")
                                Writer.ProConvert(fileName, extendedFile)
                        End Select
                    End If
                End If
            Next
            ' The list is refreshed and lst cleared only if no file threw; the first exception
            ' ends the loop and shows its message instead.
            wb.RefreshList(False)
            lst.Items.Clear()
            Me.UpdateUI()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub ButtonItemWillWork_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        wb.SearchFiles(ti.Text)
    End Sub

    ''' <summary>
    ''' Calls NullHost.P68Generator once for each selected file that exists, always with MillTurn640
    ''' as the type.
    ''' </summary>
    Private Sub btnEncodeDir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' With no file selected the list gives Nothing, and there is nothing to do.
        If wb.SelectedFiles() Is Nothing Then Exit Sub
        For Each fileName As String In wb.SelectedFiles()
            If File.Exists(fileName) Then
                Dim baseName As String = Path.GetFileNameWithoutExtension(fileName)
                Dim folder As String = Path.GetDirectoryName(fileName) & "\"
                ' All paths come from the file's folder and base name: D:\Prog\P1.prg gives
                ' D:\Prog\_P1.dat, with D:\Prog\P1.tbl, P1.hdr and P1.prg as the other paths.
                NullHost.P68Generator(folder & "_" & baseName & ".dat", baseName, folder & baseName & ".tbl", folder & baseName & ".hdr", folder & baseName & ".prg", String.Empty, LocalizedText.MachineType.MillTurn640)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Decodes each selected file that exists according to its detected machine type, writing the
    ''' result beside it.
    ''' </summary>
    Private Sub btnDecodeDir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' With no file selected the list gives Nothing, and there is nothing to do.
        If wb.SelectedFiles() Is Nothing Then Exit Sub
        For Each fileName As String In wb.SelectedFiles()
            If File.Exists(fileName) Then
                Dim fileFormat As LocalizedText.MachineType = LocalizedText.DetectMachineType(fileName)
                ' Tool640 and MillTurn640 files are split into data, program and table parts before
                ' decoding. Model640 files have only a data part, and other types are skipped.
                If fileFormat = LocalizedText.MachineType.Tool640 Or fileFormat = LocalizedText.MachineType.MillTurn640 Then
                    Dim tempData As String = Path.GetTempFileName()
                    Dim tempTable As String = Path.GetTempFileName()
                    Dim tempProgram As String = Path.GetTempFileName()
                    ' The output replaces the extension, so D:\Prog\P1.prg becomes D:\Prog\P1.unp;
                    ' the files from GetTempFileName are passed as the data and table paths.
                    Dim outFile As String = Path.ChangeExtension(fileName, ".unp")
                    Dim header As String = String.Empty
                    Dim archiveName As String = String.Empty
                    NullHost.P68Generator(fileName, archiveName, tempData, tempTable, outFile)
                ElseIf fileFormat = LocalizedText.MachineType.Model640 Then
                    Dim tempData As String = Path.GetTempFileName()
                    ' Model640 files decode to ".dec", so they do not collide with ".unp" output of
                    ' the same base name.
                    Dim outFile As String = Path.ChangeExtension(fileName, ".dec")
                    Dim header As String = String.Empty
                    Dim archiveName As String = String.Empty
                    ' tempData and header go to the extractor first and then, with outFile, to
                    ' TextFilesKombinator, so the two calls must keep this order.
                    NullHost.TextFilesExtractor(fileName, archiveName, header, tempData)
                    NullHost.TextFilesKombinator(tempData, header, outFile)
                End If
            End If
        Next
    End Sub

#End Region
    '----------------------------------------------------- File Manager-------------------------------------------------

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Disposes the form's components only when disposing is True, and the Finally runs the
        ' base Dispose even if that call throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
End Namespace
