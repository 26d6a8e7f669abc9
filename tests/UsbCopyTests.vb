Imports RaldeFen

''' <summary>
''' Copy to a USB drive (frmUSB) from the main window's file and folder menus. The drive is the stand-in
''' stubs/usb-drive: an ext2 image mounted at /media/NAME, which its DriveInfo stand-in reports Removable.
''' </summary>
Public Class UsbCopyTests
    Private Shared ReadOnly Drive As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs/usb-drive/usb-drive.sh"))

    Private Shared Sub Run(command As String, name As String)
        Using p = Process.Start("bash", String.Format("""{0}"" {1} {2}", Drive, command, name))
            p.WaitForExit()
        End Using
    End Sub

    <Fact>
    Public Sub CopiesTheSelectedFileAndFolderToTheDrive()
        Dim root = MainWindowTests.MakeMachine({})
        File.WriteAllText(Path.Combine(root, "sub", "BOLT.cnc"), "O3000(BOLT)" & vbCrLf)
        Dim name = "RF" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim drives As New List(Of String)
        ' frmUSB: what its list offers and whether Copy is on; then Copy, or Cancel when it is off.
        Dim answer = Sub(f As Form)
                         If TypeOf f Is frmUSB Then
                             Dim copy = f.Controls.Find("ButtonX2", True)(0)
                             drives.Add(String.Join(",", CType(f.Controls.Find("ComboBox1", True)(0), ComboBox).Items.Cast(Of Object)) & ":" & copy.Enabled)
                             ' Clicked once this answer has returned, so that the message the copy shows gets answered too.
                             f.BeginInvoke(New Action(Sub() Dialogs.Click(f, If(copy.Enabled, "ButtonX2", "ButtonX1"))))
                         ElseIf f.GetType().Name = "MessageBoxForm" Then
                             Dialogs.Click(f, "OK")
                         End If
                     End Sub
        MainWindowTests.WithMainWindow(Sub(main, d)
                                           main.InteractiveControl.CurrentFile("PLATE.cnc")
                                           main.MenuItemTwentyThird.PerformClick()
                                           Run("plug", name)
                                           Try
                                               main.MenuItemTwentyThird.PerformClick()
                                               main.ExplorerTree.SelectPath = Path.Combine(root, "sub")
                                               main.MenuItemFifteenth.PerformClick()
                                               Assert.Equal(File.ReadAllText(Path.Combine(root, "PLATE.cnc")), File.ReadAllText("/media/" & name & "/PLATE.cnc"))
                                               Assert.True(File.Exists("/media/" & name & "/sub/BOLT.cnc"))
                                           Finally
                                               Run("unplug", name)
                                           End Try
                                       End Sub, answer)
        ' Without a removable drive the list is empty and Copy is off; the drive shows as Mono names it.
        Assert.Equal({":False", "/media/" & name & " [/media/" & name & "]:True", "/media/" & name & " [/media/" & name & "]:True"}, drives)
    End Sub
End Class
