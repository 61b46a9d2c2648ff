''' <summary>
''' The program's MDI main window: every panel and menu item opens its screens as children here.
''' </summary>
Public Class frmMain

    Private Sub tsmExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmExit.Click
        Me.Close()
    End Sub

End Class
