Imports System.Drawing
Imports System.Reflection
Imports RaldeFen

''' <summary>
''' The file and folder operations of the main window, on the machine folder the test makes: delete,
''' cut, copy and paste, drag and drop, the folder menu, the file properties dialog, opening a file
''' with the system's program, and refresh. Each is driven through the window's menus as a user
''' would; the dialogs that come up are answered through Dialogs.
''' </summary>
Public Class FileOperationTests
    Private ReadOnly _outside As String = Path.Combine(Path.GetTempPath(), "raldefen-fops-" & Guid.NewGuid().ToString("N"))
    Private _failure As Exception

    ''' <summary>Acts in a shown dialog once its own message loop runs; a failure closes it and is kept for the test.</summary>
    Private Sub Act(ByVal f As Form, ByVal steps As Action)
        f.BeginInvoke(New Action(Sub()
                                     Try
                                         steps()
                                     Catch ex As Exception
                                         _failure = ex
                                         f.Close()
                                     End Try
                                 End Sub))
    End Sub

    Private Shared Function List(ByVal main As frmMain) As ListView
        Return main.InteractiveControl.Controls.OfType(Of ListView)().Single()
    End Function

    Private Shared Function Names(ByVal main As frmMain) As String()
        Return List(main).Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray()
    End Function

    ''' <summary>Raises a control's event through its protected On... method, as the control does on the user's action.</summary>
    Private Shared Sub Raise(ByVal target As Control, ByVal method As String, ByVal e As EventArgs)
        GetType(Control).GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {e})
    End Sub

    ''' <summary>Presses a key in the file list, as the message loop hands a key press on.</summary>
    Private Shared Sub Press(ByVal main As frmMain, ByVal key As Keys)
        List(main).PreProcessMessage(Message.Create(List(main).Handle, &H100, New IntPtr(key), IntPtr.Zero))
    End Sub

    ''' <summary>Opens a context menu on a control and closes it again, so its Opening handler sets the items' states.</summary>
    Private Shared Sub OpenAndClose(ByVal menu As ContextMenuStrip, ByVal owner As Control)
        menu.Show(owner, New Point(5, 5))
        menu.Close()
    End Sub

    ''' <summary>Drops the files at a screen point and, once the drop menu shows, picks the item (or closes the menu for Nothing).</summary>
    Private Shared Sub Drop(ByVal main As frmMain, ByVal target As Control, ByVal at As Point, ByVal choice As ToolStripMenuItem, ParamArray files() As String)
        Using pick As New Timer With {.Interval = 50}
            AddHandler pick.Tick, Sub()
                                      If Not main.ContextMenuSecond.Visible Then Return
                                      pick.Stop()
                                      If choice Is Nothing Then main.ContextMenuSecond.Close() Else choice.PerformClick()
                                  End Sub
            pick.Start()
            Raise(target, "OnDragDrop", New DragEventArgs(New DataObject(DataFormats.FileDrop, files), 0, at.X, at.Y, DragDropEffects.All, DragDropEffects.Copy))
        End Using
    End Sub

    ''' <summary>Whether the path went to the trash folder; what the test put there is removed.</summary>
    Private Shared Function InTrash(ByVal path As String) As Boolean
        Dim trash = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), ".local/share/Trash")
        Dim found = False
        For Each info In Directory.GetFiles(IO.Path.Combine(trash, "info"), IO.Path.GetFileName(path) & ".*.trashinfo")
            If Not File.ReadAllText(info).Contains("Path=" & path & vbLf) Then Continue For
            Dim kept = IO.Path.Combine(trash, "files", IO.Path.GetFileNameWithoutExtension(info))
            found = File.Exists(kept) OrElse Directory.Exists(kept)
            If File.Exists(kept) Then File.Delete(kept) Else Directory.Delete(kept, True)
            File.Delete(info)
        Next
        Return found
    End Function

    <Fact>
    Public Sub DeleteSendsTheSelectedFileToTheTrash()
        Dim root = MainWindowTests.MakeMachine({})
        MainWindowTests.WithMainWindow(Sub(main, d)
                                           main.InteractiveControl.CurrentFile("SHAFT.cnc")
                                           Press(main, Keys.Delete)
                                           Assert.Equal({"PLATE.cnc"}, Names(main))
                                       End Sub)
        Assert.False(File.Exists(Path.Combine(root, "SHAFT.cnc")))
        Assert.True(InTrash(Path.Combine(root, "SHAFT.cnc")))
    End Sub

    <Fact>
    Public Sub CopyCutAndPasteGoThroughTheClipboard()
        Dim root = MainWindowTests.MakeMachine({}), folder = Path.Combine(root, "sub")
        Directory.CreateDirectory(_outside)
        File.WriteAllText(Path.Combine(_outside, "OTHER1.cnc"), "O1")
        File.WriteAllText(Path.Combine(_outside, "OTHER2.cnc"), "O2")
        Clipboard.Clear()
        MainWindowTests.WithMainWindow(Sub(main, d)
                                           OpenAndClose(main.TreeContextMenu, main.InteractiveControl)
                                           Assert.False(main.MenuItemTwentyFirst.Enabled)
                                           main.InteractiveControl.CurrentFile("PLATE.cnc")
                                           main.MenuItemTwentieth.PerformClick()
                                           ' Pasted onto its own folder, the file is left as it is.
                                           OpenAndClose(main.TreeContextMenu, main.InteractiveControl)
                                           Dim shown = d.Shown.Count
                                           main.MenuItemTwentyFirst.PerformClick()
                                           Application.DoEvents()
                                           Assert.Equal(shown, d.Shown.Count)
                                           Assert.Equal({"PLATE.cnc", "SHAFT.cnc"}, Names(main))
                                           main.ExplorerTree.SelectPath = folder
                                           OpenAndClose(main.TreeContextMenu, main.InteractiveControl)
                                           Assert.True(main.MenuItemTwentyFirst.Enabled)
                                           main.MenuItemTwentyFirst.PerformClick()
                                           Assert.Equal({"PLATE.cnc"}, Names(main))
                                           Assert.Equal(Path.Combine(folder, "PLATE.cnc"), main.InteractiveControl.CurrentFile())
                                           ' Cut in the root folder, pasted with the folder menu of "sub".
                                           main.ExplorerTree.SelectPath = root
                                           main.InteractiveControl.CurrentFile("SHAFT.cnc")
                                           main.MenuItemNineteenth.PerformClick()
                                           OpenAndClose(main.ContextMenuMain, main.ExplorerTree.TreeView)
                                           Assert.False(main.MenuItemTwentySixth.Enabled)
                                           main.ExplorerTree.SelectPath = folder
                                           OpenAndClose(main.ContextMenuMain, main.ExplorerTree.TreeView)
                                           Assert.True(main.MenuItemTwentySixth.Enabled And main.MenuItemTwentySecond.Enabled)
                                           main.MenuItemTwentySecond.PerformClick()
                                           ' Copied and pasted with the folder menu onto its own folder, the file is left as it is.
                                           main.InteractiveControl.CurrentFile("SHAFT.cnc")
                                           main.MenuItemTwentieth.PerformClick()
                                           OpenAndClose(main.ContextMenuMain, main.ExplorerTree.TreeView)
                                           main.MenuItemTwentySecond.PerformClick()
                                           ' A list that another program put there, without the drop effect, is copied by either paste.
                                           Clipboard.SetDataObject(New DataObject(DataFormats.FileDrop, {Path.Combine(_outside, "OTHER1.cnc")}))
                                           OpenAndClose(main.TreeContextMenu, main.InteractiveControl)
                                           main.MenuItemTwentyFirst.PerformClick()
                                           Clipboard.SetDataObject(New DataObject(DataFormats.FileDrop, {Path.Combine(_outside, "OTHER2.cnc")}))
                                           OpenAndClose(main.ContextMenuMain, main.ExplorerTree.TreeView)
                                           main.MenuItemTwentySecond.PerformClick()
                                       End Sub,
                                       Sub(f)
                                           If f.GetType().Name = "MessageBoxForm" Then Dialogs.Click(f, "OK")
                                       End Sub)
        Assert.Equal("O1000(PLATE)", File.ReadLines(Path.Combine(folder, "PLATE.cnc")).First())
        Assert.True(File.Exists(Path.Combine(root, "PLATE.cnc")))
        Assert.True(File.Exists(Path.Combine(folder, "SHAFT.cnc")))
        Assert.False(File.Exists(Path.Combine(root, "SHAFT.cnc")))
        Assert.Equal("O1", File.ReadAllText(Path.Combine(folder, "OTHER1.cnc")))
        Assert.Equal("O2", File.ReadAllText(Path.Combine(folder, "OTHER2.cnc")))
        Assert.True(File.Exists(Path.Combine(_outside, "OTHER2.cnc")))
    End Sub

    <Fact>
    Public Sub DroppedFilesAreCopiedOrMovedAsTheDropMenuSays()
        Dim root = MainWindowTests.MakeMachine({}), folder = Path.Combine(root, "sub")
        Directory.CreateDirectory(_outside)
        For Each name In {"A.cnc", "B.cnc", "C.cnc"}
            File.WriteAllText(Path.Combine(_outside, name), name)
        Next
        MainWindowTests.WithMainWindow(Sub(main, d)
                                           Dim tree = main.ExplorerTree.TreeView
                                           Dim node = tree.Nodes(0).Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = "sub")
                                           Dim center = tree.PointToScreen(New Point(node.Bounds.X + 5, node.Bounds.Y + node.Bounds.Height \ 2))
                                           Drop(main, tree, center, main.MenuItemSixteenth, Path.Combine(_outside, "A.cnc"))
                                           Assert.Equal(folder, main.InteractiveControl.CurrentPath())
                                           Assert.Equal(Path.Combine(folder, "A.cnc"), main.InteractiveControl.CurrentFile())
                                           Assert.True(main.InteractiveControl.AllowDrop)
                                           Dim onList = List(main).PointToScreen(New Point(20, 20))
                                           Drop(main, List(main), onList, main.MenuItemSeventeenth, Path.Combine(_outside, "B.cnc"))
                                           Assert.Equal({"A.cnc", "B.cnc"}, Names(main))
                                           Drop(main, List(main), onList, Nothing, Path.Combine(_outside, "C.cnc"))
                                           Drop(main, tree, center, main.MenuItemEighteenth, Path.Combine(_outside, "C.cnc"))
                                       End Sub)
        Assert.True(File.Exists(Path.Combine(_outside, "A.cnc")))
        Assert.False(File.Exists(Path.Combine(_outside, "B.cnc")))
        Assert.Equal("B.cnc", File.ReadAllText(Path.Combine(folder, "B.cnc")))
        Assert.False(File.Exists(Path.Combine(folder, "C.cnc")))
    End Sub

    <Fact>
    Public Sub TheFolderMenuCreatesRenamesAndDeletesFolders()
        Dim root = MainWindowTests.MakeMachine({})
        Dim typed As String = Nothing, press As String = Nothing
        MainWindowTests.WithMainWindow(Sub(main, d)
                                           Dim tree = main.ExplorerTree.TreeView
                                           Dim rightClick = Sub(node As TreeNode)
                                                                Raise(tree, "OnMouseUp", New MouseEventArgs(MouseButtons.Right, 1, node.Bounds.X + 3, node.Bounds.Y + 3, 0))
                                                                Assert.True(main.ContextMenuMain.Visible)
                                                                main.ContextMenuMain.Close()
                                                            End Sub
                                           rightClick(tree.Nodes(0))
                                           Assert.False(main.MenuItemTwentyFifth.Enabled)
                                           ' A new folder under the selected one; an empty name makes none.
                                           main.InteractiveControl.CurrentFile("PLATE.cnc")
                                           typed = ""
                                           main.NewFolderMenuItem.PerformClick()
                                           Assert.Equal({"sub"}, Directory.GetDirectories(root).Select(Function(f) Path.GetFileName(f)))
                                           ' A file's name: the code's message.
                                           typed = "PLATE.cnc" : press = "OK"
                                           Dim shown = d.Shown.Count
                                           main.NewFolderMenuItem.PerformClick()
                                           Assert.Equal(shown + 2, d.Shown.Count)
                                           typed = "NEW"
                                           main.NewFolderMenuItem.PerformClick()
                                           Assert.Equal(Path.Combine(root, "NEW"), main.ExplorerTree.SelectPath)
                                           rightClick(tree.SelectedNode)
                                           Assert.True(main.MenuItemTwentyFifth.Enabled)
                                           ' Renamed onto a folder that is there: the code's message, nothing renamed.
                                           typed = "sub"
                                           shown = d.Shown.Count
                                           main.MenuItemTwentyFifth.PerformClick()
                                           Assert.Equal(shown + 2, d.Shown.Count)
                                           Assert.EndsWith("Change ProgNo", d.Shown.Last())
                                           typed = "DONE"
                                           main.MenuItemTwentyFifth.PerformClick()
                                           Assert.True(Directory.Exists(Path.Combine(root, "DONE")))
                                           main.ExplorerTree.SelectPath = Path.Combine(root, "DONE")
                                           press = "Yes"
                                           main.MenuItemTwentySixth.PerformClick()
                                       End Sub,
                                       Sub(f)
                                           If TypeOf f Is frmMain Then Return
                                           Dim box = f.Controls.OfType(Of TextBox)().FirstOrDefault()
                                           If box IsNot Nothing Then box.Text = typed : Dialogs.Click(f, "OK") Else Dialogs.Click(f, press)
                                       End Sub)
        Assert.Equal({"sub"}, Directory.GetDirectories(root).Select(Function(f) Path.GetFileName(f)))
        Assert.True(InTrash(Path.Combine(root, "DONE")))
    End Sub

    <Fact>
    Public Sub PropertiesRenameMoveAndNameTheFile()
        Dim root = MainWindowTests.MakeMachine({}), folder = Path.Combine(root, "sub")
        MainWindowTests.WithMainWindow(Sub(main, d)
                                           main.InteractiveControl.CurrentFile("PLATE.cnc")
                                           Press(main, Keys.F2)
                                           Assert.Equal({"SHAFT.cnc"}, Names(main))
                                       End Sub,
                                       Sub(f)
                                           Dim info = TryCast(f, frmInfo)
                                           If info IsNot Nothing Then
                                               Act(info, Sub()
                                                             info.FileNameBox.Text = "BRACKET"
                                                             info.ProgramNameBox.Text = "BRACKET"
                                                             info.BrowseFolderButton.PerformClick()
                                                             info.ApplyButton.PerformClick()
                                                         End Sub)
                                           ElseIf f.GetType().Name = "MessageBoxForm" Then
                                               Dialogs.Click(f, "OK")
                                           ElseIf Not TypeOf f Is frmMain Then
                                               CType(Application.OpenForms.OfType(Of frmInfo)().Single().FolderDialog, FolderBrowserDialog).SelectedPath = folder
                                               Dialogs.Click(f, "OK")
                                           End If
                                       End Sub)
        Assert.Null(_failure)
        Assert.Equal("O1000(BRACKET)", File.ReadLines(Path.Combine(folder, "BRACKET.cnc")).First())
        Assert.False(File.Exists(Path.Combine(root, "PLATE.cnc")))
    End Sub

    <Fact>
    Public Sub PropertiesKeepTheProgramNameWhenItsWarningIsCancelled()
        Dim root = MainWindowTests.MakeMachine({})
        MainWindowTests.WithMainWindow(Sub(main, d)
                                           main.InteractiveControl.CurrentFile("PLATE.cnc")
                                           main.PropertiesMenuItem.PerformClick()
                                       End Sub,
                                       Sub(f)
                                           Dim info = TryCast(f, frmInfo)
                                           If info IsNot Nothing Then
                                               Act(info, Sub()
                                                             info.ProgramNameBox.Text = "BRACKET"
                                                             info.ApplyButton.PerformClick()
                                                         End Sub)
                                           ElseIf f.GetType().Name = "MessageBoxForm" Then
                                               Dialogs.Click(f, "Cancel")
                                           End If
                                       End Sub)
        Assert.Null(_failure)
        Assert.Equal("O1000(PLATE)", File.ReadLines(Path.Combine(root, "PLATE.cnc")).First())
    End Sub

    <Fact>
    Public Sub PropertiesSplitAFileOfSeveralProgramsAndShowIt()
        Dim root = MainWindowTests.MakeMachine({})
        File.WriteAllText(Path.Combine(root, "MULTI.cnc"), "%" & vbCrLf & "O3000(FIRST)" & vbCrLf & "M30" & vbCrLf & "O3001(SECOND)" & vbCrLf & "M30" & vbCrLf)
        Dim viewed As String = Nothing
        MainWindowTests.WithMainWindow(Sub(main, d)
                                           main.InteractiveControl.CurrentFile("MULTI.cnc")
                                           main.PropertiesMenuItem.PerformClick()
                                           Assert.Contains("MULTI.split", Names(main))
                                       End Sub,
                                       Sub(f)
                                           Dim info = TryCast(f, frmInfo)
                                           If info IsNot Nothing Then
                                               Act(info, Sub()
                                                             info.ChangeExtensionButton.PerformClick()
                                                             info.ViewButton.PerformClick()
                                                             Dialogs.WaitFor(Function() viewed IsNot Nothing)
                                                             info.SaveAllButton.PerformClick()
                                                         End Sub)
                                           ElseIf TypeOf f Is frmView2 Then
                                               viewed = CType(f, frmView2).OrgFilename
                                               f.Close()
                                           End If
                                       End Sub)
        Assert.Null(_failure)
        Assert.Equal(root & "\MULTI.cnc", viewed)
        Assert.Equal(File.ReadAllText(Path.Combine(root, "MULTI.cnc")), File.ReadAllText(Path.Combine(root, "MULTI.split")))
        Assert.Equal("%" & vbCrLf & "O3000(FIRST)" & vbCrLf & "M30" & vbCrLf, File.ReadAllText(Path.Combine(root, "MULTI", "FIRST.cnc")))
        Assert.Equal("%" & vbCrLf & "O3001(SECOND)" & vbCrLf & "M30" & vbCrLf, File.ReadAllText(Path.Combine(root, "MULTI", "SECOND.cnc")))
    End Sub

    <Fact>
    Public Sub BrowsingForANameInTheUnlicensedReceiveFindsNothingToPickButTakesATypedOne()
        Dim rec = Path.Combine(_outside, "rec")
        Directory.CreateDirectory(rec)
        File.WriteAllText(Path.Combine(rec, "00123.cnc"), "O0123(RECEIVED)" & vbCrLf & "M30")
        MainWindowTests.MakeMachine({StringResolver.Resolve(-1020360453) & "=cnc", "RecPath=" & rec, "[" & StringResolver.Resolve(1285868246) & "]", StringResolver.Resolve(1285870032) & "=Eia"})
        Dim listed As Integer = -1, canPick As Boolean = True, canTake As Boolean = False, named As String = Nothing
        MainWindowTests.WithMainWindow(Sub(main, d)
                                           main.MenuItemNinth.PerformClick()
                                       End Sub,
                                       Sub(f)
                                           If f.GetType().Name = "MessageBoxForm" Then
                                               Dialogs.Click(f, "OK")
                                           ElseIf TypeOf f Is ExportForm Then
                                               CType(f.Controls.Find("lstFiles", True)(0), ListView).Items(0).Selected = True
                                               Dialogs.Click(f, "btnOK")
                                           ElseIf TypeOf f Is frmInfo Then
                                               Dim info = CType(f, frmInfo)
                                               Act(info, Sub()
                                                             info.BrowseFileButton.PerformClick()
                                                             named = info.FileNameBox.Text
                                                             info.CancelButton.PerformClick()
                                                         End Sub)
                                           ElseIf TypeOf f Is frmBrowse Then
                                               Dim browse = CType(f, frmBrowse)
                                               listed = browse.FileList.Controls.OfType(Of ListView)().Single().Items.Count
                                               canPick = browse.OkButton.Enabled
                                               Dialogs.Type(browse.FileNameTextBox, "NEW1")
                                               canTake = browse.OkButton.Enabled
                                               Dialogs.Click(f, If(canTake, "OK", "Cancel"))
                                           End If
                                       End Sub)
        Assert.Null(_failure)
        ' The unlicensed receive names the folder "NEVER WORK": nothing there to pick, so OK stays off until a name is typed.
        Assert.Equal(0, listed)
        Assert.False(canPick)
        Assert.True(canTake)
        Assert.Equal("NEW1", named)
    End Sub

    <Fact>
    Public Sub OpenStartsTheSelectedFile()
        Dim root = MainWindowTests.MakeMachine({}), started = Path.Combine(root, "started")
        ' An executable file is one the system starts by itself; this one notes its own path.
        File.WriteAllText(Path.Combine(root, "RUN.cnc"), "#!/bin/sh" & vbLf & "echo ""$0"" > """ & started & """" & vbLf)
        Process.Start("chmod", "+x " & Path.Combine(root, "RUN.cnc")).WaitForExit()
        MainWindowTests.WithMainWindow(Sub(main, d)
                                           main.InteractiveControl.CurrentFile("RUN.cnc")
                                           main.ContextMenuItemThird.PerformClick()
                                           Dialogs.WaitFor(Function() File.Exists(started))
                                       End Sub)
        Assert.Equal(Path.Combine(root, "RUN.cnc"), File.ReadAllText(started).Trim())
    End Sub

    <Fact>
    Public Sub RefreshListsTheFilesMadeMeanwhile()
        Dim root = MainWindowTests.MakeMachine({})
        MainWindowTests.WithMainWindow(Sub(main, d)
                                           main.InteractiveControl.CurrentFile("SHAFT.cnc")
                                           File.WriteAllText(Path.Combine(root, "NEW1.cnc"), "O1")
                                           main.ContextMenuItemSeventh.PerformClick()
                                           Assert.Equal({"NEW1.cnc", "PLATE.cnc", "SHAFT.cnc"}, Names(main))
                                           Assert.Equal(Path.Combine(root, "SHAFT.cnc"), main.InteractiveControl.CurrentFile())
                                           File.Delete(Path.Combine(root, "NEW1.cnc"))
                                           Raise(main, "OnKeyDown", New KeyEventArgs(Keys.F5))
                                           Assert.Equal({"PLATE.cnc", "SHAFT.cnc"}, Names(main))
                                       End Sub)
    End Sub
End Class
