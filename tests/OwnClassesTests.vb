''' <summary>
''' The program's own classes that the screens rest on: the translator's numbered texts and the licence check.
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

    <Fact>
    Public Sub TheLicenceCheckAnswersNotLicensed()
        Dim lic As New License.Lic
        Assert.NotEqual(1435701633, lic.CheckWebLicIsOk(104) Xor lic.GetHash())
        Assert.Equal(String.Empty, License.Lic.GetUserName(104))
        Assert.Equal(String.Empty, License.Lic.GetLicenseNumber(104))
    End Sub
End Class
