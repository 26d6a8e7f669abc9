Imports System.Reflection
Imports RaldeFen

''' <summary>
''' About, the update notes and check, restart, help, exit and the licence timer, each run from the main window.
''' Beside the program (the xunit runner's folder) the update files are written for a test and removed.
''' </summary>
Public Class AboutUpdateHelpTests
    Private Shared ReadOnly Beside As String = Path.GetDirectoryName(Application.ExecutablePath)

    ''' <summary>Raises a control's Click as its own PerformClick does, for one that the designer keeps hidden.</summary>
    Private Shared Sub RaiseClick(c As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>Answers the program's message boxes with this button and leaves its other windows alone.</summary>
    Private Shared Function Answer(button As String) As Action(Of Form)
        Return Sub(f) If f.GetType().Name = "MessageBoxForm" Then Dialogs.Click(f, button)
    End Function

    <Fact>
    Public Sub AboutShowsTheVersion()
        MainWindowTests.MakeMachine({})
        Dim version As String = Nothing
        MainWindowTests.WithMainWindow(Sub(main, d) main.ButtonItemThird.RaiseClick(),
                                       Sub(f)
                                           If Not TypeOf f Is frmAbout Then Return
                                           version = CType(f, frmAbout).VersionLabel.Text
                                           CType(f, frmAbout).OkButton.PerformClick()
                                       End Sub)
        Assert.Equal("1285868510" & FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion, version)
    End Sub

    <Fact>
    Public Sub UpdateNotesShowAtStartOnlyWhenTheFileChanged()
        MainWindowTests.MakeMachine({})
        If File.Exists(MainWindowTests.AppIni()) Then File.Delete(MainWindowTests.AppIni())
        Dim notes = Path.Combine(Beside, "Mount5Gl.upd")
        File.WriteAllText(notes, "<html><body><p>Version 1.0</p></body></html>")
        Try
            ' Whether the notes showed at each of two starts; they are closed once the start's trial screen is gone.
            Dim shown As New List(Of Boolean)
            For i = 1 To 2
                MainWindowTests.WithMainWindow(Sub(main, d)
                                                   Dim windows = Application.OpenForms.OfType(Of frmUpdate)().ToList()
                                                   shown.Add(windows.Count = 1)
                                                   windows.ForEach(Sub(w) w.OkButton.PerformClick())
                                               End Sub)
            Next
            Assert.Equal({True, False}, shown)
            Assert.Equal(CInt(New FileInfo(notes).Length), New Settings.Ini(MainWindowTests.AppIni()).ReadInteger("Options", "LastUpdate", 0))
        Finally
            File.Delete(notes)
        End Try
    End Sub

    <Fact>
    Public Sub UpdateCommandRemembersDontShowAgain()
        MainWindowTests.MakeMachine({})
        Dim updateIni = Path.Combine(frmMain.SettingsPath(), Path.GetFileNameWithoutExtension(Application.ExecutablePath) & ".update.ini")
        If File.Exists(updateIni) Then File.Delete(updateIni)
        Dim folder = Path.Combine(Beside, "Update")
        Directory.CreateDirectory(folder)
        File.WriteAllText(Path.Combine(folder, "GoMAD.xml"), "<html><body><p>Update notes</p></body></html>")
        Try
            MainWindowTests.WithMainWindow(Sub(main, d)
                                               main.ButtonItemFourth.RaiseClick()
                                               Dialogs.WaitFor(Function() File.Exists(updateIni))
                                           End Sub,
                                           Sub(f)
                                               If Not TypeOf f Is frmUpdate Then Return
                                               CType(f, frmUpdate).DontShowAgainCheck.Checked = True
                                               Dialogs.Click(f, "btnClose")
                                           End Sub)
            Assert.True(New Settings.Ini(updateIni).ReadBool("updates.rss", "update1", False))
        Finally
            Directory.Delete(folder, True)
        End Try
        ' GARDENOR's update note, given the settings as its main window's start gives them.
        Dim gardenorIni = Path.Combine(Path.GetTempPath(), "raldefen-update-" & Guid.NewGuid().ToString("N") & ".ini")
        Using note As New GARDENOR.frmUpdate With {.Settings = New GARDENOR.cSettings(gardenorIni)}
            note.Show()
            note.chkDontShow.Checked = True
            Dialogs.Click(note, "btnClose")
        End Using
        Assert.True(New Settings.Ini(gardenorIni).ReadBool("updates.rss", "update1", False))
    End Sub

    <Fact>
    Public Sub RestartOfTheMissingProgramTellsAndKeepsTheWindow()
        MainWindowTests.MakeMachine({})
        MainWindowTests.WithMainWindow(Sub(main, d)
                                           main.ButtonItemNinth.RaiseClick()
                                           ' The elevated start and the plain one both fail: two messages, the window stays.
                                           Assert.Equal(2, d.Shown.Where(Function(s) s.EndsWith(": 1285828217")).Count())
                                           Assert.True(main.Visible)
                                       End Sub, Answer("OK"))
    End Sub

    <Fact>
    Public Sub HelpListsTheWikiPagesOrTellsThatNoneAnswers()
        MainWindowTests.MakeMachine({})
        Dim port = FreePort()
        Environment.SetEnvironmentVariable("DWHELP_URL", "http://127.0.0.1:" & port & "/")
        Dim wiki As Process = Nothing
        Try
            MainWindowTests.WithMainWindow(Sub(main, d)
                                               ' Nothing answers yet: the code's own message, and the tree keeps only its root.
                                               main.HelpButtonItem.RaiseClick()
                                               Assert.Contains("MessageBoxForm: Error", d.Shown)
                                               Assert.Equal("Help", HelpPages())
                                               wiki = Serve(Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs/help-wiki")), port)
                                               main.HelpButtonItem.RaiseClick()
                                               Assert.Equal("Help|Help\Machines|Help\Machines\Machine settings|Help\Program files|Help\Program files\Send to the machine|Help\Program files\Receive from the machine|Help\Program files\Copy to a USB drive|Help\Compare and search", HelpPages())
                                               For Each f In Application.OpenForms.OfType(Of frmHelp)().ToList()
                                                   f.Close()
                                               Next
                                           End Sub, Answer("OK"))
        Finally
            Environment.SetEnvironmentVariable("DWHELP_URL", Nothing)
            If wiki IsNot Nothing Then wiki.Kill()
        End Try
    End Sub

    ''' <summary>A wiki page whose list entries carry more class words than levelN and node.</summary>
    <Fact>
    Public Sub HelpListsPagesWhoseEntriesCarryMoreClassWords()
        MainWindowTests.MakeMachine({})
        Dim folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "raldefen-wiki-" & Guid.NewGuid().ToString("N"))).FullName
        File.WriteAllText(Path.Combine(folder, "doku.php"), "<ul class=""idx""><li class=""level1 node open""><div class=""li""><a href=""/doku.php?id=wiki:machines"">Machines</a></div>" &
                          "<ul class=""idx""><li class=""level2""><div class=""li""><a href=""/doku.php?id=wiki:machines:settings"">Machine settings</a></div></li></ul></li></ul>")
        Dim port = FreePort()
        Environment.SetEnvironmentVariable("DWHELP_URL", "http://127.0.0.1:" & port & "/")
        Dim wiki = Serve(folder, port)
        Try
            MainWindowTests.WithMainWindow(Sub(main, d)
                                               main.HelpButtonItem.RaiseClick()
                                               Assert.Equal("Help|Help\Machines|Help\Machines\Machine settings", HelpPages())
                                               Application.OpenForms.OfType(Of frmHelp)().Single().Close()
                                           End Sub)
        Finally
            Environment.SetEnvironmentVariable("DWHELP_URL", Nothing)
            wiki.Kill()
            Directory.Delete(folder, True)
        End Try
    End Sub

    ''' <summary>The last help window's tree, each node's path.</summary>
    Private Shared Function HelpPages() As String
        Return String.Join("|", Application.OpenForms.OfType(Of frmHelp)().Last().Controls.Find("tvHelpItems", True).Cast(Of TreeView)().Single().Nodes.Cast(Of TreeNode)().SelectMany(Function(n) All(n)).Select(Function(n) n.FullPath))
    End Function

    Private Shared Iterator Function All(n As TreeNode) As IEnumerable(Of TreeNode)
        Yield n
        For Each child As TreeNode In n.Nodes
            For Each d In All(child)
                Yield d
            Next
        Next
    End Function

    ''' <summary>
    ''' The update check at start swaps the update button's image (the designer's is one pixel wide) only
    ''' when the server that UPDATE_URL names answers with a version other than the program's.
    ''' </summary>
    <Fact>
    Public Sub UpdateCheckMarksTheButtonOnlyForAnotherServedVersion()
        MainWindowTests.MakeMachine({})
        Dim folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "raldefen-update-" & Guid.NewGuid().ToString("N"))).FullName
        Dim port = FreePort()
        Environment.SetEnvironmentVariable("UPDATE_URL", "http://127.0.0.1:" & port & "/cm.txt")
        Dim server As Process = Nothing
        Dim widths As New List(Of Integer)
        Dim start = Sub() MainWindowTests.WithMainWindow(Sub(main, d) widths.Add(main.ButtonItemFourth.Image.Width))
        Try
            start()
            server = Serve(folder, port)
            For Each version In {"0.0.0.1", FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion}
                File.WriteAllText(Path.Combine(folder, "cm.txt"), version)
                start()
            Next
        Finally
            Environment.SetEnvironmentVariable("UPDATE_URL", Nothing)
            If server IsNot Nothing Then server.Kill()
            Directory.Delete(folder, True)
        End Try
        Assert.Equal({1, 32, 1}, widths)
    End Sub

    ''' <summary>A port of this machine where nothing answers yet.</summary>
    Private Shared Function FreePort() As Integer
        Dim free As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        free.Start()
        Dim port = CType(free.LocalEndpoint, Net.IPEndPoint).Port
        free.Stop()
        Return port
    End Function

    ''' <summary>Serves the folder's files on the port with Python's http.server, once it answers.</summary>
    Private Shared Function Serve(folder As String, port As Integer) As Process
        Dim server = Process.Start(New ProcessStartInfo("python3", "-m http.server " & port & " --bind 127.0.0.1 --directory """ & folder & """") With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
        Dialogs.WaitFor(Function() Answers(port))
        Return server
    End Function

    Private Shared Function Answers(port As Integer) As Boolean
        Try
            Using c As New Net.Sockets.TcpClient("127.0.0.1", port)
                Return True
            End Using
        Catch ex As Net.Sockets.SocketException
            Return False
        End Try
    End Function

    <Fact>
    Public Sub ExitAsksFirstAndClosingDeletesTheRecordedTempFiles()
        MainWindowTests.MakeMachine({})
        Dim temp = Path.GetTempFileName()
        Program.OpenForms.Add(temp)
        MainWindowTests.WithMainWindow(Sub(main, d)
                                           RaiseClick(main.CancelButton)
                                           Assert.Contains("MessageBoxForm: Quit", d.Shown)
                                           Assert.True(main.Visible)
                                           Assert.True(File.Exists(temp))
                                           main.MenuItemThird.PerformClick()
                                           Assert.False(main.Visible)
                                           Assert.False(File.Exists(temp))
                                       End Sub, Answer("No"))
        Program.OpenForms.Remove(temp)
    End Sub

    <Fact>
    Public Sub LicenceTimerKeepsTheUnlicensedProgramRunning()
        MainWindowTests.MakeMachine({})
        MainWindowTests.WithMainWindow(Sub(main, d)
                                           Assert.True(Program.ShowSplash)
                                           GetType(Timer).GetMethod("OnTick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main.MainTimer, {EventArgs.Empty})
                                           Application.DoEvents()
                                           Assert.True(main.Visible)
                                       End Sub)
    End Sub
End Class
