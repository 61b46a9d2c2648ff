' Lets the user change the freight charges of one dbo.YDT_DHTable record, identified by the
' current company number, mYDNo and mLNo. The caller must set the public fields before the form
' loads, because Load copies them into the text boxes. Button1 asks for confirmation, checks the
' input and runs one UPDATE. It sets DialogResult to OK only when that UPDATE changes exactly one
' row.
Imports BelteFen.NetModule

Public Class frmDHChangeAddr
    Public mAttachID As String
    Public mYDNo As String
    Public mLNo As Int16
    Public mOldCity As String
    Public mOldYF As Single
    Public mOldDSYF As Single

    ''' <summary>
    ''' The new freight starts at "0.0", so saving without editing it leaves TFYF unchanged. The new
    ''' DSYF starts at the old value, and the identity and city boxes are locked.
    ''' </summary>
    Private Sub InitControl()
        Me.txtAttachID.Text = mAttachID
        Me.txtYDNo.Text = mYDNo
        Me.txtOldCity.Text = mOldCity
        Me.txtNewCity.Text = CurrentCity
        Me.txtOldYF.Text = mOldYF.ToString
        Me.txtNewYF.Text = "0.0"
        Me.txtNewDSYF.Text = mOldDSYF.ToString
        Me.txtAttachID.ReadOnly = True
        Me.txtYDNo.ReadOnly = True
        Me.txtOldCity.ReadOnly = True
        Me.txtNewCity.ReadOnly = True
        Me.txtAttachID.BackColor = Color.White
        Me.txtYDNo.BackColor = Color.White
        Me.txtOldCity.BackColor = Color.White
        Me.txtNewCity.BackColor = Color.White
    End Sub
    Private Sub frmDHChangeAddr_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitControl()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        If MsgBox("确实要更改吗?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "提示") = MsgBoxResult.No Then Exit Sub

        ' Only the DSYF box is checked here. A non-numeric new freight makes Single.Parse throw,
        ' and the Catch below reports that as a failure.
        If Not IsNumeric(Me.txtNewDSYF.Text.Trim) Then
            MsgBox("请输入新代收运费!", MsgBoxStyle.Information, "提示")
            Me.txtNewDSYF.Focus()
            Exit Sub
        End If

        Dim db As New DBClass
        Dim d As Integer = 0
        Try
            Dim mSql As String
            ' For example, "12.5" updates both TFYF and DSYF, while "0.0" or a negative value
            ' updates DSYF alone. Both branches reset YdState to 1 and HWState to 0.
            If Single.Parse(Me.txtNewYF.Text.Trim) > 0 Then
                mSql = "Update dbo.YDT_DHTable Set TFYF=" & Single.Parse(Me.txtNewYF.Text.Trim) & _
                        ",DSYF=" & Single.Parse(Me.txtNewDSYF.Text.Trim) & _
                        ",YdState=1,HWState=0 " & _
                        "Where sLtdNo='" & Replace(CurrentLtdNo, "'", "''") & "' And YDNo='" & Replace(mYDNo, "'", "''") & "' And LNo=" & mLNo
            Else
                mSql = "Update dbo.YDT_DHTable Set DSYF=" & Single.Parse(Me.txtNewDSYF.Text.Trim) & ", " & _
                       "YdState=1,HWState=0 " & _
                       "Where sLtdNo='" & Replace(CurrentLtdNo, "'", "''") & "' And YDNo='" & Replace(mYDNo, "'", "''") & "' And LNo=" & mLNo
            End If
            d = db.ExecuteSql(mSql)
            ' If no row matches, the change is reported as failed and DialogResult stays unset.
            If d = 1 Then
                MsgBox("修改成功!", MsgBoxStyle.Information, "提示")
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                MsgBox("修改失败!", MsgBoxStyle.Information, "提示")
            End If
        Catch ex As Exception
            MsgBox("修改失败!" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try

    End Sub
End Class
