' Shows and edits the details of one CNC program file, which is either a file already on disk
' (OrgFileName) or a temporary file not yet saved (TempFileName). Whether TempFileName is empty
' picks the mode everywhere. With a file on disk, Apply renames it, moves it and rewrites its
' program comment. With a temporary file, Apply only confirms the target path in DirectoryBox and
' writes nothing itself. The caller assigns Settings, CurrentMachine and a file name before
' showing the form. Load picks the language, Shown snapshots the starting names, and UpdateInfo
' fills the list from a UTF-8 temp copy. The dialog closes with OK, with Retry after a split, or
' with Cancel.
Imports Language
Imports Settings


Namespace RaldeFen
Public Class frmInfo
    Dim mChanged As Boolean = False
    ''' <summary>
    ''' Baselines captured in Shown; Apply compares the boxes against them to decide whether to set
    ''' a new comment or rename.
    ''' </summary>
    Dim mOldRaldeFenName As String = String.Empty
    Dim mOldFileName As String = String.Empty
    Dim mCopyFilename As String = String.Empty
    ''' <summary>
    ''' Set True after a rename, a move or a written split part, and reset to False when a rename is
    ''' refused because the target exists.
    ''' </summary>
    Dim mHasChanged As Boolean = False
    Public TempFileName As String = String.Empty
    Public OrgFileName As String = String.Empty
    ''' <summary>
    ''' Filled by BrowseFolderButton only when the chosen folder differs from the file's current
    ''' one; Apply then moves the file there.
    ''' </summary>
    Dim mNewFolder As String = String.Empty
    Dim mFileConverter As LocalizedText = New LocalizedText(String.Empty)
    Dim mLanguage As New Language.Language
    ''' <summary>
    ''' Load reads from this, so it must be assigned before the form loads.
    ''' </summary>
    Dim mSettings As Ini = Nothing
    Dim mCurrentMachine As Ini = Nothing

    Property CurrentMachine() As Ini
        Get
            Return mCurrentMachine
        End Get
        Set(ByVal value As Ini)
            mCurrentMachine = value
        End Set
    End Property


    Property Settings() As Ini
        Get
            Return mSettings
        End Get
        Set(ByVal value As Ini)
            mSettings = value
        End Set
    End Property

    Property HasChanged() As Boolean
        Get
            Return mHasChanged
        End Get
        Set(ByVal value As Boolean)
            mHasChanged = value
        End Set
    End Property

    ''' <summary>
    ''' Built from the boxes, e.g. "C:\Progs" and "part1" give "C:\Progs\part1.cnc"; assigning the
    ''' property has no effect.
    ''' </summary>
    Property Filename() As String
        Get
            Return DirectoryBox.Text & "\" & FileNameBox.Text & ".cnc"
        End Get
        Set(ByVal value As String)

        End Set
    End Property

    Private Sub ProgramNameBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProgramNameBox.TextChanged
        mChanged = True
    End Sub

    'Show Info about file

    Private Sub Info_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Shown runs after Load and after the caller has filled the boxes, so these snapshots are
        ' the values the user started with.
        mChanged = False
        mOldRaldeFenName = ProgramNameBox.Text
        mOldFileName = FileNameBox.Text
        mCopyFilename = FileNameBox.Text


        ' On-disk mode: the program name can be edited only for the listed file kinds.
        If TempFileName = String.Empty Then
            Select Case LocalizedText.GetFileKind(OrgFileName)
                Case LocalizedText.FileKind.M32BIN, LocalizedText.FileKind.M32Standard, LocalizedText.FileKind.Funuc400, LocalizedText.FileKind.FANUC20
                    ProgramNameBox.Enabled = True
                Case LocalizedText.FileKind.Heidenhain
                    ProgramNameBox.Enabled = True
                Case Else
                    ProgramNameBox.Enabled = False
            End Select

            Dim originalLines As New LocalizedText.LineList(System.IO.File.ReadAllText(OrgFileName))

            ' On-disk mode always offers a split; temporary mode offers it only when more than one
            ' program is found.
            SaveAllButton.Enabled = True


        Else
            ProgramNameBox.Enabled = True

            ' The file name is selected and focused so a name for the unsaved file can be typed at
            ' once.
            FileNameBox.SelectAll()
            FileNameBox.Focus()

            Dim tempLines As New LocalizedText.LineList(System.IO.File.ReadAllText(TempFileName))

            ' For example, 3 programs enable the split button and 1 program disables it.
            If tempLines.ProgramCount() > 1 Then
                SaveAllButton.Enabled = True

            Else
                SaveAllButton.Enabled = False
            End If

        End If

        ' mCopyFilename holds the bare name from FileNameBox, so the title gets that name without
        ' a folder or extension.
        Me.Text = Me.Text & " - " & System.IO.Path.GetFileName(mCopyFilename)
        If FileNameBox.Enabled Then
            ' The hint stays for 2500 ms.
            InfoToolTip.Show(mLanguage.GetText("Comment", "Update the comment with material info etc"), FileNameBox, 2500)
        End If

        If ProgramNameBox.Enabled Then HelpToolTip.Show(mLanguage.GetText("RaldeFenName", "Displayname for Stella in selected language" & vbCrLf & "Leave emtpy to clean"), ProgramNameBox, 2500)
    End Sub

    'Rename file and update nove info

    Private Sub ApplyButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ApplyButton.Click

        Dim NewFilename As String = String.Empty
        If TempFileName = String.Empty Then
            ' A rename keeps the folder and extension of the original file and changes only the
            ' base name.
            If mOldFileName <> FileNameBox.Text Then

                Dim ext As String = System.IO.Path.GetExtension(OrgFileName)
                'Rename file
                NewFilename = System.IO.Path.GetDirectoryName(OrgFileName) & "\" & FileNameBox.Text & ext

                ' An existing target aborts Apply without closing the dialog, so the user can pick
                ' another name.
                If System.IO.File.Exists(NewFilename) Then
                    MsgBox(mLanguage.GetText("FileAlreadyExist", "File already exist."), MsgBoxStyle.Exclamation)
                    HasChanged = False
                    Exit Sub
                End If


                System.IO.File.Move(OrgFileName, NewFilename)
                ' OrgFileName follows the file so the move and comment steps below act on the
                ' renamed path.
                OrgFileName = NewFilename

                HasChanged = True
            End If


            ' After any rename the file is at NewFilename; otherwise it is moved under the name in
            ' FileNameBox. Either way it ends up as mNewFolder\name+ext, e.g. "D:\New" + "part2" +
            ' ".nc" gives "D:\New\part2.nc", which the next assignment records.
            If mNewFolder <> String.Empty Then
                If NewFilename <> String.Empty Then
                    System.IO.File.Move(NewFilename, mNewFolder & "\" & System.IO.Path.GetFileName(NewFilename))
                Else
                    Dim ext As String = System.IO.Path.GetExtension(OrgFileName)
                    System.IO.File.Move(OrgFileName, mNewFolder & "\" & FileNameBox.Text & ext)
                End If
                OrgFileName = mNewFolder & "\" & FileNameBox.Text & System.IO.Path.GetExtension(OrgFileName)

            End If



            If mOldRaldeFenName <> ProgramNameBox.Text Then


                ' For these kinds the user must confirm first. For any other kind the comment is
                ' set with no warning and no backup.
                Select Case LocalizedText.GetFileKind(OrgFileName)
                    Case LocalizedText.FileKind.Heidenhain, LocalizedText.FileKind.M32Standard, LocalizedText.FileKind.Funuc400, LocalizedText.FileKind.FANUC20
                        If MsgBox(mLanguage.GetText("NovaNameWarningText", "Changing all RaldeFen names may cause some problems if your file is used for other machines or doing something strange.Press OK to continue."), MsgBoxStyle.OkCancel Or MsgBoxStyle.Information) = MsgBoxResult.Ok Then
                            ' Keeps a ".org" copy beside the file, overwriting an older one,
                            ' before the file is converted in place.
                            System.IO.File.Copy(OrgFileName, OrgFileName & ".org", True)
                            ' Source and target are the same path; a failed conversion only shows
                            ' a message, and the comment is still set below.
                            If Not LocalizedText.CreateUtf8File(OrgFileName, OrgFileName) Then
                                MsgBox(mLanguage.GetText("GetMachineTimeError", "System couldn't get machine time from this file.Do you want to save info anyway?"))
                            End If
                        Else
                            ProgramNameBox.Text = mOldRaldeFenName
                        End If
                End Select
                ' This runs whenever the name text still differs, including when the file kind is
                ' not listed above; a cancelled warning has put the old name back.
                If mOldRaldeFenName <> ProgramNameBox.Text Then LocalizedText.SetFileComment(OrgFileName, ProgramNameBox.Text)
            End If

        Else

            ' Temporary mode only checks whether the target .cnc already exists: No keeps the
            ' dialog open and Yes falls through to OK.
            If System.IO.File.Exists(DirectoryBox.Text & "\" & FileNameBox.Text & ".cnc") Then

                If MsgBox(String.Format(mLanguage.GetText("OverwriteExist", "{0} already exist.Do you want to overwrite it?"), FileNameBox.Text), MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then

                Else
                    Exit Sub
                End If

            End If



        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub ProgramNameBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ProgramNameBox.Validating

    End Sub

    Private Sub Info_Closed(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

    End Sub

    ''' <summary>
    ''' Replaces the list with rows copied from another list view, keeping each row's text and its
    ''' extra subitems.
    ''' </summary>
    Public Sub UpdateInfo(ByVal items As ListView.ListViewItemCollection)
        ' Clear also removes the list's columns, unlike Items.Clear in the other overload.
        Me.InfoListView.Clear()

        For Each item As ListViewItem In items

            Dim newitem As New ListViewItem(item.Text)

            ' The first subitem is the item's own text, which the new item already holds.
            For Each subitem As ListViewItem.ListViewSubItem In item.SubItems
                If subitem IsNot item.SubItems(0) Then newitem.SubItems.Add(subitem)
            Next

            InfoListView.Items.Add(newitem)
        Next
    End Sub

    ''' <summary>
    ''' Reads the .cnc file named by the boxes, or TempFileName when that file does not exist and a
    ''' temporary file is set.
    ''' </summary>
    Public Sub UpdateInfo()
        Dim cFilename As String = DirectoryBox.Text & "\" & FileNameBox.Text & ".cnc"

        If Not System.IO.File.Exists(cFilename) And TempFileName <> String.Empty Then
            cFilename = TempFileName
        End If
        Me.ProgramNameBox.Text = LocalizedText.GetFileComment(cFilename, LocalizedText.MachineType.Unknown)

        Dim tmpFilename As String = System.IO.Path.GetTempFileName
        ' The file is loaded from a UTF-8 copy in a fresh temp file, and the machine type is
        ' detected from that copy.
        LocalizedText.CreateUtf8File(cFilename, tmpFilename)


        Dim Text As String()
        Dim ToolNo As String()
        Dim LastTime As String()
        Dim RunCount As String()

        ' The loop below indexes all four arrays by Text's length, so LoadData has to fill them
        ' with matching lengths.
        ReDim Text(0), ToolNo(0), LastTime(0), RunCount(0)
        Dim Machine As LocalizedText.MachineType = LocalizedText.DetectMachineType(tmpFilename)


        Dim iRow As Integer
        Dim ExtraInfo(0) As String
        mFileConverter.LoadData(tmpFilename, Machine, Text, ToolNo, LastTime, RunCount, ExtraInfo)
        ' The temp copy is deleted as soon as the rows are loaded.
        System.IO.File.Delete(tmpFilename)


        ' Items.Clear keeps the columns, and each row gets tool, last time and run count as
        ' subitems in that order.
        InfoListView.Items.Clear()
        For iRow = 0 To Text.Length - 1
            Dim NewItem As ListViewItem = InfoListView.Items.Add(Text(iRow))
            NewItem.SubItems.Add(ToolNo(iRow))
            NewItem.SubItems.Add(LastTime(iRow))
            NewItem.SubItems.Add(RunCount(iRow))
        Next

    End Sub
    Private Sub BrowseFileButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BrowseFileButton.Click

        Dim mBrowse As New frmBrowse
        mBrowse.Settings = Settings
        mBrowse.Path = DirectoryBox.Text
        mBrowse.Filename = FileNameBox.Text & ".cnc"

        ' Only the chosen name is taken, without its extension; the directory box is not changed,
        ' and the list is reloaded for the new name.
        If mBrowse.ShowDialog = Windows.Forms.DialogResult.OK Then
            FileNameBox.Text = System.IO.Path.GetFileNameWithoutExtension(mBrowse.Filename)
            UpdateInfo()
        End If



    End Sub

    Private Sub frmInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' An empty setting or "english" in any letter case leaves the form's built-in texts
        ' unchanged.
        Dim Language = mSettings.ReadString("Options", "Language", String.Empty)
        ' An empty value or "english" in any case keeps the built-in texts. Otherwise the file is
        ' "<exe folder>\<Language>.lng".
        If Language <> String.Empty And Language.ToLower <> "english" Then
            mLanguage.LanguageFile = System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\" & Language & ".lng"
            ' Translate may overwrite the directory box, so its text is saved and put back
            ' afterwards.
            Dim txt As String = DirectoryBox.Text
            mLanguage.Translate(Me)
            DirectoryBox.Text = txt
            ' The converter uses the same language file, so the texts it produces match the form.
            mFileConverter.LanguageFile(mLanguage.LanguageFile())


        End If
    End Sub

    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Also runs on a double-click in the list. A temporary file takes precedence over the
    ''' original.
    ''' </summary>
    Private Sub ViewButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ViewButton.Click, InfoListView.DoubleClick
        Dim frmView As frmView2 = New frmView2
        Dim FileToOpen As String

        Dim tFilename As String = System.IO.Path.GetTempFileName

        frmView.sLang = mSettings.ReadString("Options", "Language", String.Empty)
        If TempFileName <> String.Empty Then
            FileToOpen = TempFileName
        Else
            FileToOpen = OrgFileName
        End If

        If Program.ShowSplash Then
            frmView.Chop = True
        End If

        ' For MATRIXMILL, SMART and Model32Bin the viewer gets the unconverted file; every other
        ' type gets the UTF-8 copy in tFilename.
        LocalizedText.CreateUtf8File(FileToOpen, tFilename)

        Dim Machine As LocalizedText.MachineType = LocalizedText.DetectMachineType(tFilename)

        LocalizedText.GetFileComment(tFilename, LocalizedText.MachineType.Unknown)


        If Machine = LocalizedText.MachineType.MATRIXMILL Or Machine = LocalizedText.MachineType.SMART Or Machine = LocalizedText.MachineType.Model32Bin Then
            frmView.Filename = FileToOpen
        Else
            frmView.Filename = tFilename
        End If

        frmView._settings = CurrentMachine
        ' The viewer's OrgFilename is the path built from the boxes, not OrgFileName.
        frmView.OrgFilename = DirectoryBox.Text & "\" & FileNameBox.Text & ".cnc"
        frmView.MazakType = LocalizedText.MachineTypeName(Machine)

        'Show filecomment
        frmView.FileComment = LocalizedText.GetFileComment(FileToOpen, LocalizedText.MachineType.Unknown)

        'Get language
        frmView.sPreviewLang = mCurrentMachine.Setting("Preview.Language", String.Empty)
        'Is machine inch
        frmView.Inch = mCurrentMachine.Setting("Preview.Inch", False)


        frmView.Show()
        ' The temp copy is not deleted here; its path is added to Program.OpenForms.
        Program.OpenForms.Add(tFilename)
    End Sub

    Dim mChangePath As Boolean = False

    Private Sub cmdBrowseRaldeFenName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PlaceholderButton.Click
        mChangePath = True

    End Sub

    Private Sub BrowseFolderButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BrowseFolderButton.Click
        ' On-disk mode: choosing a folder only records it, and the file is moved later by Apply.
        If TempFileName = String.Empty Then
            FolderDialog.Description = String.Format(mLanguage.GetText("ChangePathText", "Select path to move {0} to."), OrgFileName)
            FolderDialog.SelectedPath = System.IO.Path.GetDirectoryName(OrgFileName) & "\"
            If FolderDialog.ShowDialog = Windows.Forms.DialogResult.OK Then

                ' Combining with the file name and taking the directory again gives the chosen
                ' folder back when the name has no separators.
                Dim NewPath As String = System.IO.Path.GetDirectoryName(System.IO.Path.Combine(FolderDialog.SelectedPath, FileNameBox.Text))

                ' A case-insensitive match with the current folder means no move, so mNewFolder is
                ' left as it was.
                If System.IO.Path.GetDirectoryName(OrgFileName).ToLower <> NewPath.ToLower Then
                    mNewFolder = FolderDialog.SelectedPath
                    DirectoryBox.Text = FolderDialog.SelectedPath
                End If
            End If
            ' This is set even when the dialog is cancelled or the same folder is picked.
            HasChanged = True
        Else

            FolderDialog.Description = mLanguage.GetText("ChangePathText2", "Select folder to save file to.")
            ' Temporary mode: nothing exists on disk yet, so the chosen folder only updates the
            ' target directory.
            FolderDialog.SelectedPath = System.IO.Path.GetDirectoryName(DirectoryBox.Text) & "\"
            If FolderDialog.ShowDialog = Windows.Forms.DialogResult.OK Then

                DirectoryBox.Text = FolderDialog.SelectedPath
            End If
        End If

    End Sub

    ''' <summary>
    ''' Splits one file holding several programs into separate ".cnc" files. Each part is named by
    ''' its own GetProgramName(0). Closing with Retry lets the caller tell a split apart from OK.
    ''' </summary>
    Private Sub SaveAllButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAllButton.Click
        If TempFileName = String.Empty Then
            Dim Machine As LocalizedText.MachineType = LocalizedText.DetectMachineType(OrgFileName)

            ' The split is done with MachineType.Unknown, while the detected type is used only to
            ' read each part's program name. A result of Nothing aborts the save and keeps the
            ' dialog open.
            Dim nFiles As List(Of String) = LocalizedText.SplitPrograms(System.IO.File.ReadAllText(OrgFileName), LocalizedText.MachineType.Unknown, mLanguage)

            If nFiles Is Nothing Then
                MessageBox.Show(mLanguage.GetText("ConvertFileError", "An error occured when converting file. Abort save."), mLanguage.GetText("Save", "Save"), Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ' Parts go into a new subfolder beside the original that is named after it, e.g.
            ' "C:\Progs\multi.nc" gives "C:\Progs\multi\". CreateDirectory does nothing if the
            ' folder already exists.
            Dim cFilename As String = System.IO.Path.GetDirectoryName(OrgFileName)
            Dim ffPath As String = System.IO.Path.GetFileNameWithoutExtension(OrgFileName)
            cFilename = cFilename & "\" & ffPath
            System.IO.Directory.CreateDirectory(cFilename)

            For Each FF As String In nFiles
                Dim partLines As New LocalizedText.LineList(FF, Machine)
                partLines.GetProgramName(mLanguage)
                ' OrElse asks only when the part file already exists; answering No skips that part
                ' alone.
                If Not System.IO.File.Exists(cFilename & "\" & partLines.GetProgramName(0) & ".cnc") OrElse _
                                    MsgBox(String.Format(mLanguage.GetText("OverwriteExist", "{0} already exist.Do you want to overwrite it?"), partLines.GetProgramName(0)), MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then

                    System.IO.File.WriteAllText(cFilename & "\" & partLines.GetProgramName(0) & ".cnc", FF)
                    HasChanged = True
                End If
            Next

        Else

            Dim nFiles As List(Of String) = LocalizedText.SplitPrograms(System.IO.File.ReadAllText(TempFileName), LocalizedText.MachineType.Unknown, mLanguage)

            If nFiles Is Nothing Then
                MessageBox.Show(mLanguage.GetText("ConvertFileError", "An error occured when converting file. Abort save."), mLanguage.GetText("Save", "Save"), Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ' Temporary mode writes the parts straight into DirectoryBox's folder without a
            ' subfolder and builds each LineList without a machine type.
            For Each FF As String In nFiles
                Dim partLines As New LocalizedText.LineList(FF)
                partLines.GetProgramName(mLanguage)
                If Not System.IO.File.Exists(Me.DirectoryBox.Text & "\" & partLines.GetProgramName(0) & ".cnc") OrElse _
                                    MsgBox(String.Format(mLanguage.GetText("OverwriteExist", "{0} already exist.Do you want to overwrite it?"), partLines.GetProgramName(0)), MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                    System.IO.File.WriteAllText(Me.DirectoryBox.Text & "\" & partLines.GetProgramName(0) & ".cnc", FF)
                    HasChanged = True
                End If
            Next


        End If
        ' Retry is returned even if every part was skipped.
        Me.DialogResult = Windows.Forms.DialogResult.Retry
        Me.Close()


    End Sub

    Private Sub ChangeExtensionButton_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChangeExtensionButton.KeyDown
        ' Pressing F12 while this button has the focus sets it visible.
        If e.KeyCode = Keys.F12 Then
            ChangeExtensionButton.Visible = True
        End If
    End Sub

    Private Sub ChangeExtensionButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChangeExtensionButton.Click
        ' Writes a UTF-8 copy beside the original with the extension changed, e.g. "C:\Progs\a.nc"
        ' gives "C:\Progs\a.split".
        Dim cTarget As String = System.IO.Path.ChangeExtension(OrgFileName, ".split")
        LocalizedText.CreateUtf8File(OrgFileName, cTarget)

    End Sub

    Private Sub PlaceholderButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlaceholderButton.Click

    End Sub

End Class
End Namespace
