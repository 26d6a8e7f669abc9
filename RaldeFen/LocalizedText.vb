''' <summary>
''' The converter for machine program files. A file is text (UTF-8, or code page 1252 as the program
''' writes received data) or binary (it holds a NUL byte). Each program begins at a line
''' "O&lt;number&gt;" with its name in brackets after it, e.g. "O1000(PLATE)". The header, the lines
''' before the first program (in a binary file, before the first NUL), may name the machine type on
''' a line of its own, e.g. "(MPLUS)".
''' </summary>
Partial Public NotInheritable Class LocalizedText

    Private _text As String = String.Empty
    Private _language As New Language.Language()

    Private Shared ReadOnly ProgramLine As New Regex("^[ \t]*(O\d+)[ \t]*(?:\(([^)\r\n]*)\))?", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
    Private Shared ReadOnly TypeTag As New Regex("^[ \t]*\(([A-Za-z]\w*)\)[ \t]*\r?$", RegexOptions.Multiline)
    Private Shared ReadOnly UnitWord As New Regex("\bG2[01]\b")
    Private Shared ReadOnly ToolWord As New Regex("\bT\d+")

    Public Sub New(Optional languageFile As String = "")
        _language.LanguageFile = languageFile
    End Sub

    Partial Public NotInheritable Class LineList

        Private _lines As String()
        Private _index As Integer
        Private _language As Language.Language
        Private _machineType As MachineType

        ''' <summary>
        ''' Starts with no lines, and the machine type stays Unknown, the enum's zero value.
        ''' </summary>
        Public Sub New()
            _lines = New String() {}
        End Sub

        Public Sub New(lines As List(Of String), kind As MachineType)
            _machineType = kind
            LoadLines(lines)
        End Sub

        ''' <summary>
        ''' Without a kind, the machine type stays Unknown.
        ''' </summary>
        Public Sub New(text As String)
            Dim lines As New List(Of String)()
            ' Splits on line feed only, so CRLF input keeps a carriage return on each line, and a
            ' trailing newline adds an empty last line.
            lines.AddRange(text.Split(New Char() {ControlChars.Lf}))
            LoadLines(lines)
        End Sub

        Public Sub New(text As String, kind As MachineType)
            _machineType = kind
            Dim lines As New List(Of String)()
            lines.AddRange(text.Split(New Char() {ControlChars.Lf}))
            LoadLines(lines)
        End Sub

        Private Sub LoadLines(lines As List(Of String))
            _lines = lines.ToArray()
        End Sub

        Private Function Programs() As List(Of Match)
            Return _lines.Select(Function(l) ProgramLine.Match(l)).Where(Function(m) m.Success).ToList()
        End Function

        ''' <summary>
        ''' The number of programs.
        ''' </summary>
        Public Function ProgramCount() As Integer
            Return Programs().Count
        End Function

        ''' <summary>
        ''' The name of the program at an index, or its number when it has none. Past the last
        ''' program it is the language's "NoName" text.
        ''' </summary>
        Public Function GetProgramName(index As Integer) As String
            Dim found As List(Of Match) = Programs()
            If index >= found.Count Then Return If(_language Is Nothing, String.Empty, _language.GetText("NoName", "NoName"))
            Return ProgramName(found(index))
        End Function

        ''' <summary>
        ''' Takes the language for the text above and gives the first program's name.
        ''' </summary>
        Public Function GetProgramName(lang As Language.Language) As String
            _language = lang
            Return GetProgramName(0)
        End Function

    End Class

    ''' <summary>
    ''' Takes the language file for the converter's texts.
    ''' </summary>
    Public Sub LanguageFile(path As String)
        _language.LanguageFile = path
    End Sub

    ''' <summary>
    ''' Valid UTF-8 (with or without a byte order mark) is read as such, anything else as code page 1252.
    ''' </summary>
    Private Shared Function DecodeText(data As Byte()) As String
        Try
            Return New UTF8Encoding(False, True).GetString(data).TrimStart(ChrW(&HFEFF))
        Catch ex As DecoderFallbackException
            Return Encoding.GetEncoding(1252).GetString(data)
        End Try
    End Function

    Private Shared Function ReadText(path As String) As String
        Return DecodeText(IO.File.ReadAllBytes(path))
    End Function

    Private Shared Function IsBinaryType(machine As MachineType) As Boolean
        Return machine = MachineType.MAZBIN OrElse machine = MachineType.Model32Bin OrElse machine = MachineType.Tool32Bin OrElse machine = MachineType.Tool64Bin
    End Function

    ''' <summary>
    ''' A program's name, or its number when it has none, e.g. "PLATE" or "O2000".
    ''' </summary>
    Private Shared Function ProgramName(program As Match) As String
        Return If(program.Groups(2).Value <> String.Empty, program.Groups(2).Value, program.Groups(1).Value)
    End Function

    ''' <summary>
    ''' Each program's text, from its O line up to the next one or the end.
    ''' </summary>
    Private Shared Function ProgramTexts(text As String) As List(Of String)
        Dim starts As MatchCollection = ProgramLine.Matches(text)
        Return Enumerable.Range(0, starts.Count).Select(Function(i) text.Substring(starts(i).Index, If(i + 1 < starts.Count, starts(i + 1).Index, text.Length) - starts(i).Index)).ToList()
    End Function

    ''' <summary>
    ''' The header line that names a machine type, or Nothing.
    ''' </summary>
    Private Shared Function FindTypeTag(text As String) As Match
        Dim nul As Integer = text.IndexOf(ControlChars.NullChar)
        If nul >= 0 Then text = text.Substring(0, nul)
        Dim first As Match = ProgramLine.Match(text)
        If first.Success Then text = text.Substring(0, first.Index)
        Return TypeTag.Matches(text).Cast(Of Match)().FirstOrDefault(Function(m) GetMachineType(m.Groups(1).Value) <> MachineType.Unknown)
    End Function

    ''' <summary>
    ''' Names the first program, e.g. "PLATE" turns "O1000(OLD)" into "O1000(PLATE)"; an empty name
    ''' removes the brackets. A text with no program stays as it is.
    ''' </summary>
    Private Shared Function SetProgramName(text As String, name As String) As String
        Dim first As Match = ProgramLine.Match(text)
        If Not first.Success Then Return text
        Dim number As Group = first.Groups(1)
        Return text.Substring(0, number.Index + number.Length) & If(name = String.Empty, String.Empty, "(" & name & ")") & text.Substring(first.Index + first.Length)
    End Function

    ''' <summary>
    ''' The machine type a name stands for: an enum name in any case, e.g. "mplus" gives MPLUS. Any
    ''' other text, a number among them, gives Unknown.
    ''' </summary>
    Public Shared Function GetMachineType(name As String) As MachineType
        Dim found As String = [Enum].GetNames(GetType(MachineType)).FirstOrDefault(Function(n) String.Equals(n, Trim(name), StringComparison.OrdinalIgnoreCase))
        Return If(found Is Nothing, MachineType.Unknown, CType([Enum].Parse(GetType(MachineType), found), MachineType))
    End Function

    ''' <summary>
    ''' The name GetMachineType reads back, e.g. "MPLUS".
    ''' </summary>
    Public Shared Function MachineTypeName(machine As MachineType) As String
        Return machine.ToString()
    End Function

    ''' <summary>
    ''' The machine type from a file's content (with isFile False, from the text given): the type its
    ''' header names, else MAZBIN for binary content, Eia for programs, Unknown for anything else.
    ''' </summary>
    Public Shared Function DetectMachineType(source As String, Optional isFile As Boolean = True) As MachineType
        Dim text As String = If(isFile, ReadText(source), source)
        Dim tag As Match = FindTypeTag(text)
        If tag IsNot Nothing Then Return GetMachineType(tag.Groups(1).Value)
        If text.IndexOf(ControlChars.NullChar) >= 0 Then Return MachineType.MAZBIN
        If ProgramLine.IsMatch(text) Then Return MachineType.Eia
        Return MachineType.Unknown
    End Function

    ''' <summary>
    ''' The kind of a program file. These extensions name it: .M1, .M2, .M4, .M5, .M6 and .T2 their
    ''' kinds, .H Heidenhain, .EIA EIA, and .VM32, .TH2 and .MT6 (what ConvertSelectedFiles makes of
    ''' Model640, MillTurn640 and MillTurn640Pro) the M32 synchron, MF432 and MT Pro kinds. Otherwise
    ''' the content's machine type decides: MAZBIN, M32BIN for the other binary types, M32Standard for
    ''' Model32, Tool32 and MPLUS, FullTPlus for TPLUS, NC_TYP_WINDOWS for the 640 types, FANUC20 for
    ''' Eia; anything else is NC_MAZATROL_TYP_NICHT_ERKANNT.
    ''' </summary>
    Public Shared Function GetFileKind(path As String) As FileKind
        Select Case IO.Path.GetExtension(path).ToUpperInvariant()
            Case ".M1" : Return FileKind.M1
            Case ".M2" : Return FileKind.M2
            Case ".M4" : Return FileKind.M4
            Case ".M5" : Return FileKind.M5
            Case ".M6" : Return FileKind.M6
            Case ".T2" : Return FileKind.T2
            Case ".H" : Return FileKind.Heidenhain
            Case ".EIA" : Return FileKind.EIA
            Case ".VM32" : Return FileKind.NC_MAZATROL_TYP_M32_SYNCHRON
            Case ".TH2" : Return FileKind.NC_MAZATROL_TYP_M32_MF432
            Case ".MT6" : Return FileKind.NC_MAZATROL_TYP_MT_PRO
        End Select
        Select Case DetectMachineType(path)
            Case MachineType.MAZBIN : Return FileKind.MAZBIN
            Case MachineType.Model32Bin, MachineType.Tool32Bin, MachineType.Tool64Bin : Return FileKind.M32BIN
            Case MachineType.Model32, MachineType.Tool32, MachineType.MPLUS : Return FileKind.M32Standard
            Case MachineType.TPLUS : Return FileKind.FullTPlus
            Case MachineType.Model640, MachineType.Tool640, MachineType.MillTurn640, MachineType.MillTurn640Pro, MachineType.Model640Pro : Return FileKind.NC_TYP_WINDOWS
            Case MachineType.Eia : Return FileKind.FANUC20
        End Select
        Return FileKind.NC_MAZATROL_TYP_NICHT_ERKANNT
    End Function

    ''' <summary>
    ''' A file's program name: the name of its first program, e.g. "PLATE" for "O1000(PLATE)", or
    ''' empty. An Unknown machine type is first read from the file and handed back; a binary type has
    ''' no name to read.
    ''' </summary>
    Public Shared Function GetFileComment(path As String, Optional ByRef machine As MachineType = MachineType.Unknown) As String
        If machine = MachineType.Unknown Then machine = DetectMachineType(path)
        If IsBinaryType(machine) Then Return String.Empty
        Return ProgramLine.Match(ReadText(path)).Groups(2).Value
    End Function

    ''' <summary>
    ''' Writes the program name into a file as its first program's name (see SetProgramName) and saves
    ''' it as UTF-8, which dates the file now. A binary file stays as it is.
    ''' </summary>
    Public Shared Sub SetFileComment(path As String, name As String)
        If IsBinaryType(DetectMachineType(path)) Then Return
        IO.File.WriteAllText(path, SetProgramName(ReadText(path), name), New UTF8Encoding(False))
    End Sub

    ''' <summary>
    ''' The names of a file's programs in order, a program without one giving its number, e.g.
    ''' {"PLATE", "O2000"}.
    ''' </summary>
    Public Shared Function GetProgramNames(path As String) As String()
        Return ProgramLine.Matches(ReadText(path)).Cast(Of Match)().Select(Function(m) ProgramName(m)).ToArray()
    End Function

    ''' <summary>
    ''' The numbers of a file's programs in order, e.g. {"O1000", "O2000"}.
    ''' </summary>
    Public Shared Function GetProgramNumbers(path As String) As String()
        Return ProgramLine.Matches(ReadText(path)).Cast(Of Match)().Select(Function(m) m.Groups(1).Value).ToArray()
    End Function

    ''' <summary>
    ''' Splits a text into one text per program, each with the header in front, e.g.
    ''' "%/(MPLUS)/O1/…/O2/…" gives "%/(MPLUS)/O1/…" and "%/(MPLUS)/O2/…". An Unknown machine type is read
    ''' from the text. A binary type, or a text with no program, gives Nothing.
    ''' </summary>
    Public Shared Function SplitPrograms(text As String, machine As MachineType, lang As Language.Language) As List(Of String)
        If machine = MachineType.Unknown Then machine = DetectMachineType(text, False)
        Dim programs As List(Of String) = ProgramTexts(text)
        If IsBinaryType(machine) OrElse programs.Count = 0 Then Return Nothing
        Dim header As String = text.Substring(0, ProgramLine.Match(text).Index)
        Return programs.Select(Function(p) header & p).ToList()
    End Function

    ''' <summary>
    ''' Makes an extended (FullTPlus) program text the machine's own: the type its header names becomes
    ''' the machine's, and a first program without a name takes the file's name, e.g. "P1" for
    ''' "D:\NC\P1.tpl".
    ''' </summary>
    Public Shared Function ConvertExtendedFile(text As String, path As String, machine As MachineType) As String
        Dim tag As Match = FindTypeTag(text)
        If tag IsNot Nothing Then text = text.Substring(0, tag.Groups(1).Index) & MachineTypeName(machine) & text.Substring(tag.Groups(1).Index + tag.Groups(1).Length)
        If ProgramLine.Match(text).Groups(2).Value = String.Empty Then text = SetProgramName(text, IO.Path.GetFileNameWithoutExtension(path))
        Return text
    End Function

    ''' <summary>
    ''' Copies a program file as UTF-8 text; source and target may be the same file. Binary content is
    ''' copied byte for byte and gives False.
    ''' </summary>
    Public Shared Function CreateUtf8File(source As String, target As String) As Boolean
        Dim data As Byte() = IO.File.ReadAllBytes(source)
        If Array.IndexOf(data, CByte(0)) >= 0 Then
            IO.File.WriteAllBytes(target, data)
            Return False
        End If
        IO.File.WriteAllText(target, DecodeText(data), New UTF8Encoding(False))
        Return True
    End Function

    ''' <summary>
    ''' Whether a file may be replaced: it does not exist, or it is not read-only and can be opened
    ''' alone for writing within the given number of tries, 200 ms apart (a file still in use waits).
    ''' </summary>
    Public Shared Function CanOverwrite(path As String, tries As Integer) As Boolean
        If Not IO.File.Exists(path) Then Return True
        If (IO.File.GetAttributes(path) And IO.FileAttributes.ReadOnly) <> 0 Then Return False
        For i As Integer = 1 To tries
            Try
                Using IO.File.Open(path, IO.FileMode.Open, IO.FileAccess.ReadWrite, IO.FileShare.None)
                End Using
                Return True
            Catch ex As IO.IOException
                Threading.Thread.Sleep(200)
            End Try
        Next
        Return False
    End Function

    ''' <summary>
    ''' A new file name from the machine's name and a date, e.g. "Mill1" and 1 Jan 1974 give
    ''' "Mill1_19740101".
    ''' </summary>
    Public Shared Function GetNewNameForFile(machine As String, day As Date) As String
        Return machine & "_" & day.ToString("yyyyMMdd", Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' The text for a unit code from LoadData: G20 is "inch", G21 "mm", no code no text. The codes
    ''' mean the same for every machine type.
    ''' </summary>
    Public Shared Function GetUnitText(unit As String, machine As MachineType) As String
        Return If(unit = "G20", "inch", If(unit = "G21", "mm", String.Empty))
    End Function

    ''' <summary>
    ''' The value rows of a program file, one per program: number, name, blocks (lines other than
    ''' blank ones and "%"), unit code (its first G20 or G21) and tools (its T words, each once), e.g.
    ''' "O1000", "PLATE", "4", "G21", "T01 T02". An Unknown machine type is read from the file. A
    ''' binary type, or a file with no program, gives one empty row.
    ''' </summary>
    Public Sub LoadData(path As String, machine As MachineType, ByRef numbers As String(), ByRef names As String(), ByRef blocks As String(), ByRef units As String(), ByRef tools As String())
        If machine = MachineType.Unknown Then machine = DetectMachineType(path)
        Dim programs As List(Of String) = If(IsBinaryType(machine), New List(Of String), ProgramTexts(ReadText(path)))
        If programs.Count = 0 Then programs.Add(String.Empty)
        numbers = programs.Select(Function(p) ProgramLine.Match(p).Groups(1).Value).ToArray()
        names = programs.Select(Function(p) ProgramLine.Match(p).Groups(2).Value).ToArray()
        blocks = programs.Select(Function(p) p.Split(ControlChars.Lf).Count(Function(l) l.Trim() <> String.Empty AndAlso l.Trim() <> "%").ToString()).ToArray()
        units = programs.Select(Function(p) UnitWord.Match(p).Value).ToArray()
        tools = programs.Select(Function(p) String.Join(" ", ToolWord.Matches(p).Cast(Of Match)().Select(Function(m) m.Value).Distinct())).ToArray()
    End Sub

    ''' <summary>
    ''' Whether a program file suits a machine: its content is of the machine's type, or Eia, which
    ''' every machine reads.
    ''' </summary>
    Public Function IsValid(path As String, machine As MachineType) As Boolean
        Dim found As MachineType = DetectMachineType(path)
        Return found = machine OrElse found = MachineType.Eia
    End Function

    ''' <summary>
    ''' The numbers are explicit and do not follow the names; for example, Model4 is 3.
    ''' </summary>
    Public Enum MachineType As Integer
        Unknown = 0
        Model1 = 1
        Model2 = 2
        Model4 = 3
        MPLUS = 4
        Model32 = 5
        Tool1 = 6
        Tool2 = 7
        Tool3 = 8
        Tool4 = 9
        TPLUS = 10
        Tool32 = 11
        Model640 = 12
        Tool640 = 13
        MillTurn640 = 14
        MillTurn640Pro = 15
        Model640Pro = 16
        MATRIXMILL = 17
        MATRIXTURN = 18
        SMART = 19
        SMOOTH = 20
        SMOOTHC = 21
        Convertable = 22
        Model32Bin = 23
        Tool32Bin = 24
        Tool64Bin = 25
        Eia = 26
        THREEDIGIT = 27
        MAZGCODE = 28
        ROBOT = 29
        MAZBIN = 30
        MG3TPLUS = 31
        MG3TSMART = 32
    End Enum

    ''' <summary>
    ''' The kind of a program file (see GetFileKind); zero is the unrecognised kind.
    ''' </summary>
    Public Enum FileKind As Integer
        NC_MAZATROL_TYP_NICHT_ERKANNT = 0
        M32BIN
        M32Standard
        Funuc400
        FANUC20
        Heidenhain
        M1
        M2
        M4
        M5
        M6
        T2
        FullTPlus
        EIA
        MAZBIN
        NC_TYP_WINDOWS
        NC_MAZATROL_TYP_M32_MF432
        NC_MAZATROL_TYP_M32_SYNCHRON
        NC_MAZATROL_TYP_MT_PRO
    End Enum

End Class
