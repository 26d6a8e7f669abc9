Imports System.Reflection
Imports DevComponents.DotNetBar
Imports RaldeFen
Imports Settings

''' <summary>
''' Viewing and printing programs through frmView2, set up as the main window's OpenViewer sets it
''' (the view and compare jobs themselves are in ViewConvertTests). The program runs unlicensed
''' here, so the viewer cuts long files short.
''' Printing needs the printer queue build.sh sets up; CUPS keeps each printed document in its spool.
''' </summary>
Public Class ViewTests
    Private Const Spool As String = "/var/spool/cups"
    Private ReadOnly _dir As String = Path.Combine(Path.GetTempPath(), "raldefen-view-" & Guid.NewGuid().ToString("N"))
    Private Const Plate As String = "%" & vbLf & "O1000(PLATE)" & vbLf & "G21 G90 G54" & vbLf & "G00 X25.4 Y-50.8 (START)" & vbLf & "G01 Z-2. F254" & vbLf & "M30" & vbLf & "%" & vbLf

    Public Sub New()
        Directory.CreateDirectory(_dir)
    End Sub

    Private Shared Function Friendly(owner As Object, name As String) As Object
        Return owner.GetType().GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(owner)
    End Function

    ''' <summary>
    ''' The viewer set up as the main window's OpenViewer sets it.
    ''' </summary>
    Private Function Viewer(file As String, inch As Boolean, Optional binary As Boolean = False) As frmView2
        Dim f As New frmView2 With {.OrgFilename = file, .Filename = file, .FileComment = LocalizedText.GetFileComment(file), .MazakType = LocalizedText.MachineTypeName(LocalizedText.DetectMachineType(file)), .Inch = inch, .Binary = binary}
        GetType(frmView2).GetField("_settings", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(f, New Ini(Path.Combine(_dir, "machine.ini")))
        Return f
    End Function

    ''' <summary>
    ''' Shows the form, runs act once it is shown, closes it and passes on what act threw.
    ''' </summary>
    Private Shared Sub WhileShown(f As Form, act As Action)
        Dim failure As Exception = Nothing
        AddHandler f.Shown, Sub()
                                Try
                                    act()
                                Catch ex As Exception
                                    failure = ex
                                End Try
                                f.Close()
                            End Sub
        f.ShowDialog()
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    Private Shared Function Grid(f As Form, Optional panel As String = "DbView") As DataGridView
        Return f.Controls.Find(panel, True)(0).Controls.OfType(Of DataGridView)().First()
    End Function

    ''' <summary>
    ''' A row's code, meaning, values and comment, e.g. "G00|Rapid traverse|X25.4 Y-50.8|START".
    ''' </summary>
    Private Shared Function Row(g As DataGridView, index As Integer) As String
        Return String.Join("|", {"Code", "Meaning", "Values", "Comment"}.Select(Function(c) CStr(g.Rows(index).Cells(c).Value)))
    End Function

    <Fact>
    Public Sub UnlicensedViewerCutsABinaryFileShort()
        Dim data = Enumerable.Range(0, 400).Select(Function(i) CByte(If(i = 1, 0, 65 + i Mod 26))).ToArray()
        Dim file = Path.Combine(_dir, "part.bin")
        IO.File.WriteAllBytes(file, data)
        Using f = Viewer(file, False, True)
            WhileShown(f, Sub()
                              Dim g = Grid(f)
                              Assert.Equal(21, g.Rows.Count)
                              Assert.Equal("000000||41 00 43 44 45 46 47 48 49 4A 4B 4C 4D 4E 4F 50|A.CDEFGHIJKLMNOP", Row(g, 0))
                              Assert.Equal("Unlicensed version: only the first 20 lines are shown.", g.Rows(20).Cells("Meaning").Value)
                          End Sub)
        End Using
    End Sub

    ''' <summary>
    ''' Page setup turns the page to landscape, then Print sends one page of PostScript, as wide as
    ''' the page set up, with the program's rows on it, to the printer.
    ''' </summary>
    <Fact>
    Public Sub PrintsOnThePageSetUp()
        Dim before = Directory.GetFiles(Spool, "d*")
        Dim file = Path.Combine(_dir, "plate.nc")
        IO.File.WriteAllText(file, Plate)
        Using f = Viewer(file, False)
            WhileShown(f, Sub()
                              Dim t As New Timer With {.Interval = 300}
                              AddHandler t.Tick, Sub()
                                                     Dim d = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(o) o.Controls.Find("radio_landscape", True).Length > 0)
                                                     If d Is Nothing Then Return
                                                     t.Stop()
                                                     CType(d.Controls.Find("radio_landscape", True)(0), RadioButton).Checked = True
                                                     CType(d.Controls.Find("button_ok", True)(0), Button).PerformClick()
                                                 End Sub
                              t.Start()
                              CType(Friendly(f, "PrintButton"), ButtonItem).RaiseClick()
                              CType(Friendly(f, "ResetButton"), ButtonItem).RaiseClick()
                          End Sub)
        End Using
        Dim printed = IO.File.ReadAllText(Directory.GetFiles(Spool, "d*").Except(before).Single())
        Assert.StartsWith("%!PS", printed)
        Assert.Contains("%%Pages: 1" & vbLf, printed)
        Dim media = Text.RegularExpressions.Regex.Match(printed, "%%DocumentMedia: \S+ (\d+) (\d+)")
        Assert.True(CInt(media.Groups(1).Value) > CInt(media.Groups(2).Value), media.Value)
        ' The page's text is kept in pieces, "(G0)12(0)", between kerning numbers.
        Dim page = String.Concat(Text.RegularExpressions.Regex.Matches(printed, "\(([^)]*)\)").Cast(Of Text.RegularExpressions.Match)().Select(Function(m) m.Groups(1).Value))
        Assert.Contains("G00Rapid traverseX25.4 Y-50.8START", page)
    End Sub
End Class
