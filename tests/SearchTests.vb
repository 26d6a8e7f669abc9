Imports System.Reflection
Imports RaldeFen

''' <summary>
''' The search jobs through FileSearchView and the kernel32 stand-in: files planted in a folder tree
''' are found by name, filter and sub-folders, then sorted, filtered, opened and stopped in the
''' result list.
''' </summary>
Public Class SearchTests
    Implements IDisposable

    Private ReadOnly _hosts As New List(Of Form)
    Private ReadOnly _root As String = Path.Combine(Path.GetTempPath(), "raldefen-search-" & Guid.NewGuid().ToString("N"))

    Private Sub Plant(ParamArray names() As String)
        For Each name In names
            Dim file = Path.Combine(_root, name)
            Directory.CreateDirectory(Path.GetDirectoryName(file))
            IO.File.WriteAllText(file, New String("x"c, Path.GetFileName(name).Length))
        Next
    End Sub

    ''' <summary>
    ''' The view on a shown form, with the language the main window hands it.
    ''' </summary>
    Private Function ShowView() As FileSearchView
        Dim view As New FileSearchView With {.Dock = DockStyle.Fill}
        view.Localizer = New Language.Language()
        Dim host As New Form()
        _hosts.Add(host)
        host.Controls.Add(view)
        host.Show()
        Return view
    End Function

    Private Shared Function List(ByVal view As FileSearchView) As ListView
        Return CType(view.Controls.Find("lv", True)(0), ListView)
    End Function

    Private Shared Function Names(ByVal view As FileSearchView) As String()
        Return List(view).Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray()
    End Function

    Private Shared Sub Raise(ByVal target As Object, ByVal method As String, ByVal e As EventArgs)
        target.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(target, {e})
    End Sub

    <Fact>
    Public Sub DialogSearchFindsThePlantedFilesByNameFilterAndSubFolders()
        Plant("A100.nc", "B200.nc", "A150.txt", "sub/A300.nc", "sub/deeper/A400.NC", "sub/B500.nc")
        Dim dlg As New frmSearch With {.Settings = New Settings.Ini(Path.Combine(_root, "app.ini")), .Folder = _root}
        AddHandler dlg.Shown, Sub()
                                  dlg.Controls.Find("txtFindWhat", True)(0).Text = "a"
                                  dlg.Controls.Find("txtFolder", True)(0).Text = "*.nc"
                                  CType(dlg.Controls.Find("chkSubfolders", True)(0), CheckBox).Checked = True
                                  CType(dlg.Controls.Find("btnOK", True)(0), Button).PerformClick()
                              End Sub
        Assert.Equal(DialogResult.OK, dlg.ShowDialog())
        Dim view = ShowView()
        view.StartSearch(dlg.Folder, dlg.FindWhat, dlg.Filter, dlg.SubFolders, dlg.SearchComments, dlg.SearchPComments, dlg.SearchProgramNumbers, False)
        Assert.Equal({"A100.nc", "A300.nc", "A400.NC"}, Names(view))
        Assert.Equal(3, view.GetSortIndex())
        Dim found = List(view).Items(1)
        Assert.Equal({"7", _root & "\sub"}, {found.SubItems(1).Text, found.SubItems(2).Text})

        view.StartSearch(_root, "a", "*.nc", False, False, False, False, False)
        Assert.Equal({"A100.nc"}, Names(view))
        view.StartSearch(_root, "", "txt", True, False, False, False, False)
        Assert.Equal({"A150.txt"}, Names(view))
        view.StartSearch(Path.Combine(_root, "missing"), "", "", True, False, False, False, False)
        Assert.Empty(Names(view))
    End Sub

    <Fact>
    Public Sub SelectingAndDoubleClickingAFoundFileHandsItsPathToTheHost()
        Plant("sub/O1234.nc")
        Dim view = ShowView()
        Dim reported As String = Nothing, opened As Boolean
        view.AddPathSelected(Sub(p) reported = p)
        view.AddItemDoubleClick(Sub(s, e) opened = True)
        view.StartSearch(_root, "1234", "", True, False, False, False, False)
        List(view).Items(0).Selected = True
        Raise(List(view), "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0))
        Assert.Equal(_root & "\sub\O1234.nc", view.GetRootPath())
        Assert.Equal(view.GetRootPath(), reported)
        Assert.True(opened)
    End Sub

    <Fact>
    Public Sub ColumnClickSortsNamesAsNumbersAndFlipsOnTheSecondClick()
        Plant("9.nc", "10.nc", "100.nc", "sub/20.nc")
        Dim view = ShowView()
        view.StartSearch(_root, "", ".nc", True, False, False, False, False)
        Raise(List(view), "OnColumnClick", New ColumnClickEventArgs(0))
        Assert.Equal({"9.nc", "10.nc", "20.nc", "100.nc"}, Names(view))
        Raise(List(view), "OnColumnClick", New ColumnClickEventArgs(0))
        Assert.Equal({"100.nc", "20.nc", "10.nc", "9.nc"}, Names(view))
        Raise(List(view), "OnColumnClick", New ColumnClickEventArgs(1))
        Assert.Equal({"4", "5", "5", "6"}, List(view).Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text))
    End Sub

    ''' <summary>
    ''' The main window's filter box and quick search box both narrow the results this way.
    ''' </summary>
    <Fact>
    Public Sub FilterNarrowsByNameOrFolderAndEmptyTextRestores()
        Plant("P1.nc", "P2.nc", "keep/Q1.nc")
        Dim view = ShowView()
        view.StartSearch(_root, "", "", True, False, False, False, False)
        view.FilterItems("p2")
        Assert.Equal({"P2.nc"}, Names(view))
        view.FilterItems("KEEP")
        Assert.Equal({"Q1.nc"}, Names(view))
        view.FilterItems(String.Empty)
        Assert.Equal({"P1.nc", "P2.nc", "Q1.nc"}, Names(view).OrderBy(Function(n) n).ToArray())
    End Sub

    <Fact>
    Public Sub TheButtonStopsARunningSearchAndTheNextSearchRunsInFull()
        Plant("d1/A.nc", "d2/B.nc", "d3/C.nc")
        Dim view = ShowView()
        Dim button = CType(view.Controls.Find("btn_Open", True)(0), Button)
        Dim title = view.Controls.Find("lbl (タイトル)", True)(0)
        Dim stopOnce As EventHandler = Sub(s, e)
                                           RemoveHandler title.TextChanged, stopOnce
                                           button.PerformClick()
                                       End Sub
        ' The title changes as the walk enters its first folder, before any file there is listed.
        AddHandler title.TextChanged, stopOnce
        view.StartSearch(_root, "", "", True, False, False, False, False)
        Assert.Empty(Names(view))
        view.StartSearch(_root, "", "", True, False, False, False, False)
        Assert.Equal(3, Names(view).Length)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _hosts.ForEach(Sub(h) h.Dispose())
    End Sub
End Class
