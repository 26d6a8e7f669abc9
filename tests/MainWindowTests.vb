Imports RaldeFen

''' <summary>
''' The start of the main window: the machine list from the settings folder, the chosen machine's
''' root folder in the tree and its files in the list (sorted, hidden files left out, as its settings
''' say), the window's place kept from one start to the next. The unlicensed start's trial screen is
''' answered as a user would.
''' </summary>
Public Class MainWindowTests
    ''' <summary>The name under which the settings folder's machine file is listed (the code's hidden pattern).</summary>
    Friend Const MachineName As String = "1285876855"

    ''' <summary>Makes the settings folder with one machine whose root folder holds two programs.</summary>
    Friend Shared Function MakeMachine(ByVal extraOptions As String()) As String
        Dim root = Path.Combine(Path.GetTempPath(), "raldefen-root-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(root, "sub"))
        File.WriteAllText(Path.Combine(root, "PLATE.cnc"), "O1000(PLATE)" & vbCrLf & "G21" & vbCrLf & "M30" & vbCrLf)
        File.WriteAllText(Path.Combine(root, "SHAFT.cnc"), "O2000(SHAFT)" & vbCrLf & "M30" & vbCrLf)
        Dim settings = frmMain.SettingsPath()
        Directory.CreateDirectory(settings)
        File.WriteAllText(Path.Combine(settings, MachineName), String.Empty)
        File.WriteAllLines(Path.Combine(settings, MachineName & ".ini"), {"[Options]", "RootPath=" & root, "CurrentPath=" & root}.Concat(extraOptions).ToArray())
        Return root
    End Function

    ''' <summary>The program's settings file, as the main window names it.</summary>
    Friend Shared Function AppIni() As String
        Return Path.Combine(frmMain.SettingsPath(), Path.GetFileNameWithoutExtension(Application.ExecutablePath) & ".ini")
    End Function

    ''' <summary>Shows the main window, answering the trial screen and the first start, and runs the test's steps on it.</summary>
    Friend Shared Sub WithMainWindow(ByVal steps As Action(Of frmMain, Dialogs), Optional ByVal answer As Action(Of Form) = Nothing)
        Using d As New Dialogs(Sub(f)
                                   If TypeOf f Is GARDENOR.frmTrial Then
                                       Dialogs.Click(f, "btnTry")
                                   ElseIf TypeOf f Is frmFirstStart Then
                                       Dialogs.Click(f, "cmdCancel")
                                   ElseIf answer IsNot Nothing Then
                                       answer(f)
                                   End If
                               End Sub)
            Dim main As New frmMain
            main.Show()
            Dialogs.WaitFor(Function() Not main.UseWaitCursor)
            steps(main, d)
            main.Close()
            Application.DoEvents()
        End Using
    End Sub

    <Fact>
    Public Sub StartShowsTheMachineAndKeepsTheWindowPlace()
        Dim root = MakeMachine({"SortColumn=Size"})
        File.WriteAllText(Path.Combine(root, ".HIDDEN.cnc"), "O9")
        If File.Exists(AppIni()) Then File.Delete(AppIni())
        WithMainWindow(Sub(main, d)
                           Assert.Contains(MachineName, main.SelectionComboBox.Items.Cast(Of String))
                           Assert.Equal(MachineName, main.SelectionComboBox.Text)
                           Assert.Equal(root, main.ExplorerTree.RootItem.Path)
                           Assert.Equal(root, main.InteractiveControl.CurrentPath())
                           Assert.Equal({"SHAFT.cnc", "PLATE.cnc"}, main.InteractiveControl.Controls.OfType(Of ListView)().Single().Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))
                           Assert.Contains("trial", String.Join("|", d.Shown), StringComparison.OrdinalIgnoreCase)
                           main.WindowState = FormWindowState.Normal
                           main.SetBounds(40, 30, 900, 600)
                       End Sub)
        Dim saved As New Settings.Ini(AppIni())
        Assert.Equal(900, saved.ReadInteger("WindowState", "DivWidth", 0))
        WithMainWindow(Sub(main, d)
                           Assert.Equal(New Drawing.Size(900, 600), main.Size)
                       End Sub)
    End Sub
End Class
