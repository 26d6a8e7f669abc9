Imports RaldeFen

''' <summary>
''' The transfers as a user starts them from the main window: over the serial link (frmEIAComm)
''' with the machine stand-in (stubs/cnc-machine), and through ExportForm's folders when the machine
''' settings do not choose the serial link. The program runs unlicensed, under its own rules.
''' </summary>
Public Class TransferTests
    Implements IDisposable

    Private Shared ReadOnly Machine As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs/cnc-machine/cnc-machine.sh"))
    Private ReadOnly _dir As String = Path.Combine(Path.GetTempPath(), "raldefen-tx-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly _messages As New List(Of String)

    Public Sub New()
        Directory.CreateDirectory(_dir)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If File.Exists(Path.Combine(_dir, "pids")) Then Run("stop")
        Directory.Delete(_dir, True)
    End Sub

    Private Sub Run(command As String, Optional file As String = "")
        Using p = Diagnostics.Process.Start("bash", String.Format("""{0}"" {1} ""{2}"" ""{3}""", Machine, command, _dir, file))
            p.WaitForExit()
        End Using
    End Sub

    Private Shared Function Key(n As Integer) As String
        Return StringResolver.Resolve(n)
    End Function

    ''' <summary>The machine on the serial link: the stand-in's line is up, its port and baud rate in the settings.</summary>
    Private Function SerialMachine(port As String, ParamArray options() As String) As String
        Run("start")
        Return MainWindowTests.MakeMachine(options.Concat({"[" & Key(1285868246) & "]", Key(1285876058) & "=1", Key(1285870046) & "=" & port, Key(1285870068) & "=9600"}).ToArray())
    End Function

    ''' <summary>The machine reached through ExportForm's folders, of that type.</summary>
    Private Shared Function FolderMachine(folder As String, type As String) As String
        Directory.CreateDirectory(folder)
        Return MainWindowTests.MakeMachine({"RecPath=" & folder, "SendPath=" & folder, Key(-1020360453) & "=cnc", "[" & Key(1285868246) & "]", Key(1285870032) & "=" & type})
    End Function

    ''' <summary>Notes a message box's text and answers it with OK, or else with the choice; False for any other form.</summary>
    Private Function Answer(f As Form, Optional choice As String = "No") As Boolean
        If f.GetType().Name <> "MessageBoxForm" Then Return False
        _messages.Add(Dialogs.Says(f))
        Dialogs.Click(f, If(f.Controls.OfType(Of Button)().Any(Function(b) b.Text = "OK"), "OK", choice))
        Return True
    End Function

    Private Shared Function Box(f As Form, name As String) As TextBox
        Return CType(f.Controls.Find(name, True)(0), TextBox)
    End Function

    ''' <summary>A program with every byte value after it arrives byte for byte; so does the file selected in the search results.</summary>
    <Fact>
    Public Sub SendOverTheSerialLinkDeliversTheSelectedFileUnchanged()
        Dim root = SerialMachine(Path.Combine(_dir, "port"))
        Dim sent = File.ReadAllBytes(Path.Combine(root, "PLATE.cnc")).Concat(Enumerable.Range(0, 256).Select(Function(i) CByte(i))).ToArray()
        File.WriteAllBytes(Path.Combine(root, "DUMP.cnc"), sent)
        MainWindowTests.WithMainWindow(Sub(main, d)
                                           main.InteractiveControl.CurrentFile("DUMP.cnc")
                                           main.OpenButtonItem.RaiseClick()
                                           ' From the search results, which hide the list, the file selected there goes.
                                           main.InteractiveControl.CurrentFile("PLATE.cnc")
                                           main.ButtonItemFifth.RaiseClick()
                                           CType(main.SearchView.Controls.Find("lv", True)(0), ListView).Items(0).Selected = True
                                           main.OpenButtonItem.RaiseClick()
                                       End Sub,
                                       Sub(f)
                                           If Not TypeOf f Is frmSearch Then Return
                                           Box(f, "txtFindWhat").Text = "SHAFT"
                                           Dialogs.Click(f, "btnOK")
                                       End Sub)
        sent = sent.Concat(File.ReadAllBytes(Path.Combine(root, "SHAFT.cnc"))).ToArray()
        Dialogs.WaitFor(Function() New FileInfo(Path.Combine(_dir, "received")).Length >= sent.Length)
        Assert.Equal(sent, File.ReadAllBytes(Path.Combine(_dir, "received")))
    End Sub

    ''' <summary>
    ''' The program the machine sends is saved under the name ParseDumpName derives (no match of its
    ''' hidden pattern: the machine's name and the fixed date), joined to the tree's folder by the
    ''' hidden separator, so beside the root folder: "&lt;root&gt;1285824644" and "1285876855_19740101".
    ''' A write that fails there is shown.
    ''' </summary>
    <Fact>
    Public Sub ReceiveOverTheSerialLinkSavesTheProgramUnderTheDerivedName()
        Dim tape = Path.Combine(_dir, "tape.nc")
        File.WriteAllText(tape, "%" & vbLf & "O0042(BRACKET)" & vbLf & "G0 X1" & vbLf & "M30" & vbLf & "%" & vbLf)
        Dim root = SerialMachine(Path.Combine(_dir, "port"), "Terminate=1")
        Dim saved = root & Key(1285824644) & LocalizedText.GetNewNameForFile(MainWindowTests.MachineName, #1/1/1974#)
        Dim info As String = Nothing
        ' First a folder holds that name: the write fails, and the user is told.
        Directory.CreateDirectory(saved)
        MainWindowTests.WithMainWindow(Sub(main, d)
                                           main.NewButtonItem.RaiseClick()
                                           Assert.Equal(1, _messages.Count)
                                           Directory.Delete(saved)
                                           main.NewButtonItem.RaiseClick()
                                       End Sub,
                                       Sub(f)
                                           If Answer(f) Then Return
                                           If TypeOf f Is frmEIAComm Then Run("send", tape)
                                           If TypeOf f Is frmInfo Then
                                               info = Box(f, "txtFOV").Text & "|" & Box(f, "txtComment").Text
                                               Dialogs.Click(f, "cmdOK")
                                           End If
                                       End Sub)
        Try
            Assert.Equal(Path.GetDirectoryName(saved) & "|" & Path.GetFileName(saved), info)
            Assert.Equal(File.ReadAllText(tape).TrimEnd(), File.ReadAllText(saved))
        Finally
            File.Delete(saved)
        End Try
    End Sub

    ''' <summary>
    ''' Data without the tape's end mark, here every byte value, ends when the line goes quiet and
    ''' comes back byte for byte (frmEIAComm as the main window's receive sets it up).
    ''' </summary>
    <Fact>
    Public Sub ReceiveWithoutTheEndMarkEndsWhenTheLineIsQuiet()
        Run("start")
        Dim dump = Path.Combine(_dir, "dump.bin")
        Dim bytes = Enumerable.Range(0, 256).Select(Function(i) CByte(i)).ToArray()
        File.WriteAllBytes(dump, bytes)
        Using dlg As New frmEIAComm With {.Comport = Path.Combine(_dir, "port"), .Baudrate = 9600, .Settings = New Settings.Ini(Path.Combine(_dir, "app.ini")), .Filename = "Program", .From = MainWindowTests.MachineName}
            AddHandler dlg.Shown, Sub() Run("send", dump)
            Assert.Equal(DialogResult.OK, dlg.ShowForm(Nothing, frmEIAComm.CommMode.Read))
            Assert.Equal(bytes, Text.Encoding.GetEncoding(1252).GetBytes(dlg.RxData))
        End Using
    End Sub

    <Fact>
    Public Sub APortThatDoesNotExistEndsInTheCodesErrorMessage()
        Dim port = Path.Combine(_dir, "no-such-port")
        SerialMachine(port)
        MainWindowTests.WithMainWindow(Sub(main, d)
                                           main.InteractiveControl.CurrentFile("PLATE.cnc")
                                           main.OpenButtonItem.RaiseClick()
                                           Assert.True(main.Visible)
                                       End Sub,
                                       Sub(f) Answer(f))
        Assert.Equal(1, _messages.Count)
        Assert.StartsWith("The transfer on " & port & " cannot start: ", _messages(0))
    End Sub

    ''' <summary>
    ''' Unlicensed, the receive shows its notice, and frmInfo's name boxes read "NEVER WORK" and are
    ''' disabled; the program chosen in ExportForm is warned about (it is Eia, the machine MPLUS) and
    ''' then moved to "NEVER WORK\NEVER WORK.cnc" below the current folder, where no such folder is: an
    ''' error (under Mono, File.Move keeps the backslash in a file name and the next step fails).
    ''' </summary>
    <Fact>
    Public Sub ReceiveThroughExportFormRunsUnderTheUnlicensedRules()
        Dim folder = Path.Combine(_dir, "dnc")
        Dim root = FolderMachine(folder, "MPLUS")
        File.WriteAllText(Path.Combine(folder, "00123.cnc"), "O0123(SHAFT)" & vbCrLf & "M30" & vbCrLf)
        Dim info As String = Nothing
        ' The code's target is relative: the test's folder is the current folder meanwhile.
        Dim current = Environment.CurrentDirectory
        Environment.CurrentDirectory = _dir
        Try
            MainWindowTests.WithMainWindow(Sub(main, d)
                                               main.NewButtonItem.RaiseClick()
                                           End Sub,
                                           Sub(f)
                                               If Answer(f) Then Return
                                               If TypeOf f Is ExportForm Then
                                                   CType(f.Controls.Find("lstFiles", True)(0), ListView).Items(0).Selected = True
                                                   Dialogs.Click(f, "btnOK")
                                               ElseIf TypeOf f Is frmInfo Then
                                                   info = Box(f, "txtComment").Text & "|" & Box(f, "txtComment").Enabled & "|" & Box(f, "txtFOV").Text & "|" & Box(f, "txtFOV").Enabled
                                                   Dialogs.Click(f, "cmdOK")
                                               End If
                                           End Sub)
        Finally
            Environment.CurrentDirectory = current
        End Try
        Assert.Equal("NEVER WORK|False|NEVER WORK|False", info)
        Assert.Equal(3, _messages.Count)
        Assert.StartsWith("У меня нет настроек", _messages(0))
        Assert.Equal("Machine type MPLUS differs from Eia.", _messages(1))
        Assert.Contains("NEVER WORK", _messages(2))
        Assert.True(File.Exists(Path.Combine(folder, "00123.cnc")))
        Assert.Equal({"PLATE.cnc", "SHAFT.cnc"}, Directory.GetFiles(root).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(n) n))
    End Sub

    ''' <summary>
    ''' Without the serial link the selected extended (FullTPlus) file is sent through ExportForm,
    ''' made the machine's own for a type that takes it (Model32, one of four). Unlicensed, the content
    ''' sent is the fixed file beside the selected file's folder, "&lt;root&gt;1285877336", under its name.
    ''' </summary>
    <Fact>
    Public Sub SendThroughExportFormConvertsTheExtendedFile()
        Dim folder = Path.Combine(_dir, "dnc")
        Dim root = FolderMachine(folder, "Model32")
        File.WriteAllText(Path.Combine(root, "TURN.cnc"), "(TPLUS)" & vbCrLf & "O3000(TURN)" & vbCrLf & "M30" & vbCrLf)
        Dim fixedFile = root & Key(1285877336)
        File.WriteAllText(fixedFile, "(TPLUS)" & vbCrLf & "O0055(FIXED)" & vbCrLf & "M30" & vbCrLf)
        MainWindowTests.WithMainWindow(Sub(main, d)
                                           main.InteractiveControl.CurrentFile("TURN.cnc")
                                           main.OpenButtonItem.RaiseClick()
                                       End Sub,
                                       Sub(f)
                                           If Not Answer(f) AndAlso TypeOf f Is ExportForm Then Dialogs.Click(f, "btnOK")
                                       End Sub)
        File.Delete(fixedFile)
        Assert.Equal({Key(1285877702)}, _messages)
        Assert.Equal("(Model32)" & vbCrLf & "O0055(FIXED)" & vbCrLf & "M30" & vbCrLf, File.ReadAllText(Path.Combine(folder, Path.GetFileName(fixedFile))))
    End Sub

    ''' <summary>
    ''' For a machine of another type (Model1): a refused kind (.M1) is refused, an extended file is
    ''' not converted, and a file that fails validation asks first (No: nothing is sent). A machine
    ''' without a known type gets the send's own message, and the receive's.
    ''' </summary>
    <Fact>
    Public Sub SendThroughExportFormRefusesAndAsksAsTheCodeHasIt()
        Dim folder = Path.Combine(_dir, "dnc")
        For Each type In {"Model1", ""}
            Dim root = FolderMachine(folder, type)
            File.WriteAllText(Path.Combine(root, "PART.M1"), "O0001" & vbCrLf)
            File.WriteAllText(Path.Combine(root, "TURN.cnc"), "(TPLUS)" & vbCrLf & "O3000(TURN)" & vbCrLf)
            Dim fixedFile = root & Key(1285877336)
            File.WriteAllText(fixedFile, "(TPLUS)" & vbCrLf & "O0055(FIXED)" & vbCrLf)
            _messages.Clear()
            MainWindowTests.WithMainWindow(Sub(main, d)
                                               For Each name In If(type = "", {"PLATE.cnc"}, {"PART.M1", "TURN.cnc", "PLATE.cnc"})
                                                   main.InteractiveControl.CurrentFile(name)
                                                   main.OpenButtonItem.RaiseClick()
                                               Next
                                               If type = "" Then main.NewButtonItem.RaiseClick()
                                           End Sub,
                                           Sub(f)
                                               Answer(f)
                                           End Sub)
            File.Delete(fixedFile)
            If type = "" Then
                Assert.Equal({Key(1285876978), "0"}, _messages)
            Else
                Assert.Equal({Key(1285877520), Key(1285877702), Key(1285877252), Key(1285877702), Key(1285877473)}, _messages)
            End If
        Next
        Assert.Empty(Directory.GetFiles(Path.Combine(_dir, "dnc")))
    End Sub
End Class
