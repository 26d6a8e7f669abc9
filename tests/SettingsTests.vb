Imports System.Linq
Imports Settings

''' <summary>
''' The settings jobs as a user does them: a machine's changed settings and a new machine land in the
''' machine settings file the main window reads, and the language picked at first start lands in
''' Options/Language.
''' </summary>
Public Class SettingsTests
    Implements IDisposable

    Private ReadOnly _folder As String = RaldeFen.frmMain.SettingsPath()
    Private ReadOnly _madeFolder As Boolean = Not Directory.Exists(_folder)
    Private ReadOnly _machine As String = "Mill" & Guid.NewGuid().ToString("N").Substring(0, 8)
    Private ReadOnly _dir As String = Path.Combine(Path.GetTempPath(), "raldefen-set-" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        Directory.CreateDirectory(_folder)
        Directory.CreateDirectory(_dir)
    End Sub

    Private ReadOnly Property MachineFile As String
        Get
            Return Path.Combine(_folder, _machine & ".ini")
        End Get
    End Property

    Private Shared Function Ctl(Of T As Control)(ByVal f As Form, ByVal name As String) As T
        Return CType(f.Controls.Find(name, True)(0), T)
    End Function

    <Fact>
    Public Sub ChangedMachineSettingsLandUnderTheKeysTheProgramReads()
        File.WriteAllText(MachineFile, "[Options]")
        Dim port, baud, control As String
        Using f As New GARDENOR.frmSettings
            f.SelectedMachine = _machine
            f.Show()
            Assert.Equal(_machine, Ctl(Of ComboBox)(f, "cmbMachines").Text)
            Ctl(Of TextBox)(f, "txtRootPath").Text = _dir
            Ctl(Of TextBox)(f, "txtRecPath").Text = _dir
            Ctl(Of TextBox)(f, "txtFileExtension").Text = "cnc"
            Ctl(Of ComboBox)(f, "cmbPort").SelectedIndex = 0
            Ctl(Of ComboBox)(f, "cmbBaud").SelectedIndex = 2
            Ctl(Of ComboBox)(f, "cmbControl").SelectedIndex = 1
            port = Ctl(Of ComboBox)(f, "cmbPort").Text
            baud = Ctl(Of ComboBox)(f, "cmbBaud").Text
            control = Ctl(Of ComboBox)(f, "cmbControl").Text
            Ctl(Of Button)(f, "btnSave").PerformClick()
        End Using
        Dim m As New Ini(MachineFile)
        Assert.Equal(_dir, m.ReadString("Options", "RootPath", ""))
        Assert.Equal(_dir, m.ReadString("Options", "RecPath", ""))
        Assert.Equal("cnc", m.ReadString("Options", StringResolver.Resolve(-1020360453), ""))
        Assert.Equal(port, m.ReadString(StringResolver.Resolve(1285868246), StringResolver.Resolve(1285870046), ""))
        Assert.Equal(CInt(baud), m.ReadInteger(StringResolver.Resolve(1285868246), StringResolver.Resolve(1285870068), 4800))
        Assert.Equal(control, m.ReadString(StringResolver.Resolve(1285868246), StringResolver.Resolve(1285870032), ""))
    End Sub

    <Fact>
    Public Sub NewMachineGetsItsOwnSettingsFile()
        Using f As New GARDENOR.frmSettings
            f.SelectedMachine = String.Empty
            f.Show()
            AnswerInputBox(_machine)
            Ctl(Of Button)(f, "btnNew").PerformClick()
            Assert.True(File.Exists(MachineFile))
            Assert.Equal(_machine, Ctl(Of ComboBox)(f, "cmbMachines").Text)
            Ctl(Of TextBox)(f, "txtRootPath").Text = _dir
            Ctl(Of Button)(f, "btnSave").PerformClick()
        End Using
        Assert.Equal(_dir, New Ini(MachineFile).ReadString("Options", "RootPath", ""))
    End Sub

    <Fact>
    Public Sub FirstStartWritesTheChosenLanguageToOptionsLanguage()
        Dim name = "lang" & _machine
        Dim lng = Path.Combine(Path.GetDirectoryName(Application.ExecutablePath), name & ".lng")
        File.WriteAllLines(lng, {"[frmFirstStart]", "cmdCancel=Fertig"})
        Try
            Using f As New RaldeFen.frmFirstStart With {.Settings = New Ini(Path.Combine(_dir, "app.ini")), .CurrentMachine = New Ini(Path.Combine(_dir, "m.ini"))}
                f.Show()
                Ctl(Of ComboBox)(f, "cboLanguage").SelectedItem = name
                Assert.Equal("Fertig", Ctl(Of Button)(f, "cmdCancel").Text)
                Ctl(Of Button)(f, "cmdCancel").PerformClick()
            End Using
        Finally
            File.Delete(lng)
        End Try
        Assert.Equal(name, New Ini(Path.Combine(_dir, "app.ini")).ReadString("Options", "Language", ""))
    End Sub

    ''' <summary>
    ''' Types the answer into the input box that the next click opens, then presses its OK.
    ''' </summary>
    Private Shared Sub AnswerInputBox(ByVal answer As String)
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim box = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.Modal)
                               If box Is Nothing Then Return
                               t.Dispose()
                               Dim input = box.Controls.OfType(Of TextBox)().First()
                               input.Text = answer
                               CType(box.AcceptButton, Button).PerformClick()
                           End Sub
        t.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        File.Delete(MachineFile)
        Directory.Delete(_dir, True)
        If _madeFolder Then Directory.Delete(_folder, True)
    End Sub
End Class
