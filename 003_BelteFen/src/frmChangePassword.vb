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
        Dim conn As New SqlConnection(YDTCommon.GetConnString())
        Dim cmd As New SqlCommand("update dbo.YDT_Users set UPassword=@NewPWD where UserNo=@UserNo and UPassword=@OldPWD", conn)
        cmd.Parameters.AddWithValue("@NewPWD", txtNewPWD.Text)
        cmd.Parameters.AddWithValue("@UserNo", CurrentUserNo)
        cmd.Parameters.AddWithValue("@OldPWD", txtOldPWD.Text)
        Try
            conn.Open()
            If cmd.ExecuteNonQuery() = 0 Then
                MsgBox("原密码错误!", MsgBoxStyle.Exclamation, "提示")
                Return
            End If
        Finally
            conn.Close()
        End Try
        MsgBox("密码修改成功!", MsgBoxStyle.Information, "提示")
        Me.Close()
    End Sub

End Class
