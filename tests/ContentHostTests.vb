''' <summary>
''' The file list of the main window and the browse dialog, on a folder the test makes.
''' </summary>
Public Class ContentHostTests
    Private ReadOnly _dir As String = Path.Combine(Path.GetTempPath(), "raldefen-list-" & Guid.NewGuid().ToString("N"))

    Private Shared Function Names(ByVal host As ContentHost) As String()
        Dim list As ListView = host.Controls.OfType(Of ListView)().Single()
        Return list.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray()
    End Function

    <Fact>
    Public Sub ListsAFolderFilteredAndSortedAndSelectsByName()
        Directory.CreateDirectory(_dir)
        File.WriteAllText(Path.Combine(_dir, "a.nc"), "123456789")
        File.WriteAllText(Path.Combine(_dir, "b.nc"), "12345")
        File.WriteAllText(Path.Combine(_dir, ".h.nc"), "1")
        File.SetAttributes(Path.Combine(_dir, ".h.nc"), FileAttributes.Hidden)
        File.WriteAllText(Path.Combine(_dir, "c.txt"), "1")
        Dim activated As String = Nothing
        Using host As New ContentHost
            host.CreateControl()
            AddHandler host.Activation, Sub(f) activated = f
            host.rx("*.nc")
            host.SetSortColumn("Size")
            host.LoadFolder(_dir)
            Assert.Equal({"b.nc", "a.nc"}, Names(host))
            host.SetShowHidden(True)
            Assert.Equal({".h.nc", "b.nc", "a.nc"}, Names(host))

            host.CurrentFile("a.nc")
            Assert.Equal(Path.Combine(_dir, "a.nc"), host.CurrentFile())
            Assert.Equal(Path.Combine(_dir, "a.nc"), activated)
            Assert.Equal(_dir, host.CurrentPath())
        End Using
        Directory.Delete(_dir, True)
    End Sub
End Class
