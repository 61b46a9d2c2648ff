''' <summary>
''' The login the program starts with and the password change of ucQT, against the seeded database.
''' </summary>
Public Class LoginTests

    ''' <summary>
    ''' Each call uses a new form. "OK" is appended when the form ends with DialogResult OK, so a
    ''' success and the messages compare as one list.
    ''' </summary>
    Private Shared Function LoginAs(ByVal userNo As String, ByVal password As String) As List(Of String)
        Dim f As New frmLogin
        f.Show()
        f.txtUserNo.Text = userNo
        f.txtPassword.Text = password
        Dim shown As List(Of String) = Dialogs.Run(Sub() f.btnOK.PerformClick())
        If f.DialogResult = DialogResult.OK Then shown.Add("OK")
        f.Close()
        Return shown
    End Function

    <Fact>
    Public Sub LoginFillsTheCurrentUserAndRefusesAWrongPassword()
        ' A blank password is refused before the credentials are checked.
        Assert.Equal({"请输入用户名和密码!"}, LoginAs("admin", ""))
        Assert.Equal({"用户名或密码错误!"}, LoginAs("admin", "wrong"))
        Assert.Equal({"OK"}, LoginAs("admin", "admin"))
        ' A successful login fills the program-wide current user, branch, branch ID and year.
        Assert.Equal("admin", CurrentUserNo)
        Assert.Equal("0001", CurrentLtdNo)
        Assert.Equal(1, CurrentLtdID)
        Assert.Equal(Now.Year, CurrentYear)
    End Sub

    ''' <summary>
    ''' The change applies to whichever user LoginAs logged in last.
    ''' </summary>
    Private Shared Function ChangePassword(ByVal oldPwd As String, ByVal newPwd As String, ByVal newPwd2 As String) As List(Of String)
        Dim f As New frmChangePassword
        f.Show()
        f.txtOldPWD.Text = oldPwd
        f.txtNewPWD.Text = newPwd
        f.txtNewPWD2.Text = newPwd2
        Dim shown As List(Of String) = Dialogs.Run(Sub() f.btnSave.PerformClick())
        f.Close()
        Return shown
    End Function

    <Fact>
    Public Sub ChangePasswordRefusesAWrongOldPasswordOrAMismatchAndSavesTheNewOne()
        Dim db As New DBClass
        ' Deleting the user first lets a run that stopped halfway be repeated.
        db.ExecuteSql("delete from dbo.YDT_Users where UserNo='pwtest'")
        db.ExecuteSql("insert into dbo.YDT_Users(UserNo,UserName,UPassword,LtdNo,UType) values('pwtest','pwtest','pw1','0001',1)")
        LoginAs("pwtest", "pw1")
        Assert.Equal({"原密码错误!"}, ChangePassword("wrong", "pw2", "pw2"))
        Assert.Equal({"两次输入的新密码不一致!"}, ChangePassword("pw1", "pw2", "pw3"))
        Assert.Equal({"密码修改成功!"}, ChangePassword("pw1", "pw2", "pw2"))
        ' After the change the old password no longer logs in.
        Assert.Equal({"用户名或密码错误!"}, LoginAs("pwtest", "pw1"))
        Assert.Equal({"OK"}, LoginAs("pwtest", "pw2"))
    End Sub

End Class
