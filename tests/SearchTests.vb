Imports System.Reflection
Imports RaldeFen

''' <summary>
''' The rules of FileSearchView's result list (the search jobs themselves run from the main window in
''' SearchSettingsTests): numeric names sort as numbers, and the filter matches names or folders.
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
        Assert.Equal({"Filename", "↑Size"}, {List(view).Columns(0).Text, List(view).Columns(1).Text})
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
    Public Sub Dispose() Implements IDisposable.Dispose
        _hosts.ForEach(Sub(h) h.Dispose())
    End Sub
End Class
