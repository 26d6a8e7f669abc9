' An about dialog that shows the running executable's file version and closes when OK is clicked.
Namespace RaldeFen
Public Class frmAbout

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        Me.Close()
    End Sub

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The version comes from the executable file's version resource, not the assembly version
        ' attribute.
        Dim fvi As FileVersionInfo = FileVersionInfo.GetVersionInfo(Application.ExecutablePath)
        VersionLabel.Text = StringResolver.jy(1285868510) & fvi.FileVersion

    End Sub
End Class
End Namespace
