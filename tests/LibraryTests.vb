Imports GARDENOR
Imports GARDENOR.cLanguage

''' <summary>
''' The libraries' own jobs: settings read back from the INI file they wrote, and a form, its menus,
''' ribbon items and tooltips translated from a language file.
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
        File.WriteAllLines(lng, {"[frmTest]", "frmTest=Einstellungen", "btnOk=Übernehmen", "chkSort=Sortieren", "mnuPdf=Als PDF", "[Texts]", "greeting=Hallo"})
        Using f As New Form With {.Name = "frmTest", .Text = "Settings"}
            Dim ok As New Button With {.Name = "btnOk", .Text = "Apply"}
            Dim sort As New CheckBox With {.Name = "chkSort", .Text = "Sort"}
            Dim other As New Label With {.Name = "lblOther", .Text = "Untouched"}
            ' A menu three levels deep, with a zoom box beside it.
            Dim pdf As New ToolStripMenuItem("As PDF") With {.Name = "mnuPdf"}
            Dim menu As New MenuStrip
            menu.Items.AddRange({New ToolStripMenuItem("File", Nothing, New ToolStripMenuItem("Export", Nothing, pdf)), New ToolStripComboBox("cboZoom")})
            f.Controls.AddRange({ok, sort, other, menu})
            ' Without a language file the captions stay.
            Call New CLanguage().Translate(f)
            Assert.Equal("Settings", f.Text)
            Dim lang As New CLanguage With {.LanguageFile = lng}
            lang.Translate(f)
            lang.Translate(New ContextMenu({New MenuItem("Open")}), f)
            Assert.Equal("Einstellungen", f.Text)
            Assert.Equal("Übernehmen", ok.Text)
            Assert.Equal("Sortieren", sort.Text)
            Assert.Equal("Untouched", other.Text)
            Assert.Equal("Als PDF", pdf.Text)
            Assert.Equal("Hallo", lang.GetText("greeting", "Hello"))
            ' GetText wrote the text back quoted; read again, it comes without the quotes.
            Assert.Equal("Hallo", lang.GetText("greeting", "Hello"))
            Assert.Equal("Bye", lang.GetText("farewell", "Bye"))
        End Using
    End Sub

    <Fact>
    Public Sub LanguageFileTranslatesRibbonItemsAndKeepsTheirTooltips()
        Dim lng = Path.Combine(_dir, "Deutsch.lng")
        File.WriteAllLines(lng, {"[icTools]", "btnSend=Senden"})
        Dim tools As New DevComponents.DotNetBar.ItemContainer With {.Name = "icTools"}
        Dim send As New DevComponents.DotNetBar.ButtonItem("btnSend", "Send")
        tools.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {New DevComponents.DotNetBar.LabelItem("lblMode", "Mode"), send})
        Dim tips As New DevComponents.DotNetBar.SuperTooltip
        tips.SetSuperTooltip(send, New DevComponents.DotNetBar.SuperTooltipInfo With {.HeaderText = "Send", .BodyText = "Sends the program" & vbCrLf & "to the machine"})
        Dim lang As New CLanguage With {.LanguageFile = lng}
        lang.Translate(tools)
        Assert.Equal("Senden", send.Text)
        ' The tooltip written to the file at one start reads back the same at the next.
        lang.TranslateTooltips(send, tips)
        lang.TranslateTooltips(send, tips)
        Assert.Equal("Sends the program" & vbCrLf & "to the machine", tips.GetSuperTooltip(send).BodyText)
    End Sub

    <Fact>
    Public Sub ClickEditAsksOnceForTheNewText()
        Dim lng = Path.Combine(_dir, "Edit.lng")
        File.WriteAllLines(lng, {"[Language]", "ClickEdit=1"})
        Using f As New Form With {.Name = "frmTest"}
            Dim box As New Panel With {.Name = "pnlBox"}
            box.Controls.Add(New Button With {.Name = "btnOk"})
            f.Controls.Add(box)
            Dim lang As New CLanguage With {.LanguageFile = lng}
            lang.Translate(f)
            Using d As New Dialogs(Sub(prompt) prompt.Close())
                GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box, {EventArgs.Empty})
                Assert.Equal(1, d.Shown.Count)
            End Using
        End Using
    End Sub
End Class
