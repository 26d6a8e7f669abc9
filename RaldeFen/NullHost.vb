''' <summary>
''' The converters that take a program file (a header, then programs that each begin at an
''' "O&lt;number&gt;(NAME)" line, see LocalizedText) apart and put it together again. A P68 file is
''' the bare program code: no header, each program line cut to its number, e.g. "O1000"; a PP3 file
''' holds each program with the header in front, so every part stands alone.
''' </summary>
Public NotInheritable Class NullHost

    Private Shared ReadOnly ProgramLine As New Regex("^[ \t]*(O\d+)[ \t]*(?:\(([^)\r\n]*)\))?", RegexOptions.Multiline Or RegexOptions.IgnoreCase)

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Reads a program file as text (through copy, which LocalizedText.CreateUtf8File writes) and
    ''' gives its programs, from the first program line on, and its header, the text before them.
    ''' </summary>
    Private Shared Function ReadParts(source As String, copy As String, ByRef header As String) As String
        LocalizedText.CreateUtf8File(source, copy)
        Dim text As String = File.ReadAllText(copy)
        Dim first As Match = ProgramLine.Match(text)
        Dim start As Integer = If(first.Success, first.Index, text.Length)
        header = text.Substring(0, start)
        Return text.Substring(start)
    End Function

    ''' <summary>
    ''' Writes the source's header to headerFile, its program names to namesFile (one line each,
    ''' empty for a program without one) and its P68 to target, under a type line "(typeName)" when
    ''' a type name is given.
    ''' </summary>
    Public Shared Sub P68Generator(source As String, typeName As String, headerFile As String, namesFile As String, target As String)
        Dim header As String = String.Empty
        Dim programs As String = ReadParts(source, headerFile, header)
        File.WriteAllText(headerFile, header)
        File.WriteAllLines(namesFile, ProgramLine.Matches(programs).Cast(Of Match)().Select(Function(m) m.Groups(2).Value))
        File.WriteAllText(target, If(typeName = String.Empty, String.Empty, "(" & typeName & ")" & vbCrLf) & ProgramLine.Replace(programs, "$1"))
    End Sub

    ''' <summary>
    ''' Puts the parts the first form wrote together into a program file for the machine: the header,
    ''' its type line set to the machine's (or put first when it has none), then the P68's programs
    ''' with their names back, the first one named programName, or fileName when that is empty.
    ''' </summary>
    Public Shared Sub P68Generator(target As String, fileName As String, namesFile As String, headerFile As String, p68File As String, programName As String, machine As LocalizedText.MachineType)
        Dim names As String() = File.ReadAllLines(namesFile)
        Dim programs As String = File.ReadAllText(p68File)
        Dim found As MatchCollection = ProgramLine.Matches(programs)
        For i As Integer = found.Count - 1 To 0 Step -1
            Dim name As String = If(i = 0, programName, If(i < names.Length, names(i), String.Empty))
            If name <> String.Empty Then programs = programs.Insert(found(i).Index + found(i).Length, "(" & name & ")")
        Next
        Dim text As String = LocalizedText.ConvertExtendedFile(File.ReadAllText(headerFile) & programs, fileName, machine)
        If LocalizedText.DetectMachineType(text, False) <> machine Then text = "(" & LocalizedText.MachineTypeName(machine) & ")" & vbCrLf & text
        File.WriteAllText(target, text)
    End Sub

    ''' <summary>
    ''' Writes the source's programs to programsFile and gives the type the source is of, e.g.
    ''' "Model640", and its header.
    ''' </summary>
    Public Shared Sub TextFilesExtractor(source As String, ByRef typeName As String, ByRef header As String, programsFile As String)
        typeName = LocalizedText.MachineTypeName(LocalizedText.DetectMachineType(source))
        File.WriteAllText(programsFile, ReadParts(source, programsFile, header))
    End Sub

    ''' <summary>
    ''' Writes the PP3: each program of programsFile with the header in front (see LocalizedText.SplitPrograms).
    ''' </summary>
    Public Shared Sub TextFilesKombinator(programsFile As String, header As String, target As String)
        Dim parts As List(Of String) = LocalizedText.SplitPrograms(header & File.ReadAllText(programsFile), LocalizedText.MachineType.Unknown, Nothing)
        File.WriteAllText(target, String.Concat(If(parts, New List(Of String))))
    End Sub

End Class
