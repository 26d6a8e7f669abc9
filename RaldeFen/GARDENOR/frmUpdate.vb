' Closes the update notice and, when the don't-show box is ticked, first stores a true flag under
' updates.rss/update1 in Settings.
Namespace GARDENOR
Public Class frmUpdate

    Public Settings As cSettings

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        If chkDontShow.Checked = True Then

            'Aktuelle Version unterdrücken
            Settings.WriteBool("updates.rss", "update1", True)
        End If

        Me.Close()
    End Sub

End Class
End Namespace
