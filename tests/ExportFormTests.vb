Imports RaldeFen
Imports Settings

''' <summary>
''' The transfer without the serial link: a program received from the machine's receive folder
''' into a temp file, and a file sent into its send folder, each through the shown dialog.
''' </summary>
Public Class ExportFormTests
    Private ReadOnly _dir As String = Path.Combine(Path.GetTempPath(), "raldefen-export-" & Guid.NewGuid().ToString("N"))

    Private Function MachineIni(ByVal key As String, ByVal folder As String) As String
        Directory.CreateDirectory(folder)
        Dim ini = Path.Combine(_dir, "Mill.ini")
        File.WriteAllLines(ini, {"[Options]", StringResolver.Resolve(-1020360453) & "=cnc", key & "=" & folder})
        Return ini
    End Function

    ''' <summary>
    ''' Acts in the shown dialog as a user would, then presses OK.
    ''' </summary>
    Private Shared Sub WhenShown(ByVal f As Form, ByVal act As Action(Of Form))
        AddHandler f.Shown, Sub()
                                act(f)
                                CType(f.Controls.Find("btnOK", True)(0), Button).PerformClick()
                            End Sub
    End Sub

    <Fact>
    Public Sub ReceiveFillsTheTempFileWithTheChosenProgram()
        Dim rec = Path.Combine(_dir, "rec")
        Dim ini = MachineIni("RecPath", rec)
        File.WriteAllText(Path.Combine(rec, "00123.cnc"), "O0123 (SHAFT)" & vbCrLf & "M30")
        File.WriteAllText(Path.Combine(rec, "notes.txt"), "not a program")
        Dim temp = Path.GetTempFileName()
        Dim app As New Ini(Path.Combine(_dir, "app.ini"))
        Using f As New ExportForm(ini, app)
            f.LoadSettings(app)
            Assert.True(f.Mount(temp, "Receive"))
            Dim list = CType(f.Controls.Find("lstFiles", True)(0), ListView)
            Assert.Equal({"00123.cnc"}, list.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
            WhenShown(f, Sub(d)
                             list.Items(0).Selected = True
                             CType(d.Controls.Find("chkNewName", True)(0), CheckBox).Checked = True
                         End Sub)
            Assert.Equal(DialogResult.OK, f.ShowDialog())
            Assert.Equal("O0123 (SHAFT)" & vbCrLf & "M30", File.ReadAllText(temp))
            Assert.Equal("00123", f.GetFileName())
            Assert.True(f.NeedsNewName())
        End Using
        File.Delete(temp)
    End Sub

    <Fact>
    Public Sub SendPutsTheFileIntoTheSendFolder()
        Dim send = Path.Combine(_dir, "send")
        Dim ini = MachineIni("SendPath", send)
        Dim source = Path.Combine(_dir, "converted.tmp")
        File.WriteAllText(source, "O0007" & vbCrLf & "M30")
        Dim app As New Ini(Path.Combine(_dir, "app.ini"))
        ' Without the machine's settings file the send is refused before anything is shown.
        Assert.Equal(DialogResult.Abort, New ExportForm(Path.Combine(_dir, "none.ini"), app).DialogResult)
        Dim f As New ExportForm(ini, app)
        f.LoadSettings(app)
        Assert.True(f.PrepareExport(source, Path.Combine(_dir, "PART1.cnc")))
        WhenShown(f, Sub(d)
                     End Sub)
        f.Show()
        Dialogs.WaitFor(Function() Not f.Visible)
        Assert.Equal("O0007" & vbCrLf & "M30", File.ReadAllText(Path.Combine(send, "PART1.cnc")))
    End Sub
End Class
