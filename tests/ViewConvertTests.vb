Imports System.Reflection
Imports System.Runtime.InteropServices
Imports RaldeFen

''' <summary>
''' The view, compare, convert and trace jobs run from the main window as a user runs them, on
''' files the test writes into the machine's folder; and the viewer command line run as a process.
''' </summary>
Public Class ViewConvertTests
    Private Const Programs As String = "O1000" & vbCrLf & "G21" & vbCrLf & "M30" & vbCrLf & "O2000(SIDE)" & vbCrLf & "M30" & vbCrLf & "%" & vbCrLf

    Private Shared Function List(ByVal main As frmMain) As ListView
        Return main.InteractiveControl.Controls.OfType(Of ListView)().Single()
    End Function

    ''' <summary>Selects these files in the list, as clicks with Ctrl held.</summary>
    Private Shared Sub [Select](ByVal main As frmMain, ParamArray names() As String)
        main.InteractiveControl.CurrentFile(names(0))
        For Each name In names.Skip(1)
            List(main).Items(name).Selected = True
        Next
    End Sub

    ''' <summary>A mouse event (OnMouseUp, OnMouseDoubleClick) of the list on a file's row.</summary>
    Private Shared Sub Mouse(ByVal main As frmMain, ByVal method As String, ByVal name As String, ByVal clicks As Integer)
        Dim b = List(main).Items(name).Bounds
        GetType(Control).GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(List(main), {New MouseEventArgs(MouseButtons.Left, clicks, b.X + 5, b.Y + b.Height \ 2, 0)})
    End Sub

    ''' <summary>A viewer panel's rows as "code|meaning|values|comment".</summary>
    Private Shared Function Rows(ByVal panel As PreviewPanel) As String()
        Return panel.Grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) String.Join("|", {"Code", "Meaning", "Values", "Comment"}.Select(Function(c) CStr(r.Cells(c).Value)))).ToArray()
    End Function

    <Fact>
    Public Sub DoubleClickViewsTheFileInTheChosenLanguageAndUnit()
        Dim root = MainWindowTests.MakeMachine({"[Settings]", "Preview.Language=Deutsch", "Preview.Inch=1"})
        File.WriteAllText(Path.Combine(root, "MILL.cnc"), "O1000(MILL)" & vbCrLf & "G21 G90 G00 X25.4" & vbCrLf & "M30" & vbCrLf)
        Dim name = "vc" & Guid.NewGuid().ToString("N")
        Dim lng = Path.Combine(Path.GetDirectoryName(Application.ExecutablePath), name & ".lng")
        File.WriteAllLines(lng, {"[Deutsch]", "Metric input=Metrische Eingabe"})
        File.WriteAllLines(MainWindowTests.AppIni(), {"[Options]", "OnClickDb=1", "Language=" & name})
        Dim shown As String() = Nothing, header As String = Nothing, lathe As String = Nothing
        Try
            MainWindowTests.WithMainWindow(Sub(main, d)
                                               main.InteractiveControl.CurrentFile("MILL.cnc")
                                               Mouse(main, "OnMouseDoubleClick", "MILL.cnc", 2)
                                               Dialogs.WaitFor(Function() shown IsNot Nothing)
                                           End Sub,
                                           Sub(f)
                                               If Not TypeOf f Is frmView2 Then Return
                                               shown = Rows(CType(f, frmView2).PreviewPanel)
                                               header = CType(f, frmView2).PreviewPanel.Grid.Columns("Values").HeaderText
                                               ' Entry 3 of the viewer's dialect list is a lathe's: G90 is its turning cycle.
                                               CType(f, frmView2).PaperSizeCombo.SelectedIndex = 3
                                               lathe = Rows(CType(f, frmView2).PreviewPanel)(1)
                                               f.Close()
                                           End Sub)
        Finally
            File.Delete(MainWindowTests.AppIni())
            File.Delete(lng)
        End Try
        Assert.Equal({"O1000|||MILL", "G21 G90 G00|Metrische Eingabe; Absolute programming; Rapid traverse|X1|", "M30|Program end||"}, shown)
        Assert.Equal("Values (inch)", header)
        Assert.Equal("G21 G90 G00|Metrische Eingabe; Turning cycle; Rapid traverse|X1|", lathe)
    End Sub

    ''' <summary>
    ''' With Shift held (pressed on the X display, as a user does) the view button hands the file to the
    ''' outside file manager, whose stand-in build.sh puts on PATH, and the program goes on; from the
    ''' search results, the file selected there.
    ''' </summary>
    <Fact>
    Public Sub ViewWithShiftHeldShowsTheFileInTheFileManager()
        Dim root = MainWindowTests.MakeMachine({})
        Dim log = Path.Combine(Path.GetTempPath(), "Dopus.log")
        File.Delete(log)
        Dim xdotool = Sub(args As String) Process.Start(New ProcessStartInfo("xdotool", args) With {.UseShellExecute = False}).WaitForExit()
        MainWindowTests.WithMainWindow(Sub(main, d)
                                           main.InteractiveControl.CurrentFile("PLATE.cnc")
                                           Dim centre = main.PointToScreen(New Drawing.Point(main.ClientSize.Width \ 2, main.ClientSize.Height \ 2))
                                           For Each shown In {1, 2}
                                               ' The second time from the search results, which hide the list: the file found there.
                                               If shown = 2 Then
                                                   main.ButtonItemFifth.RaiseClick()
                                                   CType(main.SearchView.Controls.Find("lv", True)(0), ListView).Items(0).Selected = True
                                               End If
                                               xdotool("mousemove " & centre.X & " " & centre.Y & " keydown shift")
                                               Try
                                                   Dialogs.WaitFor(Function() Control.ModifierKeys = Keys.Shift)
                                                   main.PrintButtonItem.RaiseClick()
                                               Finally
                                                   xdotool("keyup shift")
                                                   Dialogs.WaitFor(Function() Control.ModifierKeys = Keys.None)
                                               End Try
                                               Dialogs.WaitFor(Function() File.Exists(log) AndAlso File.ReadAllLines(log).Length = shown)
                                           Next
                                           Assert.True(main.Visible)
                                       End Sub,
                                       Sub(f)
                                           If Not TypeOf f Is frmSearch Then Return
                                           CType(f.Controls.Find("txtFindWhat", True)(0), TextBox).Text = "SHAFT"
                                           Dialogs.Click(f, "btnOK")
                                       End Sub)
        ' The search results keep their paths with the program's backslash, which the stand-in does not split at.
        Assert.Equal({"Dopus.exe: folder " & root & ", selected PLATE.cnc", "Dopus.exe: folder " & Path.GetDirectoryName(root) & ", selected " & Path.GetFileName(root) & "\SHAFT.cnc"}, File.ReadAllLines(log))
    End Sub

    <Fact>
    Public Sub CompareIsOnForTwoSelectedFilesAndMarksTheirDifference()
        Dim root = MainWindowTests.MakeMachine({})
        File.WriteAllText(Path.Combine(root, "A.cnc"), "O1(A)" & vbCrLf & "G00 Z2." & vbCrLf & "M30" & vbCrLf)
        File.WriteAllText(Path.Combine(root, "B.cnc"), "O1(A)" & vbCrLf & "G00 Z3." & vbCrLf & "M30" & vbCrLf)
        Dim status As String = Nothing, marked As Integer() = Nothing
        MainWindowTests.WithMainWindow(Sub(main, d)
                                           [Select](main, "A.cnc")
                                           Mouse(main, "OnMouseUp", "A.cnc", 1)
                                           Assert.False(main.ButtonItemNineteenth.Enabled)
                                           [Select](main, "A.cnc", "B.cnc")
                                           Mouse(main, "OnMouseUp", "B.cnc", 1)
                                           Assert.True(main.ButtonItemNineteenth.Enabled)
                                           main.ButtonItemNineteenth.RaiseClick()
                                           Dialogs.WaitFor(Function() status IsNot Nothing)
                                       End Sub,
                                       Sub(f)
                                           If Not TypeOf f Is frmCompare Then Return
                                           Dim c = CType(f, frmCompare)
                                           status = c.StatusLabel.Text
                                           marked = c.PreviewPanel2.Grid.Rows.Cast(Of DataGridViewRow)().Where(Function(r) r.DefaultCellStyle.BackColor <> Drawing.Color.Empty).Select(Function(r) r.Index).ToArray()
                                           f.Close()
                                       End Sub)
        Assert.Equal("1 lines differ", status)
        Assert.Equal({1}, marked)
    End Sub

    <DllImport("libX11.so.6")>
    Private Shared Function XOpenDisplay(ByVal name As IntPtr) As IntPtr
    End Function
    <DllImport("libX11.so.6")>
    Private Shared Function XInternAtom(ByVal display As IntPtr, ByVal name As String, ByVal onlyIfExists As Boolean) As IntPtr
    End Function
    <DllImport("libX11.so.6")>
    Private Shared Function XQueryTree(ByVal display As IntPtr, ByVal w As IntPtr, ByRef root As IntPtr, ByRef parent As IntPtr, ByRef children As IntPtr, ByRef count As Integer) As Integer
    End Function
    <DllImport("libX11.so.6")>
    Private Shared Function XSendEvent(ByVal display As IntPtr, ByVal w As IntPtr, ByVal propagate As Boolean, ByVal mask As IntPtr, ByVal e As Long()) As Integer
    End Function
    <DllImport("libX11.so.6")>
    Private Shared Function XCloseDisplay(ByVal display As IntPtr) As Integer
    End Function

    ''' <summary>Closes the top window that holds this window, as its close box does (WM_DELETE_WINDOW).</summary>
    Private Shared Sub CloseWindow(ByVal w As IntPtr)
        Dim display = XOpenDisplay(IntPtr.Zero), root, parent, children As IntPtr, count As Integer
        Do While XQueryTree(display, w, root, parent, children, count) <> 0 AndAlso parent <> root
            w = parent
        Loop
        ' An XClientMessageEvent: type, serial, send_event, display, window, message_type, format, data.
        Dim e(23) As Long
        e(0) = 33 : e(4) = w.ToInt64() : e(5) = XInternAtom(display, "WM_PROTOCOLS", False).ToInt64() : e(6) = 32 : e(7) = XInternAtom(display, "WM_DELETE_WINDOW", False).ToInt64()
        XSendEvent(display, w, False, IntPtr.Zero, e)
        XCloseDisplay(display)
    End Sub

    ''' <summary>
    ''' `RaldeFen.exe &lt;switch&gt; &lt;file&gt;` shows the viewer on the file (its status line names the file's
    ''' machine type) and ends when the viewer is closed.
    ''' </summary>
    <Fact>
    Public Sub ViewerCommandLineShowsTheFileAndEndsWithIt()
        Dim file = Path.Combine(Path.GetTempPath(), "vc" & Guid.NewGuid().ToString("N") & ".PRG")
        IO.File.WriteAllText(file, "%" & vbCrLf & "(MillTurn640)" & vbCrLf & "O1000" & vbCrLf & "M30" & vbCrLf)
        Dim exe = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../RaldeFen/bin/Debug/net48/RaldeFen.exe"))
        Using program = Process.Start(New ProcessStartInfo("mono", String.Format("""{0}"" {1} ""{2}""", exe, StringResolver.Resolve(1285877179), file)) With {.UseShellExecute = False})
            Try
                Using search = Process.Start(New ProcessStartInfo("timeout", "60 xdotool search --sync --onlyvisible --pid " & program.Id & " --name "" - MillTurn640$""") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                    CloseWindow(New IntPtr(Long.Parse(search.StandardOutput.ReadLine())))
                End Using
                Assert.True(program.WaitForExit(30000))
                Assert.Equal(0, program.ExitCode)
            Finally
                If Not program.HasExited Then program.Kill()
            End Try
        End Using
        IO.File.Delete(file)
    End Sub

    ''' <summary>
    ''' Answers the jobs' dialogs: the machine family in frmSelectMazak, the next file name in a file
    ''' dialog (typed into its name box, then Save or Open), and OK to a message, whose text is kept.
    ''' </summary>
    Private Shared Function Answer(ByVal families As Queue(Of Integer), ByVal names As Queue(Of String), ByVal messages As List(Of String)) As Action(Of Form)
        Return Sub(f)
                   If TypeOf f Is frmSelectMazak Then
                       CType(f, frmSelectMazak).MachineComboBox.SelectedIndex = families.Dequeue()
                       Dialogs.Click(f, "cmdOK")
                   ElseIf f.Text = "Save As" OrElse f.Text = "Open" Then
                       f.Controls.OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = names.Dequeue()
                       Dialogs.Click(f, If(f.Text = "Open", "Open", "Save"))
                   ElseIf f.GetType().Name = "MessageBoxForm" Then
                       messages.Add(Dialogs.Says(f))
                       Dialogs.Click(f, "OK")
                   End If
               End Sub
    End Function

    <Fact>
    Public Sub ConvertsTheSelectedFilesBesideThem()
        Dim root = MainWindowTests.MakeMachine({})
        File.WriteAllText(Path.Combine(root, "A.PRG"), "%" & vbCrLf & "(Model640)" & vbCrLf & Programs)
        File.WriteAllText(Path.Combine(root, "B.PRG"), "%" & vbCrLf & "(MillTurn640)" & vbCrLf & Programs)
        File.WriteAllLines(MainWindowTests.AppIni(), {"[Settings]", "MainForm.SaveBrowser=1"})
        Dim messages As New List(Of String)
        MainWindowTests.WithMainWindow(Sub(main, d)
                                           [Select](main, "A.PRG", "B.PRG")
                                           Assert.True(main.ButtonItemSeventeenth.Enabled)
                                           main.ButtonItemSeventeenth.RaiseClick()
                                           main.ButtonItemSixteenth.RaiseClick()
                                           [Select](main, "A.VM32", "B.TH2")
                                           Assert.True(main.ButtonItemEighteenth.Enabled)
                                           main.ButtonItemEighteenth.RaiseClick()
                                           Assert.Subset(New HashSet(Of String)(List(main).Items.Cast(Of ListViewItem)().Select(Function(i) i.Text)), New HashSet(Of String)({"A.PP3", "B.P68", "A.m32", "B.m32"}))
                                           [Select](main, "PLATE.cnc")
                                           Assert.False(main.ButtonItemSeventeenth.Enabled)
                                           main.ButtonItemEighteenth.RaiseClick()
                                           ' The selection cleared (Ctrl+click), the items still on have nothing to work on.
                                           [Select](main, "A.PRG")
                                           main.InteractiveControl.CurrentFile("")
                                           Assert.True(main.ButtonItemSeventeenth.Enabled)
                                           main.ButtonItemSeventeenth.RaiseClick()
                                           main.ButtonItemSixteenth.RaiseClick()
                                       End Sub, Answer(Nothing, Nothing, messages))
        Dim read = Function(name As String) File.ReadAllText(Path.Combine(root, name))
        Assert.Equal("%" & vbCrLf & "(Model32)" & vbCrLf & Programs.Replace("O1000", "O1000(A)"), read("A.VM32"))
        Assert.Equal("%" & vbCrLf & "(Tool32)" & vbCrLf & Programs.Replace("O1000", "O1000(B)"), read("B.TH2"))
        Dim header = "%" & vbCrLf & "(Model640)" & vbCrLf
        Assert.Equal(header & "O1000" & vbCrLf & "G21" & vbCrLf & "M30" & vbCrLf & header & "O2000(SIDE)" & vbCrLf & "M30" & vbCrLf & "%" & vbCrLf, read("A.PP3"))
        Assert.Equal(Programs.Replace("(SIDE)", ""), read("B.P68"))
        Assert.Equal(header & Programs.Replace("O1000", "O1000(A)"), read("A.m32"))
        Assert.Equal("%" & vbCrLf & "(MillTurn640)" & vbCrLf & Programs.Replace("O1000", "O1000(B)"), read("B.m32"))
        Assert.Equal({"Unbekannter Dateityp"}, messages)
        Assert.False(File.Exists(Path.Combine(root, "PLATE.m32")))
    End Sub

    ''' <summary>
    ''' NcTrace.exe (the stand-in) is started from beside the program, the runner's folder here; its
    ''' trace is exported for Mazak Mill Plus, saved raw, and the raw file imported for Mazak Classic.
    ''' </summary>
    <Fact>
    Public Sub TraceIsExportedSavedRawAndImported()
        Dim root = MainWindowTests.MakeMachine({})
        Dim ncTrace = Path.Combine(Path.GetDirectoryName(Application.ExecutablePath), "NcTrace.exe")
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "NcTrace.exe"), ncTrace, True)
        Dim messages As New List(Of String)
        Dim names As New Queue(Of String)({"M32TRACE.DAT", "RAW.DAT", "RAW.DAT", "IMPORTED"}.Select(Function(n) Path.Combine(root, n)))
        Try
            MainWindowTests.WithMainWindow(Sub(main, d)
                                               main.ButtonItemSixth.RaiseClick()
                                               main.ButtonItemSeventh.RaiseClick()
                                               main.ButtonItemEighth.RaiseClick()
                                           End Sub, Answer(New Queue(Of Integer)({1, 0}), names, messages))
        Finally
            File.Delete(ncTrace)
        End Try
        Dim program = "%" & vbCrLf & "O1000(TRACE)" & vbCrLf & "G21" & vbCrLf & "T01 M06" & vbCrLf & "M30" & vbCrLf & "%"
        Assert.Equal("(MPLUS)" & vbCrLf & program, File.ReadAllText(Path.Combine(root, "M32TRACE.m32")))
        Assert.Equal(ChrW(0) & ChrW(0) & ChrW(18) & program & ChrW(20) & ChrW(0) & ChrW(0), File.ReadAllText(Path.Combine(root, "RAW.DAT")))
        Assert.Equal("(Model1)" & vbCrLf & program, File.ReadAllText(Path.Combine(root, "IMPORTED.m32")))
        Assert.Equal({"M32TRACE.m32", "IMPORTED.m32"}.Select(Function(n) Path.Combine(root, n)), messages)
    End Sub
End Class
