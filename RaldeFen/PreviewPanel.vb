Imports System.Drawing.Printing
Imports System.Globalization
Imports System.Text.RegularExpressions

''' <summary>
''' The program's own table view of an NC program file (ShownFilename). FillGrid makes one row per
''' line: its number, its codes (G, M and O words), what they mean in the chosen dialect, the other
''' words as values and the text in brackets as comment. A binary file shows 16 bytes a row, as
''' hex and as text. Print prints the rows shown, on the page that PageSetup sets.
''' </summary>
Public Class PreviewPanel
    Inherits UserControl

    ''' <summary>
    ''' The lines an unlicensed view (Chop) shows; a notice row follows them.
    ''' </summary>
    Private Const ChopLines As Integer = 20
    Private Const LengthLetters As String = "XYZUVWIJKRF"

    Private Shared ReadOnly Word As New Regex("([A-Z])\s*([-+]?[0-9]*\.?[0-9]*)", RegexOptions.IgnoreCase)
    Private Shared ReadOnly Bracket As New Regex("\(([^)]*)\)?")

    ''' <summary>
    ''' What the codes mean in the milling dialects, and where the turning dialects (lathe G code
    ''' system A) differ.
    ''' </summary>
    Private Shared ReadOnly MillCodes As Dictionary(Of String, String) = CodeTable("G00=Rapid traverse|G01=Linear interpolation|G02=Circular interpolation CW|G03=Circular interpolation CCW|G04=Dwell|G17=XY plane|G18=ZX plane|G19=YZ plane|G20=Inch input|G21=Metric input|G28=Reference point return|G40=Cutter compensation cancel|G41=Cutter compensation left|G42=Cutter compensation right|G43=Tool length compensation|G49=Tool length compensation cancel|G54=Work coordinate system 1|G80=Canned cycle cancel|G81=Drilling cycle|G83=Peck drilling cycle|G90=Absolute programming|G91=Incremental programming|G94=Feed per minute|G95=Feed per revolution|M00=Program stop|M03=Spindle on CW|M04=Spindle on CCW|M05=Spindle stop|M06=Tool change|M08=Coolant on|M09=Coolant off|M30=Program end")
    Private Shared ReadOnly TurnCodes As Dictionary(Of String, String) = CodeTable("G41=Tool nose radius compensation left|G42=Tool nose radius compensation right|G90=Turning cycle|G94=Facing cycle|G96=Constant surface speed|G97=Constant spindle speed|G98=Feed per minute|G99=Feed per revolution")

    Friend WithEvents Grid As New DataGridView
    Private WithEvents _document As New PrintDocument
    Private ReadOnly _language As New Global.Language.Language
    Private _dialect As Integer
    Private _printRow As Integer
    Private _page As Integer

    ''' <summary>
    ''' The section of the language file that translates the code meanings, e.g. "Deutsch"; empty
    ''' keeps them in English.
    ''' </summary>
    Public PreviewLanguage As String
    Public Inch As Boolean
    Public Chop As Boolean
    Public Binary As Boolean
    Public ShownFilename As String
    Public FileComment As String
    Public OrgFilename As String
    Public MazakType As String
    Public ShowItemCode As Boolean = True
    ''' <summary>
    ''' Long cells are cut off at the column's edge; otherwise they wrap and the row grows.
    ''' </summary>
    Public CutOff As Boolean
    Public CellFont As Font
    ''' <summary>
    ''' 1 shows the values, 2 the comments, 3 both.
    ''' </summary>
    Public ShowValues As Integer = 3
    ''' <summary>
    ''' The columns shown, counted from the left; 0 shows all.
    ''' </summary>
    Public VisibleColumns As Integer

    Public Sub New()
        Grid.Dock = DockStyle.Fill
        Grid.ReadOnly = True
        Grid.AllowUserToAddRows = False
        Grid.RowHeadersVisible = False
        Grid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
        Controls.Add(Grid)
    End Sub

    ''' <summary>
    ''' The language file for the panel's own texts (section PreviewPanel) and the code meanings.
    ''' </summary>
    Public WriteOnly Property LanguageFile As String
        Set(value As String)
            If value <> String.Empty Then _language.LanguageFile = value
        End Set
    End Property

    ''' <summary>
    ''' The index of the dialect chosen in frmView2's list; a change shows the file anew.
    ''' </summary>
    Public Property Dialect As Integer
        Get
            Return _dialect
        End Get
        Set(value As Integer)
            _dialect = value
            If Grid.Columns.Count > 0 Then FillGrid()
        End Set
    End Property

    Private Shared Function CodeTable(text As String) As Dictionary(Of String, String)
        Return text.Split("|"c).Select(Function(p) p.Split("="c)).ToDictionary(Function(p) p(0), Function(p) p(1))
    End Function

    ''' <summary>
    ''' Whether the chosen dialect turns: entries 3 and 5 ("Fanuc 16/18-t", "Fanuc 21-t") of the
    ''' list that frmView2 offers for machine types other than M32A, M32B and FH.
    ''' </summary>
    Private Function Turning() As Boolean
        Return Not {"M32A", "M32B", "FH"}.Contains(MazakType) AndAlso (_dialect = 3 OrElse _dialect = 5)
    End Function

    Private Function PanelText(key As String, english As String) As String
        Return _language.GetText("PreviewPanel", key, english)
    End Function

    ''' <summary>
    ''' Shows the file: one row per line, or for a binary file per 16 bytes. A value in one unit
    ''' shown in the other is converted: a program's unit is its G20 (inch) or G21 (mm) from the
    ''' line that names it to its end, and before that the view's own (Inch). Lengths and feeds
    ''' (X Y Z U V W I J K R F) convert; numbers without a decimal point count as written. Chop
    ''' shows only the first 20 rows, and a notice.
    ''' </summary>
    Public Sub FillGrid()
        Dim view As String = If(Inch, "G20", "G21")
        Dim rows As New List(Of Object())
        Dim meanings As New Dictionary(Of String, String)
        If Binary Then
            Dim data As Byte() = IO.File.ReadAllBytes(ShownFilename)
            For offset As Integer = 0 To data.Length - 1 Step 16
                Dim part As Byte() = data.Skip(offset).Take(16).ToArray()
                rows.Add({offset \ 16 + 1, offset.ToString("X6"), String.Empty, String.Join(" ", part.Select(Function(b) b.ToString("X2"))), New String(part.Select(Function(b) If(b >= 32 AndAlso b < 127, ChrW(b), "."c)).ToArray())})
            Next
        Else
            Dim unit As String = view
            Dim number As Integer = 0
            For Each line As String In IO.File.ReadAllLines(ShownFilename)
                Dim codes As New List(Of String), values As New List(Of String)
                For Each w As Match In Word.Matches(Bracket.Replace(line, " "))
                    Dim letter As String = w.Groups(1).Value.ToUpperInvariant()
                    Dim value As String = w.Groups(2).Value
                    Dim whole As Integer
                    If "GM".Contains(letter) AndAlso Integer.TryParse(value, whole) Then value = whole.ToString("00")
                    If letter = "O" AndAlso value <> String.Empty Then unit = view
                    If letter = "G" AndAlso (value = "20" OrElse value = "21") Then unit = letter & value
                    If "GMO".Contains(letter) Then
                        codes.Add(letter & value)
                    Else
                        values.Add(letter & InView(letter, value, unit, view))
                    End If
                Next
                If codes.Count + values.Count = 0 Then codes.Add(Bracket.Replace(line, String.Empty).Trim())
                number += 1
                rows.Add({number, String.Join(" ", codes), String.Join("; ", codes.Select(Function(c) Meaning(c, meanings)).Where(Function(m) m <> String.Empty)), String.Join(" ", values), String.Join(" ", Bracket.Matches(line).Cast(Of Match)().Select(Function(m) m.Groups(1).Value))})
            Next
        End If
        If Chop AndAlso rows.Count > ChopLines Then
            rows.RemoveRange(ChopLines, rows.Count - ChopLines)
            rows.Add({Nothing, String.Empty, String.Format(PanelText("Chop", "Unlicensed version: only the first {0} lines are shown."), ChopLines), String.Empty, String.Empty})
        End If

        Grid.Columns.Clear()
        Grid.Columns.Add("Line", PanelText("Line", "Line"))
        Grid.Columns.Add("Code", PanelText("Code", "Code"))
        Grid.Columns.Add("Meaning", PanelText("Meaning", "Meaning"))
        Grid.Columns.Add("Values", String.Format("{0} ({1})", PanelText("Values", "Values"), LocalizedText.GetUnitText(view, LocalizedText.GetMachineType(MazakType))))
        Grid.Columns.Add("Comment", PanelText("Comment", "Comment"))
        Grid.Columns("Code").Visible = ShowItemCode
        Grid.Columns("Values").Visible = (ShowValues And 1) <> 0
        Grid.Columns("Comment").Visible = (ShowValues And 2) <> 0
        For i As Integer = If(VisibleColumns > 0, VisibleColumns, Grid.Columns.Count) To Grid.Columns.Count - 1
            Grid.Columns(i).Visible = False
        Next
        If CellFont IsNot Nothing Then Grid.DefaultCellStyle.Font = CellFont
        Grid.DefaultCellStyle.WrapMode = If(CutOff, DataGridViewTriState.False, DataGridViewTriState.True)
        Grid.AutoSizeRowsMode = If(CutOff, DataGridViewAutoSizeRowsMode.None, DataGridViewAutoSizeRowsMode.AllCells)
        For Each row As Object() In rows
            Grid.Rows.Add(row)
        Next
    End Sub

    ''' <summary>
    ''' A length in the view's unit, e.g. X25.4 in a G21 program shown in inch gives "1".
    ''' </summary>
    Private Shared Function InView(letter As String, value As String, unit As String, view As String) As String
        Dim number As Double
        If unit = view OrElse Not LengthLetters.Contains(letter) OrElse Not Double.TryParse(value, NumberStyles.Float, CultureInfo.InvariantCulture, number) Then Return value
        Return If(view = "G20", (number / 25.4).ToString("0.####", CultureInfo.InvariantCulture), (number * 25.4).ToString("0.###", CultureInfo.InvariantCulture))
    End Function

    ''' <summary>
    ''' A code's meaning in the chosen dialect, translated through the PreviewLanguage section of the
    ''' language file; an unknown code has none.
    ''' </summary>
    Private Function Meaning(code As String, known As Dictionary(Of String, String)) As String
        Dim english As String = Nothing
        If Not (Turning() AndAlso TurnCodes.TryGetValue(code, english)) AndAlso Not MillCodes.TryGetValue(code, english) Then Return String.Empty
        If Not known.ContainsKey(english) Then known(english) = If(String.IsNullOrEmpty(PreviewLanguage), english, _language.GetText(PreviewLanguage, english, english))
        Return known(english)
    End Function

    ''' <summary>
    ''' Prints the rows shown on the printer the page setup names (the system's default printer).
    ''' </summary>
    Public Sub Print()
        _document.DocumentName = OrgFilename
        _document.Print()
    End Sub

    Public Sub PageSetup()
        Using dialog As New PageSetupDialog With {.Document = _document}
            dialog.ShowDialog(Me)
        End Using
    End Sub

    ''' <summary>
    ''' The document Print prints, for a host's own print and page setup dialogs.
    ''' </summary>
    Public ReadOnly Property PrintDocument As PrintDocument
        Get
            Return _document
        End Get
    End Property

    Private Sub Document_BeginPrint(sender As Object, e As PrintEventArgs) Handles _document.BeginPrint
        _printRow = 0
        _page = 0
    End Sub

    ''' <summary>
    ''' Each page has a heading (file, program name, machine type, page) and as many rows as fit,
    ''' the shown columns as wide on paper as on screen, scaled to the margins.
    ''' </summary>
    Private Sub Document_PrintPage(sender As Object, e As PrintPageEventArgs) Handles _document.PrintPage
        ' Mono's printer page counts in points, where the page's bounds are in hundredths of an inch.
        If Type.GetType("Mono.Runtime") IsNot Nothing Then e.Graphics.ScaleTransform(0.72F, 0.72F)
        Dim font As Font = If(Grid.DefaultCellStyle.Font, Grid.Font)
        Dim height As Single = font.GetHeight(e.Graphics)
        Dim shown As List(Of DataGridViewColumn) = Grid.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).ToList()
        Dim oneLine As New StringFormat(StringFormatFlags.NoWrap Or StringFormatFlags.NoClip)
        Dim scale As Single = CSng(e.MarginBounds.Width / Math.Max(1, shown.Sum(Function(c) c.Width)))
        _page += 1
        Dim y As Single = e.MarginBounds.Top
        e.Graphics.DrawString(String.Join("   ", {OrgFilename, FileComment, MazakType, _page.ToString()}), font, Brushes.Black, e.MarginBounds.Left, y)
        y += 2 * height
        Do While _printRow < Grid.Rows.Count AndAlso y + height <= e.MarginBounds.Bottom
            Dim x As Single = e.MarginBounds.Left
            For Each column As DataGridViewColumn In shown
                e.Graphics.DrawString(CStr(Grid.Rows(_printRow).Cells(column.Index).Value), font, Brushes.Black, New RectangleF(x, y, column.Width * scale, height), oneLine)
                x += column.Width * scale
            Next
            y += height
            _printRow += 1
        Loop
        e.HasMorePages = _printRow < Grid.Rows.Count
    End Sub

End Class
