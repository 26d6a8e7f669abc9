Imports System.Text
Imports RaldeFen
Imports Kind = LocalizedText.FileKind
Imports Machine = LocalizedText.MachineType

''' <summary>
''' The convert jobs of the main window (ConvertSelectedFiles, ConvertSelectedFilesToFormat,
''' ExtractSelectedFiles) and the trace export, each with the calls and file names the main window
''' uses, on program files the test writes.
''' </summary>
Public Class ConvertTests
    Private ReadOnly _dir As String = Path.Combine(Path.GetTempPath(), "raldefen-conv-" & Guid.NewGuid().ToString("N"))
    Private Const Programs As String = "O1000" & vbCrLf & "G21" & vbCrLf & "M30" & vbCrLf & "O2000(SIDE)" & vbCrLf & "M30" & vbCrLf & "%" & vbCrLf

    Public Sub New()
        Directory.CreateDirectory(_dir)
    End Sub

    Private Function Make(name As String, type As String) As String
        Dim file = Path.Combine(_dir, name)
        IO.File.WriteAllText(file, "%" & vbCrLf & type & Programs, Encoding.GetEncoding(1252))
        Return file
    End Function

    <Fact>
    Public Sub ConvertSelectedFilesWritesTheM32FormBeside()
        Dim item = Make("A.PRG", "(Model640)" & vbCrLf)
        Writer.M640convert(item, Path.ChangeExtension(item, ".VM32"))
        Assert.Equal("%" & vbCrLf & "(Model32)" & vbCrLf & Programs.Replace("O1000", "O1000(A)"), File.ReadAllText(Path.Combine(_dir, "A.VM32")))
        Assert.Equal(Kind.NC_MAZATROL_TYP_M32_SYNCHRON, LocalizedText.GetFileKind(Path.Combine(_dir, "A.VM32")))
        Writer.t640convert(Make("B.PRG", "(MillTurn640)" & vbCrLf), Path.Combine(_dir, "B.TH2"))
        Writer.ProConvert(Make("C.PRG", "(MillTurn640Pro)" & vbCrLf), Path.Combine(_dir, "C.MT6"))
        Assert.Equal({Kind.NC_MAZATROL_TYP_M32_MF432, Kind.NC_MAZATROL_TYP_MT_PRO}, {LocalizedText.GetFileKind(Path.Combine(_dir, "B.TH2")), LocalizedText.GetFileKind(Path.Combine(_dir, "C.MT6"))})
        Assert.Equal(Machine.Tool32, LocalizedText.DetectMachineType(Path.Combine(_dir, "C.MT6")))
    End Sub

    ''' <summary>
    ''' As ConvertSelectedFilesToFormat calls them: the first form splits, the second writes the .m32
    ''' for the machine the file kind names.
    ''' </summary>
    Private Function ToFormat(item As String, machine As Machine) As String
        Dim temp2 = Path.GetTempFileName(), temppp = Path.GetTempFileName(), temp68 = Path.GetTempFileName()
        Dim p = Path.ChangeExtension(item, ".m32")
        NullHost.P68Generator(item, String.Empty, temp2, temp68, temppp)
        NullHost.P68Generator(p, Path.GetFileNameWithoutExtension(item), temp68, temp2, temppp, LocalizedText.GetLongProgrammName(item)(0), machine)
        Return File.ReadAllText(p)
    End Function

    <Fact>
    Public Sub ConvertSelectedFilesToFormatWritesTheM32()
        Dim item = Make("A.PRG", "(Model640)" & vbCrLf)
        Writer.M640convert(item, Path.ChangeExtension(item, ".VM32"))
        Assert.Equal("%" & vbCrLf & "(Model640)" & vbCrLf & Programs.Replace("O1000", "O1000(A)"), ToFormat(Path.ChangeExtension(item, ".VM32"), Machine.Model640))
        Assert.Equal("(MillTurn640)" & vbCrLf & "%" & vbCrLf & Programs.Replace("O1000", "O1000(O1000)"), ToFormat(Make("B.TH2", ""), Machine.MillTurn640))
    End Sub

    <Fact>
    Public Sub ExtractSelectedFilesWritesP68AndPP3()
        Dim item = Make("T.PRG", "(Tool640)" & vbCrLf)
        NullHost.P68Generator(item, String.Empty, Path.GetTempFileName(), Path.GetTempFileName(), Path.ChangeExtension(item, ".P68"))
        Assert.Equal(Programs.Replace("(SIDE)", ""), File.ReadAllText(Path.Combine(_dir, "T.P68")))
        Assert.Equal(Kind.FANUC20, LocalizedText.GetFileKind(Path.Combine(_dir, "T.P68")))
        item = Make("M.PRG", "(Model640)" & vbCrLf)
        Dim tempp = Path.GetTempFileName(), pp = String.Empty, P = String.Empty
        NullHost.TextFilesExtractor(item, P, pp, tempp)
        NullHost.TextFilesKombinator(tempp, pp, Path.ChangeExtension(item, ".PP3"))
        Dim header = "%" & vbCrLf & "(Model640)" & vbCrLf
        Assert.Equal(header & "O1000" & vbCrLf & "G21" & vbCrLf & "M30" & vbCrLf & header & "O2000(SIDE)" & vbCrLf & "M30" & vbCrLf & "%" & vbCrLf, File.ReadAllText(Path.Combine(_dir, "M.PP3")))
        Assert.Equal("Model640", P)
    End Sub

    ''' <summary>
    ''' NcTrace.exe is started as RunExternalConverterAndSave and ExportRawFile start it; ExportJob then
    ''' turns the trace into the machine's program file, as there and in ImportFile.
    ''' </summary>
    <Fact>
    Public Sub TraceFromNcTraceBecomesTheMachinesProgram()
        Dim trace = Path.Combine(_dir, "in.dat")
        File.WriteAllText(trace, ChrW(0) & ChrW(18) & "%" & vbCr & "O1(TRACE)" & vbLf & "M30" & vbCrLf & "%" & ChrW(20))
        Dim tempfilePath = Path.GetTempFileName()
        Dim info As New ProcessStartInfo(AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c) & "\" & "NcTrace.exe")
        info.Verb = "runas"
        info.Arguments = """" & tempfilePath & """"
        info.UseShellExecute = True
        Environment.SetEnvironmentVariable("NCTRACE_SAMPLE", trace)
        Using run = Process.Start(info)
            run.WaitForExit()
            Assert.Equal(1, run.ExitCode)
        End Using
        Environment.SetEnvironmentVariable("NCTRACE_SAMPLE", Nothing)
        Assert.Equal(File.ReadAllBytes(trace), File.ReadAllBytes(tempfilePath))
        For Each family In {4, 0}
            Dim job As New ExportJob("#31608")
            job.AddParameter(tempfilePath)
            job.SetTargetFile(Path.Combine(_dir, "M32TRACE.DAT"))
            job.AddParameter(family)
            job.SetExtension(".m32")
            Assert.Equal(Path.Combine(_dir, "M32TRACE.m32"), job.Run())
            Assert.Equal(If(family = 4, "(MPLUS)" & vbCrLf, "") & "%" & vbCrLf & "O1(TRACE)" & vbCrLf & "M30" & vbCrLf & "%", File.ReadAllText(Path.Combine(_dir, "M32TRACE.m32")))
        Next
    End Sub
End Class
