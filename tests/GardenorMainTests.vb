Imports System.Reflection

''' <summary>
''' GARDENOR's main window, which nothing in the program opens: made and shown, its start (licence
''' check, settings, machine list, texts, layout) runs through, unlicensed. Its file commands have no
''' item on the window, so the tests run their handlers on a folder the test makes, answering the
''' dialogs they show.
''' </summary>
Public Class GardenorMainTests
    <Fact>
    Public Sub MainWindowShowsUnlicensed()
        Using d As New Dialogs(Sub(f) If Not TypeOf f Is GARDENOR.frmMain Then f.Close())
            Using main As New GARDENOR.frmMain
                main.Show()
                Application.DoEvents()
                Assert.True(main.Visible)
                Assert.True(main.Demo)
                Assert.StartsWith("-1020364941", main.Text)
            End Using
        End Using
    End Sub

    ''' <summary>Shows the window with the folder listed, runs the steps and answers its dialogs: a name typed into a file dialog, OK.</summary>
    Private Shared Sub WithWindow(ByVal folder As String, ByVal steps As Action(Of GARDENOR.frmMain), Optional ByVal names As Queue(Of String) = Nothing)
        Using d As New Dialogs(Sub(f)
                                   If f.Text = "Save As" OrElse f.Text = "Open" Then
                                       f.Controls.OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = names.Dequeue()
                                       Dialogs.Click(f, If(f.Text = "Open", "Open", "Save"))
                                   ElseIf f.GetType().Name = "MessageBoxForm" Then
                                       Dialogs.Click(f, "OK")
                                   ElseIf Not TypeOf f Is GARDENOR.frmMain Then
                                       f.Close()
                                   End If
                               End Sub)
            Using main As New GARDENOR.frmMain
                main.Show()
                Application.DoEvents()
                main.wb.LoadFolder(folder)
                steps(main)
            End Using
        End Using
    End Sub

    ''' <summary>Runs a command of the window: its handler, as its item would.</summary>
    Private Shared Sub Run(ByVal main As GARDENOR.frmMain, ByVal command As String)
        GetType(GARDENOR.frmMain).GetMethod(command, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main, {main, EventArgs.Empty})
    End Sub

    Private Shared Function NewFolder() As String
        Dim folder = Path.Combine(Path.GetTempPath(), "raldefen-gmain-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(folder, "sub"))
        File.WriteAllText(Path.Combine(folder, "PLATE.cnc"), "O1000(PLATE)" & vbCrLf & "M30" & vbCrLf)
        Return folder
    End Function

    ''' <summary>
    ''' A file list put on the clipboard by a program that sets no drop effect is pasted as a copy; a
    ''' file pasted into its own folder is left as it is.
    ''' </summary>
    <Fact>
    Public Sub PasteCopiesAListWithoutDropEffect()
        Dim folder = NewFolder(), plate = Path.Combine(folder, "PLATE.cnc")
        WithWindow(Path.Combine(folder, "sub"), Sub(main)
                                                    Clipboard.SetDataObject(New DataObject(DataFormats.FileDrop, {plate}))
                                                    Run(main, "FileManager_Paste")
                                                    Assert.True(File.Exists(Path.Combine(folder, "sub", "PLATE.cnc")))
                                                    main.wb.LoadFolder(folder)
                                                    Run(main, "FileManager_PasteVersion")
                                                End Sub)
        Assert.Equal("O1000(PLATE)", File.ReadLines(plate).First())
    End Sub

    ''' <summary>Encode and decode with no file selected leave the folder as it is.</summary>
    <Fact>
    Public Sub EncodeAndDecodeWithNoFileSelectedDoNothing()
        Dim folder = NewFolder()
        WithWindow(folder, Sub(main)
                               Run(main, "btnEncodeDir_Click")
                               Run(main, "btnDecodeDir_Click")
                           End Sub)
        Assert.Equal({"PLATE.cnc"}, Directory.GetFiles(folder).Select(Function(f) Path.GetFileName(f)))
    End Sub

    ''' <summary>
    ''' The connection tool (CONNECT.EXE beside the program; NcTrace.exe's stand-in here) writes its data,
    ''' which is received (exit code 1) or kept as a log (another code), or converted; the script
    ''' converter converts a received file. Each is saved where the user says.
    ''' </summary>
    <Fact>
    Public Sub ConnectionToolDataIsSavedAndConverted()
        Dim folder = NewFolder()
        Dim connect = Path.Combine(Path.GetDirectoryName(Application.ExecutablePath), "CONNECT.EXE")
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "NcTrace.exe"), connect, True)
        Dim names As New Queue(Of String)({"RECEIVED", "LOG", "EDITED", "RECEIVED.pin", "SCRIPT"}.Select(Function(n) Path.Combine(folder, n)))
        Try
            WithWindow(folder, Sub(main)
                                   Run(main, "ButtonItemReceiveData_Click")
                                   Environment.SetEnvironmentVariable("NCTRACE_EXITCODE", "2")
                                   Run(main, "ButtonItemReceiveData_Click")
                                   Environment.SetEnvironmentVariable("NCTRACE_EXITCODE", Nothing)
                                   Run(main, "FileManager_EditEx")
                                   Run(main, "ButtonItemEditSCRIPTConverter_Click")
                               End Sub, names)
        Finally
            Environment.SetEnvironmentVariable("NCTRACE_EXITCODE", Nothing)
            File.Delete(connect)
        End Try
        Assert.Contains("O1000(TRACE)", File.ReadAllText(Path.Combine(folder, "RECEIVED.pin")))
        Assert.Contains("O1000(TRACE)", File.ReadAllText(Path.Combine(folder, "LOG.pin")))
        Assert.StartsWith("%" & vbCrLf & "O1000(TRACE)", File.ReadAllText(Path.Combine(folder, "EDITED.dat")))
        Assert.StartsWith("%" & vbCrLf & "O1000(TRACE)", File.ReadAllText(Path.Combine(folder, "SCRIPT.dat")))
    End Sub
End Class
