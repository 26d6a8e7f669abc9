Imports System.IO

''' <summary>
''' The file list of the main window and of the browse dialog: the files of a folder (name, size,
''' type, date), one folder per tab, filtered and sorted as set. Each tab keeps the file selected
''' in it.
''' </summary>
Public Class ContentHost
    Inherits UserControl

    ''' <summary>Raised with the full path of a file when it becomes selected.</summary>
    Public Event Activation(ByVal fileName As String)
    ''' <summary>Raised for a double click on a file, or a single click without DoubleClickActivation.</summary>
    Public Event FileListMouse(ByVal sender As Object, ByVal e As MouseEventArgs)

    ''' <summary>A tab: the folder it lists and the name of the file last saved as selected in it.</summary>
    Private Class FolderTab
        Inherits TabPage
        Public Folder As String
        Public FileName As String
    End Class

    ''' <summary>Orders the items by the sort column (0 name, 1 size, 2 type, 3 date), then by name.</summary>
    Private Class ItemSorter
        Implements IComparer
        Public Column As Integer

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            Dim a As FileInfo = CType(x, ListViewItem).Tag, b As FileInfo = CType(y, ListViewItem).Tag
            Dim result As Integer = 0
            Select Case Column
                Case 1 : result = a.Length.CompareTo(b.Length)
                Case 2 : result = String.Compare(a.Extension, b.Extension, True)
                Case 3 : result = a.LastWriteTime.CompareTo(b.LastWriteTime)
            End Select
            If result = 0 Then result = String.Compare(a.Name, b.Name, True)
            Return result
        End Function
    End Class

    Private WithEvents _tabs As New TabControl With {.Dock = DockStyle.Top, .Height = 24}
    Private WithEvents _list As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .HideSelection = False, .AllowDrop = True}
    Private ReadOnly _pathLabel As New Label With {.Dock = DockStyle.Top, .Height = 20, .Visible = False}
    Private ReadOnly _sorter As New ItemSorter
    Private _shown As FolderTab
    Private _filter, _extension, _mask, _searchText As String
    Private _showHidden, _showSystem As Boolean
    Private _doubleClickActivation As Boolean = True

    Public Sub New()
        For Each column As String In {"Name", "Size", "Type", "Date"}
            _list.Columns.Add(column, column, If(column = "Name", 200, 110))
        Next
        _list.ListViewItemSorter = _sorter
        Controls.AddRange(New Control() {_list, _tabs, _pathLabel})
    End Sub

    ''' <summary>Lists a folder in its tab, which is opened for it if none is yet.</summary>
    Public Sub LoadFolder(ByVal folder As String)
        If String.IsNullOrEmpty(folder) Then Return
        DoSaveTab()
        Dim page As FolderTab = Nothing
        For Each tab As FolderTab In _tabs.TabPages
            If String.Compare(tab.Folder, folder, True) = 0 Then page = tab
        Next
        If page Is Nothing Then
            page = New FolderTab With {.Folder = folder, .Text = Path.GetFileName(folder.TrimEnd("\"c, "/"c))}
            _tabs.TabPages.Add(page)
        End If
        Dim shownAlready As Boolean = _tabs.SelectedTab Is page
        _tabs.SelectedTab = page
        If shownAlready OrElse _shown IsNot page Then ShowTab()
    End Sub

    ''' <summary>The folder of the shown tab (empty without a tab).</summary>
    Public Function CurrentPath() As String
        Return If(_shown Is Nothing, String.Empty, _shown.Folder)
    End Function

    ''' <summary>Keeps the selected file's name in the shown tab, to be selected when the tab is listed again.</summary>
    Public Sub DoSaveTab()
        If _shown IsNot Nothing Then _shown.FileName = Path.GetFileName(CurrentFile())
    End Sub

    ''' <summary>Closes the shown tab and lists the one that is selected next.</summary>
    Public Sub CloseTab()
        Dim page As TabPage = _tabs.SelectedTab
        If page Is Nothing Then Return
        _tabs.TabPages.Remove(page)
        page.Dispose()
        If _tabs.SelectedTab IsNot _shown Then ShowTab()
    End Sub

    ''' <summary>Closes every tab, leaving the list empty.</summary>
    Public Sub CloseAllTabs()
        _tabs.TabPages.Clear()
        ShowTab()
    End Sub

    Private Sub OnTabSelected(ByVal sender As Object, ByVal e As EventArgs) Handles _tabs.SelectedIndexChanged
        If _tabs.SelectedTab IsNot _shown Then DoSaveTab() : ShowTab()
    End Sub

    ''' <summary>
    ''' Lists the selected tab's folder: files that match the pattern, the extension and the search
    ''' text, hidden and system files only when shown (none for a folder that is not there). Then
    ''' selects the tab's saved file, or else the file the mask names.
    ''' </summary>
    Private Sub ShowTab()
        _shown = CType(_tabs.SelectedTab, FolderTab)
        _pathLabel.Text = CurrentPath()
        _list.BeginUpdate()
        _list.Items.Clear()
        If _shown IsNot Nothing AndAlso Directory.Exists(_shown.Folder) Then
            Dim items As New List(Of ListViewItem)
            For Each fi As FileInfo In New DirectoryInfo(_shown.Folder).GetFiles(If(String.IsNullOrEmpty(_filter), "*", _filter))
                If (_showHidden OrElse (fi.Attributes And FileAttributes.Hidden) = 0) AndAlso
                   (_showSystem OrElse (fi.Attributes And FileAttributes.System) = 0) AndAlso
                   (String.IsNullOrEmpty(_extension) OrElse String.Compare(fi.Extension, _extension, True) = 0) AndAlso
                   (String.IsNullOrEmpty(_searchText) OrElse fi.Name.IndexOf(_searchText, StringComparison.OrdinalIgnoreCase) >= 0) Then
                    items.Add(MakeItem(fi))
                End If
            Next
            items.Sort(AddressOf _sorter.Compare)
            _list.Items.AddRange(items.ToArray())
        End If
        _list.EndUpdate()
        If _shown IsNot Nothing Then CurrentFile(If(String.IsNullOrEmpty(_shown.FileName), _mask, _shown.FileName))
    End Sub

    Private Function MakeItem(ByVal fi As FileInfo) As ListViewItem
        Return New ListViewItem(New String() {fi.Name, fi.Length.ToString("N0"), fi.Extension.TrimStart("."c).ToUpper(), fi.LastWriteTime.ToString()}) With {.Name = fi.Name, .Tag = fi}
    End Function

    ''' <summary>Lists the shown folder again; keepSelection selects the same file afterwards.</summary>
    Public Sub RefreshList(Optional ByVal keepSelection As Boolean = True)
        If keepSelection Then
            DoSaveTab()
        ElseIf _shown IsNot Nothing Then
            _shown.FileName = Nothing
        End If
        ShowTab()
    End Sub

    ''' <summary>Lists the shown folder again, as RefreshList(value).</summary>
    Public WriteOnly Property RefreshFileView() As Boolean
        Set(ByVal value As Boolean)
            RefreshList(value)
        End Set
    End Property

    Public Sub ClearItems()
        _list.Items.Clear()
    End Sub

    ''' <summary>Adds a file of the shown folder to the list, or renews its item.</summary>
    Public Sub AddFile(ByVal fileName As String)
        Dim fi As New FileInfo(fileName)
        _list.Items.RemoveByKey(fi.Name)
        _list.Items.Add(MakeItem(fi))
    End Sub

    ''' <summary>Sorts the list again, after items were added.</summary>
    Public Sub SortList()
        _list.Sort()
    End Sub

    ''' <summary>The full path of the selected file (empty when none is).</summary>
    Public Function CurrentFile() As String
        Dim item As ListViewItem = SelectedItem()
        Return If(item Is Nothing, String.Empty, CType(item.Tag, FileInfo).FullName)
    End Function

    ''' <summary>Selects the file of that name, and only it (none for an empty name).</summary>
    Public Sub CurrentFile(ByVal fileName As String)
        _list.SelectedItems.Clear()
        Dim index As Integer = If(String.IsNullOrEmpty(fileName), -1, _list.Items.IndexOfKey(fileName))
        If index < 0 Then Return
        _list.Items(index).Selected = True
        _list.EnsureVisible(index)
    End Sub

    ''' <summary>Selects the file of that name, as CurrentFile(name).</summary>
    Public WriteOnly Property SelectedFileName() As String
        Set(ByVal value As String)
            CurrentFile(value)
        End Set
    End Property

    ''' <summary>The full paths of the selected files, or Nothing when none is selected.</summary>
    Public Function SelectedFiles() As String()
        If _list.SelectedItems.Count = 0 Then Return Nothing
        Return (From item As ListViewItem In _list.SelectedItems Select CType(item.Tag, FileInfo).FullName).ToArray()
    End Function

    Public ReadOnly Property SelectedItems() As ListView.SelectedListViewItemCollection
        Get
            Return _list.SelectedItems
        End Get
    End Property

    ''' <summary>The first selected item, or Nothing.</summary>
    Public Function SelectedItem() As ListViewItem
        Return If(_list.SelectedItems.Count = 0, Nothing, _list.SelectedItems(0))
    End Function

    ''' <summary>Selects that item only (none for Nothing).</summary>
    Public Sub SelectedItem(ByVal item As ListViewItem)
        _list.SelectedItems.Clear()
        If item IsNot Nothing Then item.Selected = True
    End Sub

    ''' <summary>The search text: only files whose names contain it are listed from the next listing on.</summary>
    Public WriteOnly Property SearchText() As String
        Set(ByVal value As String)
            _searchText = value
        End Set
    End Property

    ''' <summary>Lists the shown folder again with only the files whose names contain the text.</summary>
    Public Sub SearchFiles(ByVal text As String)
        SearchText = text
        RefreshList()
    End Sub

    Public Sub SetShowHidden(ByVal show As Boolean)
        _showHidden = show
        RefreshList()
    End Sub

    ''' <summary>Sorts by the column of that name (Name, Size, Type or Date; Name for any other).</summary>
    Public Sub SetSortColumn(ByVal column As String)
        _sorter.Column = Math.Max(0, _list.Columns.IndexOfKey(column))
        RefreshList()
    End Sub

    ''' <summary>Shows the size, type and date columns, or the names alone.</summary>
    Public Sub ShowFileInfo(ByVal show As Boolean)
        _list.View = If(show, View.Details, View.List)
    End Sub

    ''' <summary>Shows the folder's path above the list.</summary>
    Public Sub SetShowPath(ByVal show As Boolean)
        _pathLabel.Visible = show
    End Sub

    Public Sub SetShowCheckBoxes(ByVal show As Boolean)
        _list.CheckBoxes = show
    End Sub

    ''' <summary>Shows the wait cursor over the list while busy.</summary>
    Public Sub SetBusy(ByVal busy As Boolean)
        UseWaitCursor = busy
    End Sub

    ''' <summary>
    ''' fileFilter: the wildcard pattern of the listed files. Without a wildcard ('*' or '?') it is
    ''' no pattern, and all files are listed, as for an empty one.
    ''' </summary>
    Public Sub SetFileFilter(ByVal fileFilter As String)
        _filter = If(fileFilter IsNot Nothing AndAlso fileFilter.IndexOfAny({"*"c, "?"c}) >= 0, fileFilter, Nothing)
        RefreshList()
    End Sub

    ''' <summary>fileExtension: lists only the files with this extension (all for an empty one).</summary>
    Public Sub SetFileExtension(ByVal fileExtension As String)
        _extension = fileExtension
        RefreshList()
    End Sub

    ''' <summary>fileMask: the name of the file selected now and whenever a folder is listed.</summary>
    Public Sub SetFileMask(ByVal fileMask As String)
        _mask = fileMask
        CurrentFile(fileMask)
    End Sub

    ''' <summary>ShowSystemFiles.</summary>
    Public Sub SetShowSystemFiles(ByVal showSystemFiles As Boolean)
        _showSystem = showSystemFiles
        RefreshList()
    End Sub

    ''' <summary>DoubleClickActivation: FileListMouse comes on a double click, else on a single click.</summary>
    Public Sub SetDoubleClickActivation(ByVal doubleClickActivation As Boolean)
        _doubleClickActivation = doubleClickActivation
    End Sub

    ''' <summary>FullRowSelect.</summary>
    Public Sub SetFullRowSelect(ByVal fullRowSelect As Boolean)
        _list.FullRowSelect = fullRowSelect
    End Sub

    ''' <summary>LabelWrap.</summary>
    Public Sub SetLabelWrap(ByVal labelWrap As Boolean)
        _list.LabelWrap = labelWrap
    End Sub

    ''' <summary>MultiSelect.</summary>
    Public Sub SetMultiSelect(ByVal multiSelect As Boolean)
        _list.MultiSelect = multiSelect
    End Sub

    ''' <summary>rootPathFont: the font of the path shown above the list.</summary>
    Public Sub SetRootPathFont(ByVal rootPathFont As Font)
        _pathLabel.Font = rootPathFont
    End Sub

    Private Sub OnItemSelected(ByVal sender As Object, ByVal e As ListViewItemSelectionChangedEventArgs) Handles _list.ItemSelectionChanged
        If e.IsSelected Then RaiseEvent Activation(CType(e.Item.Tag, FileInfo).FullName)
    End Sub

    Private Sub OnListMouse(ByVal sender As Object, ByVal e As MouseEventArgs) Handles _list.MouseClick, _list.MouseDoubleClick
        If (e.Clicks > 1) = _doubleClickActivation AndAlso _list.GetItemAt(e.X, e.Y) IsNot Nothing Then RaiseEvent FileListMouse(Me, e)
    End Sub

    ''' <summary>The list's mouse-up and drag and drop reach the host's handlers as the host's own events.</summary>
    Private Sub OnListMouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles _list.MouseUp
        OnMouseUp(e)
    End Sub

    Private Sub OnListDragEnter(ByVal sender As Object, ByVal e As DragEventArgs) Handles _list.DragEnter
        OnDragEnter(e)
    End Sub

    Private Sub OnListDragOver(ByVal sender As Object, ByVal e As DragEventArgs) Handles _list.DragOver
        OnDragOver(e)
    End Sub

    Private Sub OnListDragDrop(ByVal sender As Object, ByVal e As DragEventArgs) Handles _list.DragDrop
        OnDragDrop(e)
    End Sub

    ''' <summary>The host's drop target and menu are the list's.</summary>
    Public Overrides Property AllowDrop As Boolean
        Get
            Return _list.AllowDrop
        End Get
        Set(ByVal value As Boolean)
            _list.AllowDrop = value
        End Set
    End Property

    ''' <summary>
    ''' The menu's items are added to it again, so that their shortcut keys act while the list has the
    ''' focus: Mono takes up a menu item's shortcut only when the item is added with it.
    ''' </summary>
    Protected Overrides Sub OnContextMenuStripChanged(ByVal e As EventArgs)
        _list.ContextMenuStrip = ContextMenuStrip
        If ContextMenuStrip IsNot Nothing Then
            Dim items As ToolStripItem() = ContextMenuStrip.Items.Cast(Of ToolStripItem)().ToArray()
            ContextMenuStrip.Items.Clear()
            ContextMenuStrip.Items.AddRange(items)
        End If
        MyBase.OnContextMenuStripChanged(e)
    End Sub
End Class
