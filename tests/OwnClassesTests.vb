''' <summary>
''' The program's own class that the screens rest on: the translator's numbered texts.
''' </summary>
Public Class OwnClassesTests
    <Fact>
    Public Sub GetTextWithNumbersReadsItsEntryOrGivesTheDefault()
        Dim file = Path.GetTempFileName()
        IO.File.WriteAllLines(file, {"[143]", "0=Maximize", "[Texts]", "68=Folders"})
        Try
            Dim lang As New Language.Language With {.LanguageFile = file}
            Assert.Equal("Maximize", lang.GetText(143, 0, 147))
            Assert.Equal("147", lang.GetText(143, 1, 147))
            Assert.Equal("Folders", lang.GetText(68, 0))
        Finally
            IO.File.Delete(file)
        End Try
    End Sub
End Class
