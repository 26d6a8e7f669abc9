Imports RaldeFen
Imports System.Linq

''' <summary>
''' The serial transfer dialog frmEIAComm against the machine stand-in (stubs/cnc-machine): a file
''' sent arrives unchanged, a program the machine sends ends up in RxData, and a port that does
''' not exist ends in the dialog's own error message.
''' </summary>
Public Class SerialTransferTests
    Implements IDisposable

    Private Shared ReadOnly Machine As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs/cnc-machine/cnc-machine.sh"))
    Private ReadOnly _dir As String = Path.Combine(Path.GetTempPath(), "raldefen-eia-" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        Run("start")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Run("stop")
        Directory.Delete(_dir, True)
    End Sub

    Private Sub Run(command As String, Optional file As String = "")
        Using p = Diagnostics.Process.Start("bash", String.Format("""{0}"" {1} ""{2}"" ""{3}""", Machine, command, _dir, file))
            p.WaitForExit()
        End Using
    End Sub

    Private Function Dialog() As frmEIAComm
        Return New frmEIAComm With {.Comport = Path.Combine(_dir, "port"), .Baudrate = 9600, .Settings = New Settings.Ini(Path.Combine(_dir, "app.ini"))}
    End Function

    <Fact>
    Public Sub SendDeliversTheFileUnchanged()
        Dim program = Path.Combine(_dir, "O1234.nc")
        Dim bytes = Text.Encoding.ASCII.GetBytes("%" & vbCrLf & "O1234" & vbLf & "G0 X1" & vbCr & "M30" & vbCrLf & "%").Concat(Enumerable.Range(0, 256).Select(Function(i) CByte(i))).ToArray()
        File.WriteAllBytes(program, bytes)
        Using dlg = Dialog()
            dlg.Filename = program
            dlg.To = "Machine 1"
            Assert.Equal(DialogResult.OK, dlg.ShowForm(Nothing, frmEIAComm.CommMode.Write))
        End Using
        Dim received = Path.Combine(_dir, "received")
        For i = 1 To 50
            If New FileInfo(received).Length >= bytes.Length Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.Equal(bytes, File.ReadAllBytes(received))
    End Sub

    ''' <summary>
    ''' A tape program ends at its closing '%' (the trailer after it is dropped); data without that
    ''' mark, here every byte value, ends when the line goes quiet and comes back byte for byte.
    ''' </summary>
    <Fact>
    Public Sub ReceiveEndsAtTheTapeEndMarkOrWhenTheLineIsQuiet()
        Dim tape = Path.Combine(_dir, "tape.nc")
        File.WriteAllText(tape, vbLf & "%" & vbLf & "O0001" & vbLf & "G90 G00 X0 Y0" & vbLf & "M30" & vbLf & "%" & vbLf & vbLf)
        Dim dump = Path.Combine(_dir, "dump.bin")
        Dim bytes = Enumerable.Range(0, 256).Select(Function(i) CByte(i)).ToArray()
        File.WriteAllBytes(dump, bytes)
        For Each sent In {tape, dump}
            Using dlg = Dialog()
                dlg.Filename = "Program"
                dlg.From = "Machine 1"
                AddHandler dlg.Shown, Sub() Run("send", sent)
                Assert.Equal(DialogResult.OK, dlg.ShowForm(Nothing, frmEIAComm.CommMode.Read))
                If sent = tape Then
                    Assert.Equal(File.ReadAllText(tape).TrimEnd(), dlg.RxData)
                Else
                    Assert.Equal(bytes, Text.Encoding.GetEncoding(1252).GetBytes(dlg.RxData))
                End If
            End Using
        Next
    End Sub

    <Fact>
    Public Sub APortThatDoesNotExistEndsInTheDialogsErrorMessage()
        Dim shown As String = Nothing
        Using closer As New Timer With {.Interval = 200}
            AddHandler closer.Tick, Sub()
                                        ' The newest form is the dialog's (other tests' forms may still be open).
                                        Dim f = Application.OpenForms.Cast(Of Form)().LastOrDefault()
                                        If f Is Nothing Then Return
                                        shown = f.Text
                                        f.Close()
                                    End Sub
            closer.Start()
            Using dlg = Dialog()
                dlg.Comport = Path.Combine(_dir, "no-such-port")
                Assert.Equal(DialogResult.Abort, dlg.ShowForm(Nothing, frmEIAComm.CommMode.Read))
            End Using
        End Using
        Assert.Equal("Error", shown)
    End Sub
End Class
