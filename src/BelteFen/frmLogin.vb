Imports System.Data.SqlClient

''' <summary>
''' The login the program begins with. The user's row in dbo.YDT_Users and the company's row in
''' dbo.YDT_LtdGroups fill NetModule's Current* fields.
''' </summary>
Public Class frmLogin

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Both fields must be filled. The user number is trimmed, but the password is used exactly
        ' as typed.
        If txtUserNo.Text.Trim = "" Or txtPassword.Text = "" Then
            MsgBox("请输入用户名和密码!", MsgBoxStyle.Information, "提示")
            Return
        End If
        If Login(txtUserNo.Text.Trim, txtPassword.Text) Then
            ' Setting DialogResult closes this modal dialog, and frmMain's ShowDialog call then
            ' sees OK.
            Me.DialogResult = DialogResult.OK
        Else
            MsgBox("用户名或密码错误!", MsgBoxStyle.Exclamation, "提示")
            ' Only the password is cleared, so the user number stays for the next try.
            txtPassword.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Looks up the user by number and password, joined to the user's company. With no match it
    ''' returns False and leaves the Current* fields as they were; on a match it copies the first
    ''' row's user and company fields into them.
    ''' </summary>
    Public Shared Function Login(ByVal userNo As String, ByVal password As String) As Boolean
        ' The inner join drops a user whose LtdNo has no company row, so such a user cannot log
        ' in.
        Dim dt As DataTable = New DBClass().getTable("select u.UserNo,u.UserName,u.UType,u.QX1,u.QX2,l.* from dbo.YDT_Users u inner join dbo.YDT_LtdGroups l on l.LtdNo=u.LtdNo where u.UserNo=@UserNo and u.UPassword=@UPassword", _
            New SqlParameter("@UserNo", userNo), New SqlParameter("@UPassword", password))
        If dt.Rows.Count = 0 Then Return False
        Dim r As DataRow = dt.Rows(0)
        CurrentUserNo = r("UserNo").ToString
        CurrentUserName = r("UserName").ToString
        CurrentUType = CInt(r("UType"))
        CurrentQX1 = r("QX1").ToString
        CurrentQX2 = r("QX2").ToString
        CurrentLtdID = CInt(r("LtdID"))
        CurrentLtdNo = r("LtdNo").ToString
        CurrentParentLtdNo = r("ParentLtdNo").ToString
        CurrentLtdType = CShort(r("LtdType"))
        CurrentLtdName = r("LtdName").ToString
        CurrentLtdShortName = r("LtdShortName").ToString
        CurrentState = r("State").ToString
        CurrentCity = r("City").ToString
        CurrentCode = r("Code").ToString
        CurrentTel = r("Tel").ToString
        CurrentXieyi = r("Xieyi").ToString
        CurrentVersion = CShort(r("Version"))
        CurrentLen = CShort(r("Len"))
        CurrentLowYF = CSng(r("LowYF"))
        CurrentBJV = CSng(r("BJV"))
        PrintType = CShort(r("PrintType"))
        ' These date fields are fixed at login, so a login at 23:50 keeps that day's date after
        ' midnight.
        CurrentDay = Now.Date
        CurrentYear = CurrentDay.Year
        CurrentMonth = CurrentDay.Month
        CurrentDate = CurrentDay.Day
        Return True
    End Function

End Class
