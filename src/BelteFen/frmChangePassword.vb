Imports System.Data.SqlClient

''' <summary>
''' Changes the logged-in user's password in dbo.YDT_Users: the old password must match and the new
''' one must be typed twice alike.
''' </summary>
Public Class frmChangePassword

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If txtNewPWD.Text = "" Or txtNewPWD.Text <> txtNewPWD2.Text Then
            MsgBox("两次输入的新密码不一致!", MsgBoxStyle.Exclamation, "提示")
            Return
        End If
        If New DBClass().ExecuteSql("update dbo.YDT_Users set UPassword=@NewPWD where UserNo=@UserNo and UPassword=@OldPWD", _
            New SqlParameter("@NewPWD", txtNewPWD.Text), New SqlParameter("@UserNo", CurrentUserNo), New SqlParameter("@OldPWD", txtOldPWD.Text)) = 0 Then
            MsgBox("原密码错误!", MsgBoxStyle.Exclamation, "提示")
            Return
        End If
        MsgBox("密码修改成功!", MsgBoxStyle.Information, "提示")
        Me.Close()
    End Sub

End Class
