''' <summary>
''' Opens the backup window from two menu items; the new-year item first shows and enables Button1
''' and shows Button4, leaving it disabled.
''' </summary>
Public Class MainMenu

    Private Sub BackupMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackupMenu.Click
        backup.Show()
    End Sub

    Private Sub NewYearMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewYearMenu.Click
        backup.Button1.Visible = True
        backup.Button1.Enabled = True
        backup.Button4.Visible = True
        backup.Show()
    End Sub
End Class
