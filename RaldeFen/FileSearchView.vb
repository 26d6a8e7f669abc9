' Searches a folder tree through the Win32 FindFirstFileW/FindNextFileW calls and lists the
' matching files in ResultList, showing size, folder, comment, machine type and last write time.
' StartSearch clears and freezes the list, then hands off to ScanFolder, which calls itself once
' per subfolder. ScanFolder keeps pumping messages during the scan so that a stop click can set
' stopRequested; every recursion level checks that flag on each loop pass. After the search, a
' header click sorts the rows through ItemComparer, and FilterItems narrows them using the
' snapshot kept in allItems. List selection, double clicks and button clicks are passed on through
' private events that callers join with the Add/Remove methods.
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Windows.Forms
Imports System.Text.RegularExpressions

Public NotInheritable Class FileSearchView

	''' <summary>
	''' フォルダー検索用構造体 (Win32 API)
	''' </summary>
	<StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Auto)> _
	Private Structure NativeFindData
		''' <summary>
		''' The Win32 find calls fill this structure ByRef, so its field order and sizes must stay
		''' as declared.
		''' </summary>
		Public Attributes As Integer
		Public CreationTime As FileTime
		Public LastAccessTime As FileTime
		Public LastWriteTime As FileTime
		Public SizeHigh As Integer
		Public SizeLow As Integer
		Public Reserved0 As Integer
		Public Reserved1 As Integer
		<MarshalAs(UnmanagedType.ByValTStr, SizeConst:=520)> Public FileName As String
		<MarshalAs(UnmanagedType.ByValTStr, SizeConst:=28)> Public AlternateFileName As String
	End Structure
	''' <summary>
	''' Two 32-bit halves of a file time; the result rows join them as High &lt;&lt; 32 Or Low.
	''' </summary>
	Private Structure FileTime
		Public Low As UInt32
		Public High As UInt32
	End Structure

	''' <summary>
	''' フォルダー検索関数 (Win32 API)
	''' </summary>
	Private Declare Function FindClose Lib "kernel32" ( _
		ByVal hFindFile As IntPtr _
	) As Boolean
	''' <summary>
	''' Returns a search handle, or zero or -1 when nothing can be enumerated; the handle is later
	''' given to FindNextFileW and FindClose.
	''' </summary>
	Private Declare Auto Function FindFirstFileW Lib "kernel32" ( _
		ByVal lpFileName As String, _
		ByRef lpFindFileData As NativeFindData _
	) As IntPtr
	Private Declare Function FindNextFileW Lib "kernel32" ( _
		ByVal hFindFile As IntPtr, _
		ByRef lpFindFileData As NativeFindData _
	) As Boolean


#Region " グローバル変数 "

	''' <summary>
	''' Language
	''' </summary>
	Public Localizer As Language.Language

	''' <summary>
	''' ドキュメントを開いているとき真
	''' </summary>
	Private isOpen As Boolean = True

	''' <summary>
	''' 検索処理中を表す値
	''' </summary>
	Private isSearching As Boolean = False

	''' <summary>
	''' [中止]が押されたことを表す値
	''' </summary>
	Private stopRequested As Boolean = False

	''' <summary>
	''' 絞り込み用に保持する一覧の項目
	''' </summary>
	Private allItems As New List(Of ListViewItem)

	''' <summary>
	''' 絞り込み解除時に戻すタイトル文字列
	''' </summary>
	Private resultTitle As String = String.Empty

	''' <summary>
	''' 前回クリックしたコラムヘッダ
	''' </summary>
	Private lastColumn As ColumnHeader

	''' <summary>
	''' Row count at the last subfolder descent; ScanFolder leaves and re-enters update mode only
	''' when rows were added since then.
	''' </summary>
	Private lastItemCount As Integer

	''' <summary>
	''' True while the list shows a subset of allItems; while it is set, FilterItems does not take a
	''' new snapshot.
	''' </summary>
	Private isFiltered As Boolean = False

	''' <summary>
	''' Set from the Tag of the first selected row just before the selection events are raised, so
	''' handlers can read it through GetSelectedPath.
	''' </summary>
	Private selectedPath As String
	''' <summary>
	''' Set by StartSearch to the row count once scanning ends, before any filtering.
	''' </summary>
	Private resultCount As Integer

#End Region

#Region " Delegate "

	Public Delegate Sub PathSelectedHandler(ByVal fullPath As String)
	Public Delegate Sub SelectionChangedHandler(ByVal sender As Object, ByVal e As EventArgs)
	Public Delegate Sub SearchCompletedHandler(ByVal sender As Object)
	Public Delegate Sub ItemDoubleClickHandler(ByVal sender As Object, ByVal e As MouseEventArgs)
	Public Delegate Sub CancelRequestedHandler(ByVal sender As Object)

#End Region

#Region " フィールド "

	Public Function GetSelectedPath() As String
		Return Me.selectedPath
	End Function

	Public Sub SetSelectedPath(ByVal value As String)
		Me.selectedPath = value
	End Sub

	Public Function GetResultCount() As Integer
		Return Me.resultCount
	End Function

	Public Sub SetResultCount(ByVal value As Integer)
		Me.resultCount = value
	End Sub

	''' <summary>
	''' Setting this to True from outside stops ScanFolder at its next loop pass at every recursion
	''' level.
	''' </summary>
	Public Function GetStopRequested() As Boolean
		Return Me.stopRequested
	End Function

	Public Sub SetStopRequested(ByVal value As Boolean)
		Me.stopRequested = value
	End Sub
#End Region

#Region " 並べ替え用コラムソータ "
	''' <summary>
	''' 指定した列を、指定した並び順で並び替えるためのIComparer
	''' </summary>
	Private NotInheritable Class ItemComparer
		Implements IComparer

		''' <summary>
		''' Index into SubItems, following the order the rows are built in: 0 name, 1 size, 2
		''' folder, 3 comment, 4 machine type, 5 last write time.
		''' </summary>
		Private columnIndex As Integer
		Private sortDirection As SortOrder
		Private numericFileName As Boolean = False

		''' <param name="column">並び替える列番号</param>
		''' <param name="order">並び順</param>
		''' <param name="isNumeric">ファイル名を数値として比較するとき真</param>
		Public Sub New(ByVal column As Integer, ByVal order As SortOrder, ByVal isNumeric As Boolean)
			Me.columnIndex = column
			Me.sortDirection = order
			Me.numericFileName = isNumeric
		End Sub

		''' <summary>
		''' Descending order is produced by swapping the operands in every case rather than negating
		''' the result.
		''' </summary>
		Public Function Compare(ByVal x As Object, ByVal y As Object) _
				As Integer Implements IComparer.Compare

			Dim itemX As ListViewItem = DirectCast(x, ListViewItem)
			Dim itemY As ListViewItem = DirectCast(y, ListViewItem)

			'アイテムのコラム数をチェックし、異なる時の対応を
			'決定する
			If itemX.SubItems.Count < Me.columnIndex Then
				'列数が異なる時は、常に0を返す
				Return 0

			ElseIf itemY.SubItems.Count < Me.columnIndex Then
				'列数が異なる時は、常に0を返す
				Return 0

			End If

			'並び替えるサブアイテムを取得する
			Dim itemTextX As String = itemX.SubItems(Me.columnIndex).Text
			Dim itemTextY As String = itemY.SubItems(Me.columnIndex).Text

			'何らかの方法で比較し、結果を返す
			If Me.sortDirection = SortOrder.Ascending Then

				Select Case Me.columnIndex
					Case 0
						If Me.numericFileName Then
							' For example, "10.nc" and "9.nc" compare as 10 and 9, so 9 comes
							' first, whereas ordinal order would put "10" first; if either base
							' name is not numeric, the full texts are compared ordinally.
							If IsNumeric(Path.GetFileNameWithoutExtension(itemTextX)) And _
								IsNumeric(Path.GetFileNameWithoutExtension(itemTextY)) Then
								Dim value As Double = Val(Path.GetFileNameWithoutExtension(itemTextX))
								Return value.CompareTo(Val(Path.GetFileNameWithoutExtension(itemTextY)))
							Else
								Return String.CompareOrdinal(itemTextX, itemTextY)
							End If
						Else
							Return String.CompareOrdinal(itemTextX, itemTextY)
						End If

					Case 1
						' Sizes are stored as decimal text, so Val is used to get numeric order;
						' for example, 999 sorts before 1000.
						Dim value As Double = Val(itemTextX)
						Return value.CompareTo(Val(itemTextY))

					Case 2
						Return String.CompareOrdinal(itemTextX, itemTextY)

					Case 3
						Return String.CompareOrdinal(itemTextX, itemTextY)

					Case 4
						Return String.CompareOrdinal(itemTextX, itemTextY)

					Case 5
						' The text was written by Date.ToString when the row was added, so it is
						' parsed back under the same culture.
						Return Date.Parse(itemTextX).CompareTo(Date.Parse(itemTextY))

				End Select

			Else
				Select Case Me.columnIndex
					Case 0
						If Me.numericFileName Then
							If IsNumeric(Path.GetFileNameWithoutExtension(itemTextY)) And _
								IsNumeric(Path.GetFileNameWithoutExtension(itemTextX)) Then
								Dim value As Double = Val(Path.GetFileNameWithoutExtension(itemTextY))
								Return value.CompareTo(Val(Path.GetFileNameWithoutExtension(itemTextX)))
							Else
								Return String.CompareOrdinal(itemTextY, itemTextX)
							End If
						Else
							Return String.CompareOrdinal(itemTextY, itemTextX)
						End If

					Case 1
						Dim value As Double = Val(itemTextY)
						Return value.CompareTo(Val(itemTextX))

					Case 2
						Return String.CompareOrdinal(itemTextY, itemTextX)

					Case 3
						Return String.CompareOrdinal(itemTextY, itemTextX)

					Case 4
						Return String.CompareOrdinal(itemTextY, itemTextX)

					Case 5
						Return Date.Parse(itemTextY).CompareTo(Date.Parse(itemTextX))

				End Select

			End If

			' Reached only for column indexes outside 0 to 5, which then compare as equal.
			Return 0
		End Function

	End Class
#End Region

#Region " 文字列比較 (正規表現) "

	''' <summary>
	''' 文字列比較 (正規表現)
	''' </summary>
	''' <param name="text">比較する文字列</param>
	''' <param name="pattern">比較対象文字列</param>
	''' <returns>比較結果 [True] 一致</returns>
	Private Function MatchText(ByVal text As String, ByVal pattern As String) As Boolean
		' The escaped "\*" and the unescaped "%" both become ".*", so "a*b" turns into "a.*b".
		' Because the pattern is not anchored, it can match anywhere in the text, ignoring case.
		Dim regexPattern As String = Regex.Escape(pattern).Replace("%", ".*").Replace("\*", ".*")
		Return Regex.IsMatch(text, regexPattern, RegexOptions.IgnoreCase)
	End Function

	''' <summary>
	''' 文字列比較 (正規表現)
	''' </summary>
	''' <param name="text">比較する文字列</param>
	''' <param name="pattern">比較対象文字列</param>
	''' <returns>比較結果 [True] 一致</returns>
	Private Function MatchFileName(ByVal text As String, ByVal pattern As String) As Boolean
		' Escaping the "?" and then turning it into ".*" makes it stand for any run of characters,
		' not one character. For example, "*.nc" becomes ".*\.nc", which is unanchored and so
		' matches ".nc" anywhere in the name.
		Dim regexPattern As String = Regex.Escape(pattern).Replace("\?", ".*").Replace("%", ".*").Replace("\*", ".*")
		Return Regex.IsMatch(text, regexPattern, RegexOptions.IgnoreCase)
	End Function

	''' <summary>
	''' 文字列比較 (正規表現)
	''' </summary>
	''' <param name="text">比較する文字列</param>
	''' <param name="patterns">比較対象文字列 (複数指定)</param>
	''' <returns>比較結果 [True] 一致</returns>
	Private Function MatchText(ByVal text As String, ByVal patterns() As String) As Boolean

		' Returns True at the first pattern whose regex, anchored with ^ and $, matches; an empty
		' array gives False.
		For Each item As String In patterns
			Dim matcher As Regex = New Regex("^" & Regex.Escape("^" & item.Replace("?", ".").Replace("%", ".*").Replace("*", ".*")).Replace("^", "^").Replace("%", ".*").Replace("?", ".*") & "$", RegexOptions.IgnoreCase)
			If matcher.IsMatch(text) Then Return True
		Next

		Return False
	End Function
#End Region

#Region " ディレクトリ検索 "

	''' <summary>
	''' 再帰ディレクトリ検索
	''' </summary>
	Public Sub ScanFolder(ByVal folderPath As String, ByVal keyword As String, ByVal extension As String, ByVal lookSubDir As Boolean, ByVal searchComments As Boolean, ByVal searchProgramNames As Boolean, ByVal searchProgramNumbers As Boolean)
		Dim fileName As String
		Dim findData As NativeFindData
		Dim fileCount As Integer = 0
		' Set on every call, including the recursive ones; only StartSearch (after the top call
		' returns) or the Done button clears it.
		isSearching = True

		If stopRequested = False Then

			' When the extension starts with "?", every "?" is removed, so "?.nc" becomes ".nc".
			If extension.StartsWith("?") Then extension = extension.Replace("?", String.Empty)

			'検索開始
			Dim findHandle As IntPtr = FindFirstFileW(folderPath & "\*", findData)
			Try
				' &HFFFFFFFF is the Integer -1, the invalid-handle value, so an invalid handle
				' ends the search before the loop runs.
				Dim hasNext As Boolean = findHandle <> IntPtr.Zero And findHandle.ToInt32 <> &HFFFFFFFF
				' Every recursion level tests the same stopRequested flag, so one stop request
				' unwinds the whole tree walk.
				While hasNext And stopRequested = False

					'検索結果の各項目を表す変数を宣言する
					fileName = findData.FileName

					' Skipping "." and ".." keeps the search from re-entering the same folder or
					' its parent. A subfolder is searched fully before the later entries of the
					' current folder.
					If lookSubDir AndAlso (findData.Attributes And FileAttributes.Directory) = FileAttributes.Directory AndAlso (fileName <> "." And fileName <> "..") Then
						' If rows were added since the last descent, the list leaves update mode
						' while DoEvents runs, so those rows get painted and stop clicks get
						' handled, and then it goes back into update mode.
						If lastItemCount <> ResultList.Items.Count Then
							ResultList.EndUpdate()
						End If
						Application.DoEvents()
						If lastItemCount <> ResultList.Items.Count Then
							ResultList.BeginUpdate()
						End If
						lastItemCount = ResultList.Items.Count
						' Shows the name of the subfolder being entered while the search runs.
						TitleLabel.Text = String.Format(Me.Localizer.GetText("d1520.1", "{0} ..."), fileName)
						Me.ScanFolder(folderPath & "\" & fileName, keyword, extension, lookSubDir, searchComments, searchProgramNames, searchProgramNumbers)
					End If

					' Folders also pass this test, but the directory checks below keep them out of
					' the results; they matter here only for recursion.
					If MatchFileName(fileName, extension) Then
						Dim isMatch As Boolean = False
						Dim infoText As String = String.Empty
						Dim fileType As LocalizedText.MachineType = LocalizedText.MachineType.Unknown

						If (findData.Attributes And FileAttributes.Directory) <> FileAttributes.Directory Then
							fileCount += 1
							' Every 20 files clicks are handled here as well; as at a subfolder, the list
							' leaves its update state meanwhile, so it is not painted with a stale layout.
							If fileCount Mod 20 = 0 Then
								ResultList.EndUpdate()
								Application.DoEvents()
								ResultList.BeginUpdate()
							End If

							' isMatch is always False at this point, so the name test always runs.
							' The comment, program-name and program-number tests each run only
							' while no earlier test has matched.
							If isMatch = False Then
								isMatch = MatchText(fileName, keyword)
							End If

							If searchComments AndAlso isMatch = False Then
								' infoText fills the comment column, so a file that already
								' matched by name shows an empty comment because its comment is
								' never read.
								infoText = LocalizedText.GetFileComment(folderPath & "\" & fileName, fileType)
								isMatch = MatchText(infoText, keyword)
							End If

							If searchProgramNames AndAlso isMatch = False Then
								' The loop stops at the first program name that matches the
								' keyword.
								Dim labels() As String = LocalizedText.GetProgramNames(folderPath & "\" & fileName)
								For labelIndex As Integer = 0 To labels.Length - 1
									Dim labelText As String = labels(labelIndex)
									isMatch = MatchText(labelText, keyword)
									If isMatch Then Exit For
								Next
							End If

							If searchProgramNumbers AndAlso isMatch = False Then
								Dim programNumbers() As String = LocalizedText.GetProgramNumbers(folderPath & "\" & fileName)
								Dim numberIndex As Integer
								For numberIndex = 0 To programNumbers.Length - 1
									Dim programNumber As String = programNumbers(numberIndex)
									isMatch = MatchText(programNumber, keyword)
									If isMatch Then Exit For
								Next
							End If
						End If

						If isMatch AndAlso (findData.Attributes And FileAttributes.Directory) <> FileAttributes.Directory Then

							' When no earlier step determined the machine type, it is detected
							' from the file itself.
							If fileType = LocalizedText.MachineType.Unknown Then fileType = LocalizedText.DetectMachineType(folderPath & "\" & fileName)

							Dim item As ListViewItem = ResultList.Items.Add(Path.GetFileName(fileName))
							' SizeLow is masked after widening to stop sign extension; for
							' example, SizeHigh 1 and SizeLow -1 give 0x1FFFFFFFF, which is
							' 8589934591 bytes.
							item.SubItems.Add((CLng(findData.SizeHigh) << 32 Or (CLng(findData.SizeLow) And &HFFFFFFFFL)).ToString())
							item.SubItems.Add(folderPath)
							item.SubItems.Add(infoText)
							item.SubItems.Add(LocalizedText.MachineTypeName(fileType))
							' Low is a UInt32, so it widens without sign extension; FromFileTime
							' converts the result to local time.
							item.SubItems.Add((Date.FromFileTime(CLng(findData.LastWriteTime.High) << 32 Or findData.LastWriteTime.Low)).ToString())
							' The full path is stored in the Tag, which the selection handler
							' reads to report the chosen file.
							item.Tag = folderPath & "\" & fileName

						End If
					End If
					hasNext = FindNextFileW(findHandle, findData)
				End While
			Finally
				'検索終了
				FindClose(findHandle)
			End Try
		End If

	End Sub
#End Region

#Region " DirOpen "

	''' <summary>
	''' フォルダー内を検索して結果を一覧に表示します
	''' </summary>
	Public Sub StartSearch(ByVal folderPath As String, ByVal keyword As String, ByVal extension As String, ByVal lookSubDir As Boolean, ByVal searchComments As Boolean, ByVal searchProgramNames As Boolean, ByVal searchProgramNumbers As Boolean, ByVal lr As Boolean)
		Try
			Me.StopButton.Enabled = False
			' During a search, DoneButton works as the stop control (see DoneButton_Click), and
			' its caption shows the keyword being searched for.
			Me.DoneButton.Text = String.Format(Me.Localizer.GetText("d1520.2", "btn_Search", "Search {0} ..."), keyword)

			With ResultList
				' The BeginUpdate here must be matched by an EndUpdate on every exit: the
				' missing-folder return, the normal end and the Catch block.
				.BeginUpdate()

				'ソートを解除
				.Sorting = SortOrder.None
				.Cursor = Cursors.WaitCursor
				.Items.Clear()
			End With

			' allItems is left as it is, but clearing this flag makes the next FilterItems take a
			' fresh snapshot of the new results.
			Me.isFiltered = False
			If Directory.Exists(folderPath) = False Then
				With ResultList
					.EndUpdate()
					.Cursor = Cursors.Default
				End With
				Exit Sub
			End If

			' Cleared before scanning so that a stop request from an earlier search does not end
			' this one at once.
			Me.stopRequested = False

			Me.ScanFolder(folderPath, keyword, extension, lookSubDir, searchComments, searchProgramNames, searchProgramNumbers)

			Me.isSearching = False

			Me.DoneButton.Text = Me.Localizer.GetText("d1520.3", "btn_Open", "Close")

			Me.SetResultCount(Me.ResultList.Items.Count)

			With ResultList
				'カラム幅自動調節
				.Columns(0).Width = -2
				.Columns(1).Width = -2
				.Columns(2).Width = -2
				.Columns(3).Width = -2
				.Columns(4).Width = -2

				'ソートを再設定
				.Sorting = SortOrder.Ascending

				.EndUpdate()
				.Cursor = Cursors.Default
			End With

			Me.TitleLabel.Text = String.Format(Me.Localizer.GetText("d1520.4", "{0} Search Result"), keyword)

			' Saved so that FilterItems can restore this title when a filter is cleared.
			Me.resultTitle = Me.TitleLabel.Text

			Me.StopButton.Enabled = True

		Catch ex As Exception
			' Exceptions are only written to the console; the list is still taken out of update
			' mode and the wait cursor is removed.
			Console.WriteLine(ex.Message)
			Me.isSearching = False
			With ResultList
				'ソートを再設定
				.Sorting = SortOrder.Ascending

				.EndUpdate()
				.Cursor = Cursors.Default
			End With

		End Try

	End Sub

#End Region

#Region "検索結果表示部.選択されたパスを通知"

	''' <summary>
	''' 選択された項目のパスを通知します
	''' </summary>
	Private Event PathSelected As PathSelectedHandler
	''' <summary>
	''' パス選択イベント追加
	''' </summary>
	Public Sub AddPathSelected(ByVal handler As PathSelectedHandler)
		' The events are private, so outside code can subscribe only through these Add and Remove
		' methods.
		AddHandler Me.PathSelected, handler
	End Sub

	''' <summary>
	''' パス選択イベント除外
	''' </summary>
	Public Sub RemovePathSelected(ByVal handler As PathSelectedHandler)
		RemoveHandler Me.PathSelected, handler
	End Sub

	''' <summary>
	''' 検索後に[閉じる]が押されたことを通知します
	''' </summary>
	Private Event SearchCompleted As SearchCompletedHandler
	''' <summary>
	''' 検索後に[閉じる]が押されたことを通知します
	''' </summary>
	Public Sub AddSearchCompleted(ByVal handler As SearchCompletedHandler)
		AddHandler Me.SearchCompleted, handler
	End Sub

	''' <summary>
	''' 検索後に[閉じる]が押されたことを通知します
	''' </summary>
	Public Sub RemoveSearchCompleted(ByVal handler As SearchCompletedHandler)
		RemoveHandler Me.SearchCompleted, handler
	End Sub

#End Region

#Region "エクスプローラへダブルクリックイベントを通知"

	''' <summary>
	''' ダブルクリックイベント
	''' </summary>
	Private Event ItemDoubleClick As ItemDoubleClickHandler
	''' <summary>
	''' ダブルクリックイベント追加
	''' </summary>
	Public Sub AddItemDoubleClick(ByVal handler As ItemDoubleClickHandler)
		AddHandler Me.ItemDoubleClick, handler
	End Sub

	''' <summary>
	''' ダブルクリックイベント除外
	''' </summary>
	Public Sub RemoveItemDoubleClick(ByVal handler As ItemDoubleClickHandler)
		RemoveHandler Me.ItemDoubleClick, handler
	End Sub

#End Region

#Region " シングルクリック時に通知 "

	''' <summary>
	''' クリックイベント
	''' </summary>
	Private Event SelectionChanged As SelectionChangedHandler
	''' <summary>
	''' クリックイベント追加
	''' </summary>
	Public Sub AddSelectionChanged(ByVal handler As SelectionChangedHandler)
		AddHandler Me.SelectionChanged, handler
	End Sub

	''' <summary>
	''' クリックイベント除外
	''' </summary>
	Public Sub RemoveSelectionChanged(ByVal handler As SelectionChangedHandler)
		RemoveHandler Me.SelectionChanged, handler
	End Sub

#End Region

#Region "一覧から中止されたことを通知"

	''' <summary>
	''' 中止されたことを通知します
	''' </summary>
	Private Event CancelRequested As CancelRequestedHandler
	''' <summary>
	''' 中止されたことを通知します
	''' </summary>
	Public Sub AddCancelRequested(ByVal handler As CancelRequestedHandler)
		AddHandler Me.CancelRequested, handler
	End Sub

	''' <summary>
	''' 中止されたことを通知します
	''' </summary>
	Public Sub RemoveCancelRequested(ByVal handler As CancelRequestedHandler)
		RemoveHandler Me.CancelRequested, handler
	End Sub

#End Region

#Region " イベント "

	''' <summary>
	''' The arrow in front of the header text is the only record of the current direction. Clicking
	''' "Size" gives "↑Size" and ascending order, a second click gives "↓Size", and clicking "Name"
	''' then turns "Size" back into plain text and gives "↑Name".
	''' </summary>
	Private Sub ResultList_ColumnClick(ByVal sender As Object, ByVal e As ColumnClickEventArgs) _
			Handles ResultList.ColumnClick
		'クリックされた列を取得する
		Dim clmHead As ColumnHeader = ResultList.Columns(e.Column)
		Dim order As SortOrder
		If Me.lastColumn Is Nothing Then
			order = SortOrder.Ascending
		Else
			If clmHead.Equals(Me.lastColumn) Then
				'今までクリックされた列と同じ場合は、昇順降順を入れ替える
				If Me.lastColumn.Text.StartsWith("↑") Then
					order = SortOrder.Descending
				Else
					order = SortOrder.Ascending
				End If
			Else
				'今までクリックされていた列と違っていればソートしていない状態だった
				order = SortOrder.Ascending
			End If
			'クリックされた列から矢印を削除する
			Me.lastColumn.Text = Me.lastColumn.Text.Substring(1)
		End If
		Me.lastColumn = clmHead

		'SortOrderに従ってクリックされた列から矢印を付ける
		If order = SortOrder.Ascending Then
			Me.lastColumn.Text = "↑" & Me.lastColumn.Text
		Else
			Me.lastColumn.Text = "↓" & Me.lastColumn.Text
		End If

		'ListViewItemSorterに設定してから並び替える
		ResultList.ListViewItemSorter = New ItemComparer(e.Column, order, True)
		ResultList.BeginUpdate()
		ResultList.Sort()
		ResultList.EndUpdate()
	End Sub

	''' <summary>
	''' OnCloseボタンClickイベント
	''' </summary>
	Private Sub DoneButton_Click(ByVal sender As Object, ByVal e As EventArgs) _
			Handles DoneButton.Click

		' While a search is running, the button only requests a stop; after the search, it tells
		' subscribers that the view is being closed, passing Nothing as the sender.
		If Me.isSearching Then
			Me.stopRequested = True
			Me.isSearching = False
		Else
			RaiseEvent SearchCompleted(Nothing)
		End If

	End Sub

	''' <summary>
	''' 一覧のMouseDoubleClickイベント
	''' </summary>
	Private Sub ResultList_MouseDoubleClick(ByVal sender As Object, ByVal e As MouseEventArgs) _
			Handles ResultList.MouseDoubleClick
		' Forwards the mouse event unchanged, with the list as the sender.
		RaiseEvent ItemDoubleClick(sender, e)
	End Sub

	Private Sub ResultList_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) _
			Handles ResultList.DoubleClick

	End Sub

	Private Sub ResultList_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) _
			Handles ResultList.SelectedIndexChanged

		' Only the first selected row is reported. selectedPath is set before SelectionChanged and
		' PathSelected are raised, in that order.
		If ResultList.SelectedItems IsNot Nothing AndAlso ResultList.SelectedItems.Count > 0 Then
			Me.SetSelectedPath(DirectCast(ResultList.SelectedItems(0).Tag, System.String))
			RaiseEvent SelectionChanged(sender, e)
			RaiseEvent PathSelected(DirectCast(ResultList.SelectedItems(0).Tag, System.String))
		End If
	End Sub

	''' <summary>
	''' OnCancelボタンClickイベント
	''' </summary>
	Private Sub StopButton_Click(ByVal sender As Object, ByVal e As EventArgs) _
			Handles StopButton.Click

		' After setting the flag, this pumps messages until StartSearch has unwound ScanFolder and
		' cleared isSearching, and only then raises CancelRequested; if no search is running, the
		' loop is skipped.
		Me.stopRequested = True
		While Me.isSearching = True
			Application.DoEvents()
		End While

		RaiseEvent CancelRequested(sender)
	End Sub

	''' <summary>
	''' OnCancelボタンMouseDownイベント
	''' </summary>
	Private Sub StopButton_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) _
			Handles StopButton.MouseDown
		' Sets the flag on mouse down, before Click fires, so the scan can stop during its next
		' DoEvents.
		Me.stopRequested = True
	End Sub

	''' <summary>
	''' Resetting the flag makes the next FilterItems take its snapshot from the now-empty list.
	''' </summary>
	Friend Sub ClearItems()
		Me.isFiltered = False
		ResultList.Items.Clear()
	End Sub

#End Region

	''' <summary>
	''' 一覧をファイル名またはフォルダーの文字列で絞り込みます。
	''' 空文字のときは絞り込みを解除します。
	''' </summary>
	Public Sub FilterItems(ByVal filterText As String)
		' The snapshot is taken only when the list is unfiltered, so each new filter text is
		' applied to the full result set rather than to the subset shown now.
		If Me.isFiltered = False Then
			allItems.Clear()
			For Each lvItemS As ListViewItem In ResultList.Items
				allItems.Add(lvItemS)
			Next
		End If

		If filterText = String.Empty Then

			' Clearing the filter puts the saved title back and rebuilds the list from the
			' snapshot.
			If Me.isFiltered Then
				TitleLabel.Text = Me.resultTitle
				ResultList.BeginUpdate()
				ResultList.Items.Clear()
				For Each lvItemS As ListViewItem In allItems
					' Both sides are upper-cased, so the match ignores case; a row is kept when
					' the text appears in its file name or in its folder, so "prog" keeps a row
					' whose folder is "C:\PROG\A".
					If InStrRev(lvItemS.Text.ToUpper(), filterText.ToUpper(), -1, CompareMethod.Binary) > 0 Or _
						InStrRev(lvItemS.SubItems(2).Text.ToUpper(), filterText.ToUpper(), -1, CompareMethod.Binary) > 0 Then
						ResultList.Items.Add(lvItemS)
					End If
				Next
			Else
				allItems.Clear()
				For Each lvItemS As ListViewItem In ResultList.Items
					allItems.Add(lvItemS)
				Next
			End If

		Else

			' From here until the filter is cleared, allItems holds the full result set that later
			' filters start from.
			Me.isFiltered = True
			ResultList.BeginUpdate()
			ResultList.Items.Clear()
			TitleLabel.Text = Me.resultTitle & " @ " & Me.Localizer.GetText("d1520.8", "Filter Result")

			For Each lvItemS As ListViewItem In allItems
				If InStrRev(lvItemS.Text.ToUpper(), filterText.ToUpper(), -1, CompareMethod.Binary) > 0 Or _
					InStrRev(lvItemS.SubItems(2).Text.ToUpper(), filterText.ToUpper(), -1, CompareMethod.Binary) > 0 Then
					ResultList.Items.Add(lvItemS)
				End If
			Next

		End If

		' Ends the update mode entered by whichever branch rebuilt the list.
		ResultList.EndUpdate()

	End Sub
End Class
