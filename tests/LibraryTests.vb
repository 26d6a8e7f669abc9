Imports GARDENOR
Imports GARDENOR.cLanguage

''' <summary>
''' The libraries' own jobs: settings read back from the INI file they wrote, and a form translated
''' from a language file.
''' </summary>
Public Class LibraryTests
    Private ReadOnly _dir As String = Path.Combine(Path.GetTempPath(), "raldefen-tests-" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        Directory.CreateDirectory(_dir)
    End Sub

    <Fact>
    Public Sub SettingsReadBackWhatTheyWrote()
        Dim file = Path.Combine(_dir, "machine.ini")
        Dim s As New cSettings(file)
        s.WriteString("General", "RootPath", "/cnc/progs")
        s.WriteInteger("Options", "Baudrate", 9600)
        s.WriteBool("Options", "Terminate", True)
        ' A key that the later section holds too.
        s.WriteInteger("General", "Baudrate", 4800)
        Dim again As New cSettings(file)
        Assert.Equal("/cnc/progs", again.ReadString("General", "RootPath"))
        Assert.Equal(9600, again.ReadInteger("Options", "Baudrate"))
        Assert.Equal(4800, again.ReadInteger("General", "Baudrate"))
        Assert.True(again.ReadBool("Options", "Terminate"))
        Assert.Equal("fallback", again.ReadString("General", "Missing", "fallback"))
        Assert.Equal({"General", "Options"}, again.ReadSections())
        Dim options = again.ReadSection("Options")
        Assert.Equal(2, options.GetLength(0))
        Assert.Equal("Baudrate", options(1, 0))
        Assert.Equal("9600", options(1, 1))
        Assert.Equal("/cnc/progs", New Settings.Ini(file).ReadString("General", "RootPath", ""))
    End Sub

    <Fact>
    Public Sub LanguageFileTranslatesAFormsCaptions()
        Dim lng = Path.Combine(_dir, "Deutsch.lng")
        File.WriteAllLines(lng, {"[frmTest]", "frmTest=Einstellungen", "btnOk=Übernehmen", "chkSort=Sortieren", "[Texts]", "greeting=Hallo"})
        Using f As New Form With {.Name = "frmTest", .Text = "Settings"}
            Dim ok As New Button With {.Name = "btnOk", .Text = "Apply"}
            Dim sort As New CheckBox With {.Name = "chkSort", .Text = "Sort"}
            Dim other As New Label With {.Name = "lblOther", .Text = "Untouched"}
            f.Controls.AddRange({ok, sort, other})
            Dim lang As New CLanguage With {.LanguageFile = lng}
            lang.Translate(f)
            Assert.Equal("Einstellungen", f.Text)
            Assert.Equal("Übernehmen", ok.Text)
            Assert.Equal("Sortieren", sort.Text)
            Assert.Equal("Untouched", other.Text)
            Assert.Equal("Hallo", lang.GetText("greeting", "Hello"))
            ' GetText wrote the text back quoted; read again, it comes without the quotes.
            Assert.Equal("Hallo", lang.GetText("greeting", "Hello"))
            Assert.Equal("Bye", lang.GetText("farewell", "Bye"))
        End Using
    End Sub
End Class
