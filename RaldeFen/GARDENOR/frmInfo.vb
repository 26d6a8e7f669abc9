' Shows details of one program file and lets the user rename it, move it, change its comment,
' preview it or split it into one file per program. TempFileName chooses the mode. When it is
' empty, the form edits the existing file at OrgFileName on disk. Otherwise the text at
' TempFileName is new content bound for txtLocation as an .xml file. Shown records the starting
' name and comment, and Save compares the current values against them. Rename and move happen only
' at Save, and the DialogResult (OK, Cancel or Retry) tells the caller how the form was closed.
Imports System.IO
Imports GARDENOR.cLanguage

Namespace GARDENOR
Public Class frmInfo
    Inherits DevComponents.DotNetBar.Office2007Form

    Private Modifying As Boolean = False
    Private Changed As Boolean = False
    ''' <summary>
    ''' ShownComment and ShownName are the baselines taken in Shown. Save acts on the comment or the
    ''' name only when the current text differs from these.
    ''' </summary>
    Private ShownComment As String = String.Empty
    Private ShownName As String = String.Empty
    Private OrgFile As String = String.Empty
    Private _hasChanged As Boolean = False

    ''' <summary>
    ''' Both must be set before the form is shown, because Shown reads the file named by one of
    ''' them.
    ''' </summary>
    Public TempFileName As String = String.Empty
    Public OrgFileName As String = String.Empty

    ''' <summary>
    ''' Holds the destination folder picked in btnMove_Click. Empty means no move is pending.
    ''' </summary>
    Private MovedFrom As String = String.Empty
    Private Exporter As New LocalizedText(String.Empty)
    Private oLeng As New Global.Language.Language
    Private AppSettings As New Global.Settings.Ini(RaldeFen.frmMain.SettingsPath() & "\" & Path.GetFileNameWithoutExtension(Application.ExecutablePath) & ".ini")
    ''' <summary>
    ''' Field initializers run in declaration order, so AppSettings already exists when this line
    ''' reads its MainForm key to build the machine settings path.
    ''' </summary>
    Private CurrentMachine As New Global.Settings.Ini(RaldeFen.frmMain.SettingsPath() & "\" & AppSettings.ReadString("Settings", "MainForm", String.Empty) & ".ini")

    ''' <summary>
    ''' Becomes True after a rename, a folder pick in existing-file mode or a written split part. It
    ''' is reset to False when Save hits a name clash.
    ''' </summary>
    Public Property HasChanged() As Boolean
        Get
            Return Me._hasChanged
        End Get
        Set(ByVal value As Boolean)
            Me._hasChanged = value
        End Set
    End Property


    ''' <summary>
    ''' Builds the target path from the location and name, for example C:\Data and P1 give
    ''' C:\Data\P1.xml.
    ''' </summary>
    Public Property Filename() As String
        Get
            Return txtLocation.Text & "\" & txtFileName.Text & ".xml"
        End Get
        Set(ByVal value As String)

        End Set
    End Property

    Private Sub txtFileComment_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFileComment.TextChanged
        Modifying = True
    End Sub

    Private Sub frmInfo_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' The baselines are taken here, after the caller has filled the text boxes, so only edits
        ' the user makes afterwards count as changes.
        Modifying = False
        ShownComment = txtFileComment.Text
        ShownName = txtFileName.Text
        OrgFile = txtFileName.Text

        If TempFileName = String.Empty Then
            ' The comment box is enabled only for the listed file kinds. Any other kind leaves it
            ' read-only in this mode.
            Select Case LocalizedText.GetFileKind(OrgFileName)
                Case LocalizedText.FileKind.M32BIN, LocalizedText.FileKind.M32Standard, LocalizedText.FileKind.Funuc400, LocalizedText.FileKind.FANUC20
                    txtFileComment.Enabled = True
                Case LocalizedText.FileKind.Heidenhain
                    txtFileComment.Enabled = True
                Case Else
                    txtFileComment.Enabled = False
            End Select

            ' Reads the whole file; the split button is enabled only when it holds more than one
            ' program.
            Dim originalLines As New LocalizedText.LineList(File.ReadAllText(OrgFileName))
            If originalLines.ProgramCount() > 1 Then
                btnSplitSave.Enabled = True
            Else
                btnSplitSave.Enabled = False
            End If

        Else
            txtFileComment.Enabled = True
            ' In temp mode the name is pre-selected so the user can type a new one straight away.
            txtFileName.SelectAll()
            txtFileName.Focus()
            Dim tempLines As New LocalizedText.LineList(IO.File.ReadAllText(TempFileName))

            If tempLines.ProgramCount() > 1 Then
                btnSplitSave.Enabled = True
            Else
                btnSplitSave.Enabled = False
            End If


        End If

        ' OrgFile is the name text at show time, so the caption shows that name, for example "Info
        ' - P1".
        Me.Text = (Me.Text & " - " & System.IO.Path.GetFileName(OrgFile))

        ' Each tooltip disappears after 2500 ms.
        If Me.txtFileName.Enabled = True Then
            ToolTip1.Show(oLeng.GetText("TemplateSn", "Change name of template-file here"), txtFileName, 2500)
        End If

        If txtFileComment.Enabled = True Then
            ToolTip2.Show(oLeng.GetText("TemplateFn", "Enter the filename without path or extension"), txtFileComment, 2500)
        End If
    End Sub

    ''' <summary>
    ''' With no TempFileName the file is renamed first, in its own folder, then moved. A clash in
    ''' the target folder or on rename leaves HasChanged False and the dialog open, with nothing
    ''' moved. OrgFileName follows the file.
    ''' </summary>
    Private Sub frmInfo_Saving(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If TempFileName = String.Empty Then
            Dim renamedFile As String = String.Empty

            ' This clash check runs before any rename, so a clash leaves the file where it was and
            ' with its old name. The extension comes from OrgFileName, for example name P2 and
            ' D:\a\P1.nc check <dest>\P2.nc.
            If Not MovedFrom = String.Empty AndAlso File.Exists(MovedFrom & "\" & txtFileName.Text & System.IO.Path.GetExtension(OrgFileName)) Then
                MsgBox(oLeng.GetText("FileAlreadyExistShort", "File already exists"), MsgBoxStyle.Exclamation)
                HasChanged = False
                Exit Sub
            End If

            ' renamedFile stays empty when the name is unchanged, and that choice selects the move
            ' branch used below.
            If Not ShownName = txtFileName.Text Then
                Dim Ext As String = System.IO.Path.GetExtension(OrgFileName)
                renamedFile = System.IO.Path.GetDirectoryName(OrgFileName) & "\" & txtFileName.Text & Ext
                If File.Exists(renamedFile) Then
                    MsgBox(oLeng.GetText("FileAlreadyExistShort", "File already exists"), MsgBoxStyle.Exclamation)
                    HasChanged = False
                    Exit Sub
                Else
                    File.Move(OrgFileName, renamedFile)
                    OrgFileName = renamedFile
                    HasChanged = True
                End If
            End If

            ' After a rename the renamed file is moved and keeps its new name; otherwise the
            ' original is moved under the current name text. OrgFileName is then pointed at the
            ' destination.
            If Not MovedFrom = String.Empty Then
                If Not renamedFile = String.Empty Then
                    File.Move(renamedFile, MovedFrom & "\" & System.IO.Path.GetFileName(renamedFile))
                Else
                    Dim Ext As String = System.IO.Path.GetExtension(OrgFileName)
                    File.Move(OrgFileName, MovedFrom & "\" & txtFileName.Text & Ext)
                End If
                OrgFileName = MovedFrom & "\" & txtFileName.Text & System.IO.Path.GetExtension(OrgFileName)
            End If

            If Not ShownComment = txtFileComment.Text Then
                ' For the listed kinds the user is asked first. On OK the file is backed up to
                ' .bak, overwriting any old backup, and then converted in place, with source and
                ' target the same path.
                Select Case LocalizedText.GetFileKind(OrgFileName)
                    Case LocalizedText.FileKind.M32Standard, LocalizedText.FileKind.Funuc400, LocalizedText.FileKind.FANUC20, LocalizedText.FileKind.Heidenhain
                        If MsgBox(oLeng.GetText("TemplateRenamed", "Template changed, back-up existing and save with new name?"), MsgBoxStyle.Information) = MsgBoxResult.Ok Then
                            File.Copy(OrgFileName, OrgFileName & ".bak", True)
                            If Not LocalizedText.CreateUtf8File(OrgFileName, OrgFileName) Then
                                MsgBox(oLeng.GetText("TemplateCantbBus", "Template can not be exported to standard format, back-up {0} for now"))
                            End If


                        End If
                End Select


                ' The new comment is written for every file kind, whether or not the conversion
                ' above succeeded.
                Call LocalizedText.SetFileComment(OrgFileName, txtFileComment.Text)
            End If

        Else
            ' In temp mode nothing is written here; the form only asks before the caller
            ' overwrites an existing target. Answering No keeps the dialog open.
            If File.Exists(txtLocation.Text & "\" & txtFileName.Text & ".xml") Then
                If MsgBox(String.Format(oLeng.GetText("FileExistsMsg", ""), txtFileName.Text), MsgBoxStyle.YesNo Or MsgBoxStyle.Question) <> MsgBoxResult.Yes Then
                    Exit Sub
                End If
            End If
        End If
        ' Reached only when no check above exited early, in either mode.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub txtFileComment_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtFileComment.Validating

    End Sub

    Private Sub frmInfo_Closed(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)

    End Sub

    Private Sub txtLocation_KeyUp(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Changed = True
    End Sub

    Public Sub UpdateInfo()


        ' Prefers the .xml file at the target path and falls back to TempFileName only when that
        ' file is missing and a temp file is set.
        Dim sFile As String = txtLocation.Text & "\" & txtFileName.Text & ".xml"
        If Not File.Exists(sFile) And Not TempFileName = String.Empty Then
            sFile = TempFileName
        End If

        txtFileComment.Text = LocalizedText.GetFileComment(sFile, LocalizedText.MachineType.Unknown)
        ' The type is detected and the data loaded from a UTF-8 copy in a new temp file, not from
        ' the source itself.
        Dim tFile As String = System.IO.Path.GetTempFileName
        LocalizedText.CreateUtf8File(sFile, tFile)
        Dim _format As LocalizedText.MachineType = LocalizedText.DetectMachineType(tFile)
        ' Passed in as one-element arrays; the loop below uses whatever length Items has after
        ' LoadData returns.
        Dim Items(0) As String
        Dim ValueTexts(0) As String
        Dim Values(0) As String
        Dim TableNos(0) As String
        Dim IsDifficult(0) As String
        Exporter.LoadData(tFile, _format, Items, ValueTexts, Values, TableNos, IsDifficult)

        Me.lvDetails.Items.Clear()

        ' Each row shows Item, ValueText, Value and TableNo; IsDifficult is not displayed.
        For x As Integer = 0 To Items.Length - 1
            With Me.lvDetails.Items.Add(Items(x))
                .SubItems.Add(ValueTexts(x))
                .SubItems.Add(Values(x))
                .SubItems.Add(TableNos(x))
            End With
        Next

    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Dim browseForm As New frmBrowse
        ' Only the chosen file name is taken back on OK, without its extension, and the details
        ' list is then refreshed for it.
        browseForm.Path = txtLocation.Text
        browseForm.Filename = txtFileName.Text & ".xml"
        If browseForm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtFileName.Text = IO.Path.GetFileNameWithoutExtension(browseForm.Filename)
            UpdateInfo()
        End If
    End Sub

    Private Sub frmInfo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim language As String = AppSettings.ReadString("Options", "Language", String.Empty)

        ' A translation is applied only when a language is set and is not "english", ignoring
        ' case. The .lng file is looked for next to the executable.
        If Not language = String.Empty And Not language.ToLower() = "english" Then
            oLeng.LanguageFile = System.IO.Path.GetDirectoryName(System.Windows.Forms.Application.ExecutablePath) & "\" & language & ".lng"
            oLeng.Translate(Me)

            ' The exporter gets the same language file so its texts match the form.
            Exporter.LanguageFile(oLeng.GetLanguageFile())
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Also runs on a double-click in the details list. It previews the temp file if there is one,
    ''' otherwise the original file.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click, lvDetails.DoubleClick
        Dim viewForm As New frmView
        Dim sFile As String
        Dim tFile As String = IO.Path.GetTempFileName

        If Not TempFileName = String.Empty Then
            sFile = TempFileName
        Else
            sFile = OrgFileName
        End If

        If Program.ShowSplash Then
            viewForm.Chop = True
        End If

        LocalizedText.CreateUtf8File(sFile, tFile)
        Dim iNewFileType As LocalizedText.MachineType = LocalizedText.DetectMachineType(tFile)

        LocalizedText.GetFileComment(tFile, LocalizedText.MachineType.Unknown)

        ' These three machine types are previewed from the source file as it is; all others use
        ' the UTF-8 copy.
        If iNewFileType = LocalizedText.MachineType.MATRIXMILL Or iNewFileType = LocalizedText.MachineType.SMART Or iNewFileType = LocalizedText.MachineType.Model32Bin Then
            viewForm.Filename = sFile
        Else
            viewForm.Filename = tFile
        End If

        viewForm.OrgFilename = txtLocation.Text & "\" & txtFileName.Text & ".xml"
        viewForm.MazakType = LocalizedText.MachineTypeName(iNewFileType)
        viewForm.FileComment = LocalizedText.GetFileComment(sFile, LocalizedText.MachineType.Unknown)
        ' Preview language defaults to empty and inch mode to False when the machine settings lack
        ' them.
        viewForm.PreviewLanguage = CurrentMachine.Setting("Preview.Language", String.Empty)
        viewForm.Inch = CurrentMachine.Setting("Preview.Inch", False)
        viewForm.Show()
        ' The temp copy is recorded in Program.OpenForms, and the preview opens without blocking
        ' this form.
        Program.OpenForms.Add(tFile)
    End Sub

    Private Sub btnMove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMove.Click
        If TempFileName = String.Empty Then
            fbdMove.Description = String.Format(oLeng.GetText("MoveDesc2", "Select the folder where you want to move the file {0} to"), OrgFileName)
            fbdMove.SelectedPath = System.IO.Path.GetDirectoryName(OrgFileName) & "\"

            If fbdMove.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Combining the selected path with a plain name and taking its directory gives
                ' back the selected path. For example, D:\Jobs and P1 give D:\Jobs.
                Dim selectedFolder As String = System.IO.Path.GetDirectoryName(System.IO.Path.Combine(fbdMove.SelectedPath, txtFileName.Text))
                ' The comparison ignores case, so d:\jobs counts as the current folder D:\Jobs and
                ' no move is recorded. The move itself waits for Save.
                If Not System.IO.Path.GetDirectoryName(OrgFileName).ToLower = selectedFolder.ToLower Then
                    MovedFrom = fbdMove.SelectedPath
                    txtLocation.Text = fbdMove.SelectedPath
                End If
            End If

            ' Set even when the folder dialog is cancelled.
            HasChanged = True
        Else
            fbdMove.Description = oLeng.GetText("MoveDesc1", "Select the folder where you want to move the file")
            fbdMove.SelectedPath = txtLocation.Text & "\"
            If fbdMove.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' In temp mode only the target folder changes; nothing on disk is moved.
                txtLocation.Text = fbdMove.SelectedPath
            End If
        End If
    End Sub


    Private Sub btnSplitSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSplitSave.Click
        If Not TempFileName = String.Empty Then
            ' SplitPrograms returns Nothing when the text cannot be split. The form then shows a
            ' message and stays open.
            Dim listOfFiles As List(Of String) = LocalizedText.SplitPrograms(File.ReadAllText(TempFileName), LocalizedText.MachineType.Unknown, oLeng)

            If listOfFiles Is Nothing Then
                MessageBox.Show(oLeng.GetText("CantSplitFile", "Unable to split file"), oLeng.GetText("CantSplit", "Can't split"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            For Each strItem As String In listOfFiles
                Dim partLines As New LocalizedText.LineList(strItem)
                Call partLines.GetProgramName(oLeng)
                ' OrElse skips the prompt when no file with that program name exists yet.
                ' Otherwise the part is written only after a Yes.
                If Not File.Exists(txtLocation.Text & "\" & partLines.GetProgramName(0) & ".xml") OrElse MsgBox(String.Format(oLeng.GetText("FileExistsMsg", ""), partLines.GetProgramName(0)), MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                    File.WriteAllText(txtLocation.Text & "\" & partLines.GetProgramName(0) & ".xml", strItem)
                    HasChanged = True
                End If
            Next
        End If

        ' The form closes with Retry in both modes; without a TempFileName nothing is split.
        Me.DialogResult = Windows.Forms.DialogResult.Retry
        Me.Close()
    End Sub
End Class
End Namespace
