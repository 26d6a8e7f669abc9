''' <summary>
''' The screens that nothing in the running program opens (the GARDENOR ones and the root folder's
''' FileBrowserForm, DocumentEditor and ProgressForm): each is built and shown with what it needs;
''' the browse and info screens' jobs are driven as a user would.
''' </summary>
Public Class GardenorScreensTests

    <Fact>
    Public Sub EveryScreenShowsWithoutAnError()
        Dim dir = Path.Combine(Path.GetTempPath(), "raldefen-gardenor-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Dim program = Path.Combine(dir, "PLATE.cnc")
        File.WriteAllText(program, "O1000(PLATE)" & vbCrLf & "G21" & vbCrLf & "M30" & vbCrLf)
        Dim info As New GARDENOR.frmInfo With {.OrgFileName = program}
        info.txtLocation.Text = dir
        info.txtFileName.Text = "PLATE"
        Dim browse As New GARDENOR.frmBrowse With {.Path = dir}
        Dim editorHost As New Form
        editorHost.Controls.Add(New DocumentEditor)
        Dim screens As Form() = {info, New GARDENOR.frmView With {.Filename = program, .OrgFilename = program}, New GARDENOR.frmPreview2, New GARDENOR.frmUpdate,
                                 New GARDENOR.frmSplash, New GARDENOR.frmSelectMazak, New GARDENOR.frmFirstStart, browse,
                                 New FileBrowserForm(dir, String.Empty), editorHost, New ProgressForm(Path.Combine(dir, "update.ini"), String.Empty)}
        Dim errors As New List(Of String)
        Dim onError As Threading.ThreadExceptionEventHandler = Sub(s, e) errors.Add(e.Exception.ToString())
        AddHandler Application.ThreadException, onError
        Try
            For Each f In screens
                Dim shown = False
                AddHandler f.Shown, Sub() shown = True
                f.Show()
                Dialogs.WaitFor(Function() shown)
                Assert.True(shown, f.GetType().Name)
                f.Close()
                Application.DoEvents()
            Next
        Finally
            RemoveHandler Application.ThreadException, onError
            Directory.Delete(dir, True)
        End Try
        Assert.Empty(errors)
    End Sub

    ''' <summary>A new name typed into the browse screen, key by key with no entry chosen, is the name it gives.</summary>
    <Fact>
    Public Sub BrowseGivesTheTypedName()
        Dim dir = Path.Combine(Path.GetTempPath(), "raldefen-gardenor-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        File.WriteAllText(Path.Combine(dir, "OLD.xml"), "O1000(OLD)")
        Using browse As New GARDENOR.frmBrowse With {.Path = dir}
            browse.Show()
            Dialogs.Type(browse.txtFilename, "NEW")
            browse.btnSelect.PerformClick()
            Assert.Equal(DialogResult.OK, browse.DialogResult)
            Assert.Equal(dir & "\NEW.xml", browse.Filename)
        End Using
    End Sub

    ''' <summary>
    ''' The info screen saves a new name, folder and program name of a file together; a file of that
    ''' name in the chosen folder stops the save before anything is renamed.
    ''' </summary>
    <Fact>
    Public Sub InfoRenamesMovesAndNamesTheFile()
        Dim dir = Path.Combine(Path.GetTempPath(), "raldefen-gardenor-" & Guid.NewGuid().ToString("N"))
        Dim a = Path.Combine(dir, "a"), b = Path.Combine(dir, "b"), program = Path.Combine(a, "PLATE.cnc")
        Directory.CreateDirectory(a)
        Directory.CreateDirectory(b)
        File.WriteAllText(program, "O1000(PLATE)" & vbCrLf & "M30" & vbCrLf)
        File.WriteAllText(Path.Combine(b, "BASE.cnc"), "O2000(BASE)" & vbCrLf)
        Dim info As New GARDENOR.frmInfo With {.OrgFileName = program}
        Using d As New Dialogs(Sub(f)
                                   If f.GetType().Name = "MessageBoxForm" Then
                                       Dialogs.Click(f, "OK")
                                   ElseIf f IsNot info Then
                                       info.fbdMove.SelectedPath = b
                                       Dialogs.Click(f, "OK")
                                   End If
                               End Sub)
            info.txtLocation.Text = a
            info.txtFileName.Text = "PLATE"
            info.txtFileComment.Text = "PLATE"
            info.Show()
            Application.DoEvents()
            info.txtFileName.Text = "BASE"
            info.txtFileComment.Text = "BASE"
            info.btnMove.PerformClick()
            info.btnSave.PerformClick()
            Assert.Contains("MessageBoxForm: ", d.Shown.Last())
            Assert.True(File.Exists(program))
            info.txtFileName.Text = "BRACKET"
            info.txtFileComment.Text = "BRACKET"
            info.btnSave.PerformClick()
        End Using
        Assert.Equal("O1000(BRACKET)", File.ReadLines(Path.Combine(b, "BRACKET.cnc")).First())
        Assert.False(File.Exists(program))
    End Sub
End Class
