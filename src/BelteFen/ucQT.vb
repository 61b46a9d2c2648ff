''' <summary>
''' Shows the change-password form as a modal dialog, or logs out by starting a new instance of
''' BelteFen.exe and closing this one.
''' </summary>
Public Class ucQT

    Private Sub btnChangPWD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangPWD.Click
        Dim frmChangePWD As New frmChangePassword
        frmChangePWD.StartPosition = FormStartPosition.CenterParent
        frmChangePWD.ShowDialog()
        ' ShowDialog returns only once the form closes, so it can be disposed right away.
        frmChangePWD.Dispose()
    End Sub

    Private Sub btnLogout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogout.Click
        ' A fresh copy starts before Exit ends this one.
        Call System.Diagnostics.Process.Start(Application.StartupPath & "\" & "BelteFen.exe")
        Call Application.Exit()
    End Sub

End Class
