''' <summary>
''' The screens that nothing in the running program opens (the GARDENOR ones and the root folder's
''' FileBrowserForm, DocumentEditor and ProgressForm): each is built and shown with what it needs.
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
End Class
