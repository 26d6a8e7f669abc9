Imports System.Reflection
Imports RaldeFen

''' <summary>
''' The search and settings jobs run from the main window as a user runs them: the search dialog, the
''' quick search box and stopping a search find the files planted in a folder tree; the settings
''' screen changes a machine, adds one and picks the language that translates the window.
''' </summary>
Public Class SearchSettingsTests
    ''' <summary>What the user types into the next search dialog.</summary>
    Private _fill As Action(Of Form)

    Private Shared Sub Plant(ByVal folder As String, ByVal name As String, ByVal text As String)
        Dim file = Path.Combine(folder, name)
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        IO.File.WriteAllText(file, text)
    End Sub

    Private Shared Sub Raise(ByVal target As Object, ByVal method As String, ByVal e As EventArgs)
        target.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(target, {e})
    End Sub

    Private Shared Function Names(ByVal list As ListView) As String()
        Return list.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray()
    End Function

    Private Shared Function Results(ByVal main As frmMain) As ListView
        Return CType(main.SearchView.Controls.Find("lv", True)(0), ListView)
    End Function

    Private Shared Function Files(ByVal main As frmMain) As ListView
        Return main.InteractiveControl.Controls.OfType(Of ListView).First()
    End Function

    Private Shared Function Ctl(Of T As Control)(ByVal f As Form, ByVal name As String) As T
        Return CType(f.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>Answers the search dialog with what _fill types.</summary>
    Private Sub Answer(ByVal f As Form)
        If TypeOf f Is frmSearch Then _fill(f)
    End Sub

    ''' <summary>
    ''' Opens the search dialog from the ribbon, types the words, the folder and the filter, ticks the
    ''' named boxes and presses Find. (The dialog's folder box is named txtFilter, its filter box txtFolder.)
    ''' </summary>
    Private Sub Search(ByVal main As frmMain, ByVal folder As String, ByVal what As String, ByVal filter As String, ParamArray boxes() As String)
        _fill = Sub(f)
                    Ctl(Of TextBox)(f, "txtFindWhat").Text = what
                    Ctl(Of TextBox)(f, "txtFilter").Text = folder
                    Ctl(Of TextBox)(f, "txtFolder").Text = filter
                    For Each box In {"chkSubfolders", "chkComments", "chkPComments", "chkPNumbers"}
                        Ctl(Of CheckBox)(f, box).Checked = boxes.Contains(box)
                    Next
                    Dialogs.Click(f, "btnOK")
                End Sub
        main.ButtonItemFifth.RaiseClick()
    End Sub

    ''' <summary>
    ''' Does the steps on the settings screen, saves and closes it, answering what comes up as a user
    ''' would: the input box for a new machine with its name, the question whether to create a folder
    ''' that does not exist with No.
    ''' </summary>
    Private Shared Sub InSettings(ByVal f As Form, ByVal steps As Action, Optional ByVal newMachine As String = Nothing)
        Using d As New Dialogs(Sub(box)
                                   If box.Controls.OfType(Of TextBox).Any() Then
                                       box.Controls.OfType(Of TextBox).First().Text = newMachine
                                       CType(box.AcceptButton, Button).PerformClick()
                                   Else
                                       Dialogs.Click(box, "No")
                                   End If
                               End Sub)
            steps()
            Dialogs.Click(f, "btnSave")
            Dialogs.Click(f, "btnClose")
        End Using
    End Sub

    <Fact>
    Public Sub SearchDialogFindsThePlantedFilesAndOpensOneInTheList()
        Dim tree = Path.Combine(MainWindowTests.MakeMachine({}), "find")
        Plant(tree, "A1.nc", "O1000(BRACKET)" & vbLf & "O2000(FLANGE)")
        Plant(tree, "A2.txt", "O3000(FLANGE)")
        Plant(tree, "sub/A3.nc", "O4000(GEAR)")
        Plant(tree, "sub/B4.nc", "O5000(FLANGE)")
        MainWindowTests.WithMainWindow(
            Sub(main, d)
                Dim found = Results(main)
                Search(main, tree, "a", ".nc", "chkSubfolders")
                Assert.Equal({"A1.nc", "A3.nc"}, Names(found).OrderBy(Function(n) n))
                Search(main, tree, "a", ".nc")
                Assert.Equal({"A1.nc"}, Names(found))
                ' A star in the words or the filter stands for any characters.
                Search(main, tree, "a*nc", "", "chkSubfolders")
                Assert.Equal({"A1.nc", "A3.nc"}, Names(found).OrderBy(Function(n) n))
                Search(main, tree, "", "A*.t", "chkSubfolders")
                Assert.Equal({"A2.txt"}, Names(found))
                ' Comments: the first program's name; part comments: any program's; part numbers: the O numbers.
                Search(main, tree, "flange", "", "chkSubfolders", "chkComments")
                Assert.Equal({"A2.txt", "B4.nc"}, Names(found).OrderBy(Function(n) n))
                Search(main, tree, "flange", "", "chkSubfolders", "chkPComments")
                Assert.Equal({"A1.nc", "A2.txt", "B4.nc"}, Names(found).OrderBy(Function(n) n))
                Search(main, tree, "O4000", "", "chkSubfolders", "chkPNumbers")
                Assert.Equal({"A3.nc"}, Names(found))

                Search(main, tree, "", ".nc", "chkSubfolders")
                Raise(found, "OnColumnClick", New ColumnClickEventArgs(0))
                Raise(found, "OnColumnClick", New ColumnClickEventArgs(0))
                Assert.Equal({"B4.nc", "A3.nc", "A1.nc"}, Names(found))
                found.Items(1).Selected = True
                Raise(found, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0))
                Assert.True(main.InteractiveControl.Visible And Not main.SearchView.Visible)
                Assert.Equal(Path.Combine(tree, "sub"), main.ExplorerTree.SelectPath)
                Assert.Equal(Path.Combine(tree, "sub", "A3.nc"), main.InteractiveControl.CurrentFile())
            End Sub, AddressOf Answer)
    End Sub

    ''' <summary>
    ''' F12 toggles the quick search box (it starts shown). Enter lists only the files whose names hold
    ''' the text, Refresh lists them again, and with the search results showing Enter filters those.
    ''' </summary>
    <Fact>
    Public Sub QuickSearchBoxNarrowsTheFileListOrTheResults()
        Dim root = MainWindowTests.MakeMachine({})
        MainWindowTests.WithMainWindow(
            Sub(main, d)
                Dim box = main.TextBoxItemMain.TextBox
                Raise(main, "OnKeyDown", New KeyEventArgs(Keys.F12))
                Assert.Null(box.FindForm())
                Raise(main, "OnKeyDown", New KeyEventArgs(Keys.F12))
                Assert.Same(main, box.FindForm())
                box.Text = "late"
                Raise(box, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                Assert.Equal({"PLATE.cnc"}, Names(Files(main)))
                Plant(root, "PLATE2.cnc", "O3000")
                main.ButtonItemTwelfth.RaiseClick()
                Assert.Equal({"PLATE.cnc", "PLATE2.cnc"}, Names(Files(main)))

                Search(main, root, "", "", "chkSubfolders")
                box.Text = "shaft"
                Raise(box, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                Assert.Equal({"SHAFT.cnc"}, Names(Results(main)))
            End Sub, AddressOf Answer)
    End Sub

    ''' <summary>
    ''' The search view's button stops the walk at its first folder; the next search runs in full. In a folder
    ''' of many files and no subfolder a click made while the walk runs stops it too.
    ''' </summary>
    <Fact>
    Public Sub TheButtonStopsARunningSearch()
        Dim tree = Path.Combine(MainWindowTests.MakeMachine({}), "stop")
        For Each name In {"d1/A.nc", "d2/B.nc", "d3/C.nc"}
            Plant(tree, name, "O1")
        Next
        MainWindowTests.WithMainWindow(
            Sub(main, d)
                Dim button = CType(main.SearchView.Controls.Find("btn_Open", True)(0), Button)
                Dim title = main.SearchView.Controls.Find("lbl (タイトル)", True)(0)
                Dim stopOnce As EventHandler = Sub(s, e)
                                                   RemoveHandler title.TextChanged, stopOnce
                                                   button.PerformClick()
                                               End Sub
                AddHandler title.TextChanged, stopOnce
                Search(main, tree, "", "", "chkSubfolders")
                Assert.Empty(Names(Results(main)))
                Search(main, tree, "", "", "chkSubfolders")
                Assert.Equal(3, Names(Results(main)).Length)
                For i = 1 To 60
                    Plant(Path.Combine(tree, "flat"), "F" & i & ".nc", "O1")
                Next
                ' The click waits in the queue from the search's start; once the search is over it is not made.
                Dim stopLater As EventHandler = Sub(s, e)
                                                    RemoveHandler button.TextChanged, stopLater
                                                    Dim searching = button.Text
                                                    button.BeginInvoke(New Action(Sub() If button.Text = searching Then button.PerformClick()))
                                                End Sub
                AddHandler button.TextChanged, stopLater
                Search(main, Path.Combine(tree, "flat"), "", "", "chkSubfolders")
                Assert.InRange(Names(Results(main)).Length, 1, 59)
            End Sub, AddressOf Answer)
    End Sub

    ''' <summary>
    ''' The settings screen changes the machine's root folder, port and baud rate: the tree shows the
    ''' new root, and the send command's transfer runs on the new port at the new rate.
    ''' </summary>
    <Fact>
    Public Sub ChangedMachineSettingsAreUsedByTheTreeAndTheTransfer()
        Dim newRoot = Path.Combine(MainWindowTests.MakeMachine({}), "sub")
        Dim machine As New Settings.Ini(Path.Combine(frmMain.SettingsPath(), MainWindowTests.MachineName & ".ini"))
        ' The machine takes programs over the serial line (the transfer option the send command reads).
        machine.WriteBool(StringResolver.Resolve(1285868246), StringResolver.Resolve(1285876058), True)
        Dim line As String = Nothing, used As New List(Of String)
        ' A serial port the system lists (Mono lists /dev/ttyUSB*): it leads nowhere, so the transfer ends in
        ' its error message, which names the port the settings gave it.
        Const port As String = "/dev/ttyUSB97"
        Diagnostics.Process.Start("ln", "-sf /dev/null " & port).WaitForExit()
        Try
        MainWindowTests.WithMainWindow(
            Sub(main, d)
                main.ButtonItemSecond.RaiseClick()
                Assert.Equal(newRoot, main.ExplorerTree.RootItem.Path)
                main.InteractiveControl.CurrentFile("PLATE.cnc")
                main.OpenButtonItem.RaiseClick()
                Dialogs.WaitFor(Function() used.Count > 0)
                Assert.Contains(port, used.Single())
            End Sub,
            Sub(f)
                If TypeOf f Is GARDENOR.frmSettings Then
                    InSettings(f, Sub()
                                      Ctl(Of TextBox)(f, "txtRootPath").Text = newRoot
                                      Ctl(Of ComboBox)(f, "cmbPort").SelectedItem = port
                                      Ctl(Of ComboBox)(f, "cmbBaud").SelectedIndex = 2
                                      line = Ctl(Of ComboBox)(f, "cmbPort").Text & " " & Ctl(Of ComboBox)(f, "cmbBaud").Text
                                  End Sub)
                ElseIf TypeOf f Is frmEIAComm Then
                    used.Add(CType(f, frmEIAComm).Comport & " " & CType(f, frmEIAComm).Baudrate)
                    f.Close()
                ElseIf Not TypeOf f Is frmMain Then
                    used.Add(Dialogs.Says(f))
                    Dialogs.Click(f, "OK")
                End If
            End Sub)
        Finally
            IO.File.Delete(port)
        End Try
    End Sub

    ''' <summary>
    ''' New in the settings screen makes the machine's settings file, but the main window lists only
    ''' the files its hidden pattern names, so a machine named otherwise stays out of the list.
    ''' </summary>
    <Fact>
    Public Sub ANewMachineGetsItsFileButTheListShowsOnlyTheHiddenPattern()
        MainWindowTests.MakeMachine({})
        Dim name = "Mill" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim file = Path.Combine(frmMain.SettingsPath(), name & ".ini")
        Try
            MainWindowTests.WithMainWindow(
                Sub(main, d)
                    main.ButtonItemSecond.RaiseClick()
                    Assert.True(IO.File.Exists(file))
                    Assert.DoesNotContain(name, main.SelectionComboBox.Items.Cast(Of String))
                End Sub,
                Sub(f)
                    If TypeOf f Is GARDENOR.frmSettings Then InSettings(f, Sub() Dialogs.Click(f, "btnNew"), name)
                End Sub)
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    ''' <summary>
    ''' The language picked at first start translates the window's captions from its .lng file beside
    ''' the program; the one picked later in the settings screen, the shipped German without texts of
    ''' its own, is kept and leaves the next start's captions the program's own. The older code
    ''' "@russian" picks russian.lng.
    ''' </summary>
    <Fact>
    Public Sub TheLanguagePickedAtFirstStartAndLaterTranslatesTheWindow()
        MainWindowTests.MakeMachine({})
        IO.File.Delete(MainWindowTests.AppIni())
        Dim first = "sl" & Guid.NewGuid().ToString("N").Substring(0, 8), later = "German", own As String
        Dim lng = Function(name As String) Path.Combine(Path.GetDirectoryName(Application.ExecutablePath), name & ".lng")
        Try
            Using d As New Dialogs(Sub(f)
                                       If TypeOf f Is GARDENOR.frmTrial Then
                                           Dialogs.Click(f, "btnTry")
                                       ElseIf TypeOf f Is frmFirstStart Then
                                           Ctl(Of ComboBox)(f, "cboLanguage").SelectedItem = first
                                           Dialogs.Click(f, "cmdCancel")
                                       ElseIf TypeOf f Is GARDENOR.frmSettings Then
                                           InSettings(f, Sub() Ctl(Of ComboBox)(f, "cmbLanguage").SelectedItem = later)
                                       End If
                                   End Sub)
                Dim main As New frmMain
                own = main.ButtonItemFifth.Text
                IO.File.WriteAllLines(lng(first), {"[" & main.Name & "]", main.ButtonItemFifth.Name & "=Find " & first})
                IO.File.WriteAllLines(lng("russian"), {"[" & main.Name & "]", main.ButtonItemFifth.Name & "=Find russian"})
                IO.File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, later & ".lng"), lng(later), True)
                main.Show()
                Dialogs.WaitFor(Function() Not main.UseWaitCursor)
                Assert.Equal("Find " & first, main.ButtonItemFifth.Text)
                main.ButtonItemSecond.RaiseClick()
                main.Close()
                Application.DoEvents()
            End Using
            Assert.Equal(later, New Settings.Ini(MainWindowTests.AppIni()).ReadString("Options", "Language", ""))
            MainWindowTests.WithMainWindow(Sub(main, d) Assert.Equal(own, main.ButtonItemFifth.Text))
            ' The settings' older code for Russian names its file.
            Call New Settings.Ini(MainWindowTests.AppIni()).WriteString("Options", "Language", "@russian")
            MainWindowTests.WithMainWindow(Sub(main, d) Assert.Equal("Find russian", main.ButtonItemFifth.Text))
        Finally
            IO.File.Delete(lng("russian"))
            IO.File.Delete(lng(first))
            IO.File.Delete(lng(later))
            IO.File.Delete(MainWindowTests.AppIni())
        End Try
    End Sub
End Class
