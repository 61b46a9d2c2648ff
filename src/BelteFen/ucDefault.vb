''' <summary>
''' A user control whose Load handler does nothing.
''' </summary>
Public Class ucDefault

    Private Sub ucDefault_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub
End Class
