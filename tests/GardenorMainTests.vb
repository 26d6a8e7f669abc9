''' <summary>
''' GARDENOR's main window, which nothing in the program opens: made and shown, its start (licence
''' check, settings, machine list, texts, layout) runs through, unlicensed.
''' </summary>
Public Class GardenorMainTests
    <Fact>
    Public Sub MainWindowShowsUnlicensed()
        Using d As New Dialogs(Sub(f) If Not TypeOf f Is GARDENOR.frmMain Then f.Close())
            Using main As New GARDENOR.frmMain
                main.Show()
                Application.DoEvents()
                Assert.True(main.Visible)
                Assert.True(main.Demo)
                Assert.StartsWith("-1020364941", main.Text)
            End Using
        End Using
    End Sub
End Class
