Imports System.Text

''' <summary>
''' The machine-file rules the receive, send, view, compare, info and search jobs rest on, each through
''' LocalizedText on files the test writes.
''' </summary>
Public Class LocalizedTextTests
    Private ReadOnly _dir As String = Path.Combine(Path.GetTempPath(), "raldefen-lt-" & Guid.NewGuid().ToString("N"))
    Private Const TwoPrograms As String = "%" & vbCrLf & "(MPLUS)" & vbCrLf & "O1000(PLATE)" & vbCrLf & "G21" & vbCrLf & "T01 M06" & vbCrLf & "T02 M06" & vbCrLf & "M30" & vbCrLf & "O2000" & vbCrLf & "G20" & vbCrLf & "T01" & vbCrLf & "M30" & vbCrLf & "%" & vbCrLf

    Public Sub New()
        Directory.CreateDirectory(_dir)
    End Sub

    Private Function Make(name As String, text As String) As String
        Dim file = Path.Combine(_dir, name)
        IO.File.WriteAllText(file, text, Encoding.GetEncoding(1252))
        Return file
    End Function

    <Fact>
    Public Sub MachineTypeFromNameAndContent()
        Assert.Equal(LocalizedText.MachineType.MPLUS, LocalizedText.GetMachineType(" mplus "))
        Assert.Equal(LocalizedText.MachineType.Unknown, LocalizedText.GetMachineType("5"))
        Assert.Equal(LocalizedText.MachineType.Model640, LocalizedText.GetMachineType(LocalizedText.MachineTypeName(LocalizedText.MachineType.Model640)))
        Assert.Equal(LocalizedText.MachineType.MPLUS, LocalizedText.DetectMachineType(Make("a.tmp", TwoPrograms)))
        Assert.Equal(LocalizedText.MachineType.Eia, LocalizedText.DetectMachineType(Make("b.tmp", "%" & vbLf & "(DRAWING 7)" & vbLf & "O1(MPLUS)" & vbLf & "M30" & vbLf)))
        Assert.Equal(LocalizedText.MachineType.Model32Bin, LocalizedText.DetectMachineType(Make("c.tmp", "(MODEL32BIN)" & vbLf & ChrW(0) & "O1")))
        Assert.Equal(LocalizedText.MachineType.MAZBIN, LocalizedText.DetectMachineType(Make("d.tmp", "O1" & ChrW(0))))
        Assert.Equal(LocalizedText.MachineType.Unknown, LocalizedText.DetectMachineType(Make("e.tmp", "notes")))
    End Sub

    <Fact>
    Public Sub FileKindFromExtensionThenContent()
        Assert.Equal(LocalizedText.FileKind.T2, LocalizedText.GetFileKind(Make("a.t2", TwoPrograms)))
        Assert.Equal(LocalizedText.FileKind.NC_MAZATROL_TYP_M32_MF432, LocalizedText.GetFileKind(Make("a.TH2", "")))
        Assert.Equal(LocalizedText.FileKind.M32Standard, LocalizedText.GetFileKind(Make("a.cnc", TwoPrograms)))
        Assert.Equal(LocalizedText.FileKind.NC_TYP_WINDOWS, LocalizedText.GetFileKind(Make("b.cnc", "(MillTurn640)" & vbLf & "O1")))
        Assert.Equal(LocalizedText.FileKind.FANUC20, LocalizedText.GetFileKind(Make("c.cnc", "O1" & vbLf)))
        Assert.Equal(LocalizedText.FileKind.MAZBIN, LocalizedText.GetFileKind(Make("d.cnc", ChrW(0))))
        Assert.Equal(LocalizedText.FileKind.NC_MAZATROL_TYP_NICHT_ERKANNT, LocalizedText.GetFileKind(Make("e.cnc", "notes")))
    End Sub

    <Fact>
    Public Sub ProgramNameAndCommentReadAndWritten()
        Dim file = Make("a.cnc", TwoPrograms)
        Dim found As LocalizedText.MachineType = LocalizedText.MachineType.Unknown
        Assert.Equal("PLATE", LocalizedText.GetFileComment(file, found))
        Assert.Equal(LocalizedText.MachineType.MPLUS, found)
        Assert.Equal({"PLATE", "O2000"}, LocalizedText.GetProgramNames(file))
        Assert.Equal({"O1000", "O2000"}, LocalizedText.GetProgramNumbers(file))
        LocalizedText.SetFileComment(file, "BRACKET")
        Assert.Equal(TwoPrograms.Replace("PLATE", "BRACKET"), IO.File.ReadAllText(file))
        LocalizedText.SetFileComment(file, "")
        Assert.Equal("", LocalizedText.GetFileComment(file))
        Assert.Contains(vbCrLf & "O1000" & vbCrLf, IO.File.ReadAllText(file))
        Dim binary = Make("b.cnc", "O1(X)" & ChrW(0))
        Assert.Equal("", LocalizedText.GetFileComment(binary, LocalizedText.MachineType.Unknown))
        LocalizedText.SetFileComment(binary, "Y")
        Assert.Equal("O1(X)" & ChrW(0), IO.File.ReadAllText(binary))
    End Sub

    <Fact>
    Public Sub NewNameFromMachineAndDate()
        Assert.Equal("Mill 2_19740101", LocalizedText.GetNewNameForFile("Mill 2", New Date(1974, 1, 1)))
    End Sub

    <Fact>
    Public Sub OverwriteOnlyAWritableOrMissingFile()
        Dim file = Make("a.cnc", "O1")
        Assert.True(LocalizedText.CanOverwrite(Path.Combine(_dir, "none.cnc"), 5))
        Assert.True(LocalizedText.CanOverwrite(file, 5))
        IO.File.SetAttributes(file, FileAttributes.ReadOnly)
        Assert.False(LocalizedText.CanOverwrite(file, 5))
    End Sub

    <Fact>
    Public Sub SplitsAMultiProgramFile()
        Assert.Equal(2, New LocalizedText.LineList(TwoPrograms).ProgramCount())
        Dim parts = LocalizedText.SplitPrograms(TwoPrograms, LocalizedText.MachineType.Unknown, New Language.Language())
        Dim header = "%" & vbCrLf & "(MPLUS)" & vbCrLf
        Assert.Equal({header & "O1000(PLATE)" & vbCrLf & "G21" & vbCrLf & "T01 M06" & vbCrLf & "T02 M06" & vbCrLf & "M30" & vbCrLf,
                      header & "O2000" & vbCrLf & "G20" & vbCrLf & "T01" & vbCrLf & "M30" & vbCrLf & "%" & vbCrLf}, parts)
        Assert.Equal({"PLATE", "O2000"}, parts.Select(Function(p) New LocalizedText.LineList(p).GetProgramName(0)))
        Assert.Equal(LocalizedText.MachineType.MPLUS, LocalizedText.DetectMachineType(parts(1), False))
        Assert.Null(LocalizedText.SplitPrograms("notes", LocalizedText.MachineType.Unknown, Nothing))
        Assert.Null(LocalizedText.SplitPrograms(TwoPrograms, LocalizedText.MachineType.MAZBIN, Nothing))
    End Sub

    <Fact>
    Public Sub CopiesAsUtf8()
        Dim source = Make("a.cnc", "O1(MAßE Ä)" & vbLf)
        Dim target = Path.Combine(_dir, "a.tmp")
        Assert.True(LocalizedText.CreateUtf8File(source, target))
        Assert.Equal(New UTF8Encoding(False).GetBytes("O1(MAßE Ä)" & vbLf), IO.File.ReadAllBytes(target))
        Assert.True(LocalizedText.CreateUtf8File(target, target))
        Assert.Equal("MAßE Ä", LocalizedText.GetFileComment(target))
        Dim binary = Make("b.cnc", "Ä" & ChrW(0))
        Assert.False(LocalizedText.CreateUtf8File(binary, target))
        Assert.Equal(IO.File.ReadAllBytes(binary), IO.File.ReadAllBytes(target))
    End Sub

    <Fact>
    Public Sub LoadDataGivesARowPerProgram()
        Dim names(0), values(0), infos(0), units(0), tools(0) As String
        Dim converter As New LocalizedText(Path.Combine(_dir, "en.lng"))
        converter.LoadData(Make("a.tmp", TwoPrograms), LocalizedText.MachineType.Unknown, names, values, infos, units, tools)
        Assert.Equal({"O1000", "O2000"}, names)
        Assert.Equal({"PLATE", ""}, values)
        Assert.Equal({"5", "4"}, infos)
        Assert.Equal({"mm", "inch"}, units.Select(Function(u) LocalizedText.GetUnitText(u, LocalizedText.MachineType.MPLUS)))
        Assert.Equal({"T01 T02", "T01"}, tools)
        converter.LoadData(Make("b.tmp", "O1" & ChrW(0)), LocalizedText.MachineType.Unknown, names, values, infos, units, tools)
        Assert.Equal({""}, names)
        Assert.Equal({""}, values)
    End Sub
End Class
