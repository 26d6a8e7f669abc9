' Handles the main window's search, two-file comparison, folder and USB commands, plus its load,
' close and timer housekeeping. The search dialog is prefilled from the "Search" section of
' _appSettings and saves its options back there; results go to SearchView, which replaces
' InteractiveControl on screen, and double-clicking a result switches back with that file
' selected. Comparing copies both selected files to temp files and decides for each side whether
' frmCompare gets the original or the temp copy. The temp paths are stored in Program.OpenForms so
' the FormClosed handler can delete them.
Imports System.IO
Imports Settings
Imports DevComponents.DotNetBar

Namespace RaldeFen
Partial Public Class frmMain
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

#Region " Deklarationen "


#End Region


#Region "Ereignisse"
    Private Sub OnViewModeSelected(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonItemFifteenth.Click


        ' The choice comes from a stored setting read as a string with default "0" and passed to
        ' Convert.ToInt32. A missing entry gives 0, which shows file properties. Any number other
        ' than 0, 1 or 2 does nothing, and non-numeric text throws a FormatException.
        Select Case Convert.ToInt32(_appSettings.ReadString(StringResolver.GetString(1285868246), StringResolver.GetString(1285878046), "0"))
            Case 0

                ShowFileProperties(sender, e)

            Case 1
                ViewSelectedFile(sender, e)
            Case 2

                Me.OnTransferClicked(sender, e)
        End Select
    End Sub

    Private Sub CheckLicenseOnLoad(sender As Object, e As System.EventArgs) Handles MyBase.Load

        ' When Program.ShowSplash is False, the form shows the form from
        ' License.Lic.OpenWebRevokeForm with 104 and then closes itself while still loading.
        If Not Program.ShowSplash Then
            License.Lic.OpenWebRevokeForm(104)
            Me.Close()
            Exit Sub
        End If

    End Sub

    Private Sub DeleteTempFilesOnClose(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        '********************************************************************************************************
        'temp file delete for compare
        '********************************************************************************************************
        For Each sourcef As String In Program.OpenForms
            ' Each path registered by CompareSelectedFiles is deleted if it still exists. The
            ' empty Catch skips a locked or already removed file so the loop goes on with the
            ' rest. Program.OpenForms itself is not cleared here.
            Try
                If IO.File.Exists(sourcef) Then
                    IO.File.Delete(sourcef)
                End If
            Catch

            End Try
        Next
        '********************************************************************************************************

    End Sub

    Private Sub OnSearchClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonItemFifth.Click
        SearchView.Localizer = _language

        ' SetStopRequested(True) runs first, so a running search is asked to stop whether or not a
        ' new search is started.
        With SearchView : .SetStopRequested(True)

            ' The dialog opens when there are no results yet or the result view is already
            ' showing. Otherwise the old results are just shown again. Example: a search finds 12
            ' hits and a double-click on one hides SearchView; the next click shows those 12 hits
            ' again without searching.
            If .GetResultCount() = 0 OrElse .Visible Then
                Dim dlg As New frmSearch
                dlg.Settings = _appSettings
                ' The first time, the fields get an empty search text and False for every option.
                dlg.FindWhat = _appSettings.ReadString("Search", "FindWhat", String.Empty)
                dlg.SubFolders = _appSettings.ReadBool("Search", "SearchInSubFolders", False)
                dlg.SearchComments = _appSettings.ReadBool("Search", "SearchInComments", False)
                dlg.SearchPComments = _appSettings.ReadBool("Search", "SearchInPrgComments", False)
                dlg.SearchProgramNumbers = _appSettings.ReadBool("Search", "SearchProgramNumbers", False)
                ' The folder comes from the tree selection each time and is not saved to settings;
                ' dlg.Filter is neither loaded nor saved either.
                dlg.Folder = ExplorerTree.SelectPath
                If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' Options are saved only on OK, so Cancel leaves the stored values unchanged.
                    _appSettings.WriteString("Search", "FindWhat", dlg.FindWhat)
                    _appSettings.WriteBool("Search", "SearchInSubFolders", dlg.SubFolders)
                    _appSettings.WriteBool("Search", "SearchInComments", dlg.SearchComments)
                    _appSettings.WriteBool("Search", "SearchInPrgComments", dlg.SearchPComments)
                    _appSettings.WriteBool("Search", "SearchProgramNumbers", dlg.SearchProgramNumbers)

                    ' The result view takes the place of the file view before the search starts
                    ' filling it.
                    InteractiveControl.Hide()
                    SearchView.Show()
                    SearchView.StartSearch(dlg.Folder, dlg.FindWhat, dlg.Filter, dlg.SubFolders, dlg.SearchComments, dlg.SearchPComments, dlg.SearchProgramNumbers, False)

                    ' Text in ComboBoxMain is applied to the new results right after the search
                    ' starts.
                    If ComboBoxMain.Text <> String.Empty Then
                        SearchView.FilterItems(ComboBoxMain.Text)
                    End If

                End If
                ' Placed after the If, so the dialog is disposed on both OK and Cancel.
                dlg.Dispose()
            Else
                InteractiveControl.Hide()
                SearchView.Show()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Brings back the file view in place of the result view; sender is not used.
    ''' </summary>
    Private Sub ShowTreeHideList(ByVal sender As Object)

        With InteractiveControl : .Show()
        End With
        With SearchView : .Hide()
        End With
    End Sub

    Private Sub OnSelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Items are only ever enabled here. An empty selection leaves them as they were, and
        ' UpdateMenuState sets the final menu state.
        If SearchView.GetSelectedPath() <> String.Empty Then
            PrimaryButton.Enabled = True
            MenuItemEighth.Enabled = True
            MenuItemNinth.Enabled = True
            RenameMenuItem.Enabled = True
            DeleteMenuItem.Enabled = True
            MenuItemTenth.Enabled = True
        End If
        UpdateMenuState()
    End Sub

    Private Sub OnPlaceholderClick(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub OnFileDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        ' Splits the selected result's full path: the folder goes to ExplorerTree and the file
        ' name to InteractiveControl, so the file view opens on that folder with the file
        ' selected.
        SearchView.Hide()
        ExplorerTree.SelectPath = Path.GetDirectoryName(SearchView.GetSelectedPath())
        InteractiveControl.SelectedFileName = Path.GetFileName(SearchView.GetSelectedPath())
        InteractiveControl.Show()
        InteractiveControl.Focus()

    End Sub

    ''' <summary>
    ''' Uses the same saved options as OnSearchClick, but it neither stops a running search nor
    ''' switches views. It clears the result filter, starts the search, saves the options and then
    ''' applies the ComboBoxMain filter again.
    ''' </summary>
    Private Sub RunSearchDialog(ByVal sender As Object)

        Dim m_Search As New frmSearch

        m_Search.Settings = _appSettings
        m_Search.Folder = ExplorerTree.SelectPath
        m_Search.FindWhat = _appSettings.ReadString("Search", "FindWhat", String.Empty)
        m_Search.SubFolders = _appSettings.ReadBool("Search", "SearchInSubFolders", False)
        m_Search.SearchComments = _appSettings.ReadBool("Search", "SearchInComments", False)
        m_Search.SearchPComments = _appSettings.ReadBool("Search", "SearchInPrgComments", False)
        m_Search.SearchProgramNumbers = _appSettings.ReadBool("Search", "SearchProgramNumbers", False)

        If m_Search.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The old filter is cleared before the new search and applied again after the settings
            ' are saved.
            SearchView.FilterItems(String.Empty)
            SearchView.StartSearch(m_Search.Folder, m_Search.FindWhat, m_Search.Filter, m_Search.SubFolders, m_Search.SearchComments, m_Search.SearchPComments, m_Search.SearchProgramNumbers, False)


            '********************************************************************************************************


            _appSettings.WriteString("Search", "FindWhat", m_Search.FindWhat)
            _appSettings.WriteBool("Search", "SearchInSubFolders", m_Search.SubFolders)
            _appSettings.WriteBool("Search", "SearchInComments", m_Search.SearchComments)
            _appSettings.WriteBool("Search", "SearchInPrgComments", m_Search.SearchPComments)
            _appSettings.WriteBool("Search", "SearchProgramNumbers", m_Search.SearchProgramNumbers)

            If ComboBoxMain.Text <> String.Empty Then
                SearchView.FilterItems(ComboBoxMain.Text)
            End If

        End If

    End Sub

    Private Sub OnPlaceholderLoad(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Acts only when exactly two items are selected; otherwise the new frmCompare is never shown.
    ''' Full paths join CurrentPath and the item text with a backslash, for example "D:\Prg" and
    ''' "O1000" give "D:\Prg\O1000".
    ''' </summary>
    Private Sub CompareSelectedFiles(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonItemNineteenth.Click
        '********************************************************************************************************
        'easy compare of 2 files
        Dim m_Compare As New frmCompare
        '********************************************************************************************************
        If InteractiveControl.SelectedItems.Count = 2 Then

            Dim Fn As String = InteractiveControl.CurrentPath & "\" & InteractiveControl.SelectedItems(0).Text


            '********************************************************************************************************
            '   dim filename2
            '********************************************************************************************************
            Dim Fn2 As String = InteractiveControl.CurrentPath & "\" & InteractiveControl.SelectedItems(1).Text


            '********************************************************************************************************
            'creat new temp filename
            '********************************************************************************************************
            Dim tempCopy1 As String = IO.Path.GetTempFileName

            'Copy file

            LocalizedText.CreateUtf8File(Fn, tempCopy1)
            ' GetTempFileName creates a new empty file for each side, which
            ' LocalizedText.CreateUtf8File then fills from the original file.
            Dim tempCopy2 As String = IO.Path.GetTempFileName
            LocalizedText.CreateUtf8File(Fn2, tempCopy2)

            '********************************************************************************************************

            Dim fileKind1 As LocalizedText.FileKind = LocalizedText.GetFileKind(Fn)
            Dim fileKind2 As LocalizedText.FileKind = LocalizedText.GetFileKind(Fn2)

            '********************************************************************************************************
            'for chop software 
            '********************************************************************************************************
            If Program.ShowSplash Then m_Compare.Chop = True

            '********************************************************************************************************

            m_Compare.OrgFilename = Fn
            m_Compare.Binary = False
            m_Compare.MachineSettings = _machineSettings
            m_Compare.Settings = _appSettings

            If fileKind1 = LocalizedText.FileKind.MAZBIN Then m_Compare.Binary = True

            ' OrgFilename and OrgFilename2 always keep the original paths, whatever file is opened
            ' later. Binary2 starts False and becomes True only for a MAZBIN file kind or, further
            ' down, for an Unknown or MAZBIN machine type.
            m_Compare.OrgFilename2 = Fn2
            m_Compare.Binary2 = False

            If fileKind1 = LocalizedText.FileKind.MAZBIN Then m_Compare.Binary = True
            If fileKind2 = LocalizedText.FileKind.MAZBIN Then m_Compare.Binary2 = True



            Dim machineType1 As String = StringResolver.GetString(1285833378)
            Dim machineType2 As String = StringResolver.GetString(1285833378)
            ' Each side's machine type name comes from DetectMachineType on the original path. All
            ' later checks compare these name strings.
            machineType1 = LocalizedText.MachineTypeName(LocalizedText.DetectMachineType(Fn, True))
            machineType2 = LocalizedText.MachineTypeName(LocalizedText.DetectMachineType(Fn2, True))

            ' An Unknown or MAZBIN type takes the "Mazak" entry from the machine settings, falling
            ' back to the Unknown name, and forces that side to binary, even for a text file.
            If machineType1 = LocalizedText.MachineTypeName(LocalizedText.MachineType.Unknown) Or machineType1 = LocalizedText.MachineTypeName(LocalizedText.MachineType.MAZBIN) Then
                m_Compare.MazakType = _machineSettings.Setting("Mazak", LocalizedText.MachineTypeName(LocalizedText.MachineType.Unknown))
                m_Compare.Binary = True
            Else
                m_Compare.MazakType = machineType1
            End If

            If machineType2 = LocalizedText.MachineTypeName(LocalizedText.MachineType.Unknown) Or machineType2 = LocalizedText.MachineTypeName(LocalizedText.MachineType.MAZBIN) Then
                m_Compare.MazakType2 = _machineSettings.Setting("Mazak", LocalizedText.MachineTypeName(LocalizedText.MachineType.Unknown))
                m_Compare.Binary2 = True
            Else
                m_Compare.MazakType2 = machineType2
            End If

            ' The five listed types always open the original file. Other types open the original
            ' only when binary, and the UTF-8 temp copy otherwise. Example: a text file of an
            ' unlisted type that was detected opens from tempCopy1, while an Unknown-type file was
            ' made binary above and so opens from Fn.
            If machineType1 = LocalizedText.MachineTypeName(LocalizedText.MachineType.MATRIXMILL) Or machineType1 = LocalizedText.MachineTypeName(LocalizedText.MachineType.SMART) Or machineType1 = LocalizedText.MachineTypeName(LocalizedText.MachineType.SMOOTH) Or machineType1 = LocalizedText.MachineTypeName(LocalizedText.MachineType.SMOOTHC) Or machineType1 = LocalizedText.MachineTypeName(LocalizedText.MachineType.Model32Bin) Then
                m_Compare.Filename = Fn
            Else
                If m_Compare.Binary Then
                    m_Compare.Filename = Fn
                Else
                    m_Compare.Filename = tempCopy1
                End If
            End If

            If machineType2 = LocalizedText.MachineTypeName(LocalizedText.MachineType.MATRIXMILL) Or machineType2 = LocalizedText.MachineTypeName(LocalizedText.MachineType.SMART) Or machineType2 = LocalizedText.MachineTypeName(LocalizedText.MachineType.SMOOTH) Or machineType2 = LocalizedText.MachineTypeName(LocalizedText.MachineType.SMOOTHC) Or machineType2 = LocalizedText.MachineTypeName(LocalizedText.MachineType.Model32Bin) Then
                m_Compare.Filename2 = Fn2
            Else
                If m_Compare.Binary2 Then
                    m_Compare.Filename2 = Fn2
                Else
                    m_Compare.Filename2 = tempCopy2
                End If
            End If

            '********************************************************************************************************

            m_Compare.FileComment = LocalizedText.GetFileComment(Fn, LocalizedText.MachineType.Unknown)
            ' File comments are read from the original files, with MachineType.Unknown passed for
            ' both.
            m_Compare.FileComment2 = LocalizedText.GetFileComment(Fn2, LocalizedText.MachineType.Unknown)

            ' Preview language and inch mode come from the machine settings, defaulting to empty
            ' and False.
            m_Compare.PreviewLanguage = _machineSettings.Setting("Preview.Language", String.Empty)
            m_Compare.Inch = _machineSettings.Setting("Preview.Inch", False)

            ' When Modal is True, this method waits by calling Application.DoEvents until the
            ' compare window is no longer visible, so the temp paths are registered only after it
            ' closes. Otherwise it returns at once.
            If Modal = True Then
                m_Compare.Show()

                Do While (Not m_Compare Is Nothing AndAlso m_Compare.Visible)
                    Application.DoEvents()
                Loop
            Else
                m_Compare.Show()

            End If
            '********************************************************************************************************
            'for deleting the temporaly files
            '********************************************************************************************************
            Program.OpenForms.Add(tempCopy1)
            ' Both temp paths are registered even when frmCompare opened the originals, so both
            ' files are deleted on close.
            Program.OpenForms.Add(tempCopy2)
            '********************************************************************************************************
        End If
    End Sub

    Private Sub UpdateCompareItemsState(ByVal sender As Object, ByVal e As System.EventArgs) Handles InteractiveControl.MouseUp
        '********************************************************************************************************
        'enable compare button if 2 and only 2 files are selected
        '********************************************************************************************************
        If InteractiveControl.SelectedItems IsNot Nothing Then
            ' The compare button is enabled only for exactly two selected items; a selection of
            ' Nothing disables it.
            ButtonItemNineteenth.Enabled = (InteractiveControl.SelectedItems.Count = 2)

            ButtonItemNineteenth.Enabled = (InteractiveControl.SelectedItems.Count = 2)
        Else
            ButtonItemNineteenth.Enabled = False

            ButtonItemNineteenth.Enabled = False

        End If

        '********************************************************************************************************
        UpdateMenuState()
        '********************************************************************************************************

    End Sub

    Private Sub DeleteSelectedFolder(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemTwentySixth.Click
        Dim folderPath As String = ExplorerTree.SelectPath

        ' The folder is deleted only on Yes; No and Cancel do nothing.
        If MessageBox.Show(String.Format(_language.GetText("LNG_SetRelationDisconnected", StringResolver.GetString(1285881596)), folderPath), _language.GetText("LNG_File", "Delete"), MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
            Try
                If Directory.Exists(folderPath) Then
                    ' The folder goes to the recycle bin and the system shows its own dialogs.
                    ' UICancelOption.DoNothing means cancelling those dialogs does not throw. The
                    ' tree is refreshed only when the folder existed.
                    My.Computer.FileSystem.DeleteDirectory(folderPath, Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin, Microsoft.VisualBasic.FileIO.UICancelOption.DoNothing)
                    ExplorerTree.RefreshTree(Nothing)
                End If

            Catch ex As Exception
                ' Any other failure, such as missing rights, is shown as a message instead of
                ' being passed up.
                MsgBox(ex.Message, vbCritical)
            End Try
        End If
    End Sub

    Private Sub RenameSelectedFolder(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemTwentyFifth.Click

        Dim folderPath As String = ExplorerTree.SelectPath
        Dim folderName As String = Path.GetFileName(folderPath)

        ' InputBox returns an empty string on Cancel, so both Cancel and empty input stop here.
        ' The current folder name is the default answer.
        Dim newName As String = InputBox(String.Format(_language.GetText("LNG_SetRelationStatementRename", StringResolver.GetString(1285880185)), folderPath), _language.GetText("LNG_ProgNoChange", "Change ProgNo"), folderName)
        If Not String.IsNullOrEmpty(newName) Then

            ' The check looks for a folder with the new name in the same parent. RenameDirectory
            ' takes only the new name and keeps the folder in its parent.
            If Directory.Exists(Path.GetDirectoryName(folderPath) & "\" & newName) Then
                MessageBox.Show(String.Format(_language.GetText("LNG_MessageBoxRename2", "Message"), folderName), _language.GetText("LNG_ProgNoChange", "Change ProgNo"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else

                Try
                    My.Computer.FileSystem.RenameDirectory(folderPath, newName)
                    ExplorerTree.RefreshTree(Nothing)
                Catch ex As Exception
                    MsgBox(ex.Message, vbCritical)
                End Try
            End If

        End If
    End Sub

    ''' <summary>
    ''' Opens the USB dialog modally in copy mode for the selected tree folder and disposes it when
    ''' it closes.
    ''' </summary>
    Private Sub CopyFolderToUsb(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemFifteenth.Click
        Dim folderPath As String = ExplorerTree.SelectPath

        With New frmUSB
            .Usbtype = frmUSB.eUsbType.Copy
            .Settings = _appSettings
            .Directory = folderPath
            .ShowDialog()
            .Dispose()
        End With
    End Sub

    Private Sub CopyFileToUsb(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemTwentyThird.Click
        ' The file path comes from whichever view is visible. If neither is visible, an empty path
        ' is passed to the dialog.
        Dim filePath As String = String.Empty

        If InteractiveControl.Visible Then
            filePath = InteractiveControl.CurrentFile


        ElseIf SearchView.Visible Then

            filePath = SearchView.GetSelectedPath()

        End If

        With New frmUSB
            .Usbtype = frmUSB.eUsbType.Copy
            .Settings = _appSettings
            .Filename = filePath
            .ShowDialog()
            .Dispose()
        End With
    End Sub

    Private Sub ShowUpdateForm(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonItemFourth.Click
        ' The update description file is looked for in an Update folder next to the executable.
        ' The window opens without blocking and is owned by this form.
        Dim m_FileUpdate As String = Path.GetDirectoryName(Application.ExecutablePath) & "\Update\GoMAD.xml"

        With New frmUpdate
            .Settings = _appSettings
            .LoadFile(m_FileUpdate)
            .Owner = Me
            .Show(Me)
        End With
    End Sub

    ''' <summary>
    ''' On each timer tick, the whole application exits when Program.ShowSplash is False and
    ''' VerifyLicense(104) returns False.
    ''' </summary>
    Private Sub ExitApplication(ByVal sender As Object, ByVal e As System.EventArgs) Handles MainTimer.Tick
        If Not Program.ShowSplash AndAlso Not VerifyLicense(104) Then

            Application.Exit()
        End If

    End Sub
#End Region

#Region "Dispose"
    ''' <summary>
    ''' Child components are disposed only when disposing is True. The Finally block makes sure the
    ''' base class Dispose still runs if that throws.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso Not Me._components Is Nothing Then
                Me._components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
#End Region

End Class
End Namespace
