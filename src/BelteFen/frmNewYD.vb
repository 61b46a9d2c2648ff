Imports System.Data.SqlClient

''' <summary>
''' 最新运单: the number the branch's next waybill gets and the current user's latest waybill.
''' </summary>
Public Class frmNewYD

    ''' <summary>
    ''' The new number and the latest waybill are loaded in one Try, so if getTopYDNo throws, the
    ''' latest-waybill query is skipped too and one generic message appears.
    ''' </summary>
    Private Sub frmNewYD_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim mDb As New DBClass
        Dim mDT As DataTable
        Try
            lblYDNo.Text = mDb.getTopYDNo(CurrentLtdNo, CurrentUserNo)
            ' Top 1 with AddedDate descending picks this user's most recently added waybill in
            ' this branch. A null CurrentLtdNo or CurrentUserNo is sent as an empty string.
            mDT = mDb.getTable("Select Top 1 YDNo,AttachID,DZText,shUnitName From dbo.YDT_YDFTable Where sLtdNo=@sLtdNo And UserNo=@UserNo Order By AddedDate Desc", _
                New SqlParameter("@sLtdNo", If(CurrentLtdNo, "")), New SqlParameter("@UserNo", If(CurrentUserNo, "")))
            ' With no earlier waybill, lblLastYD keeps whatever text it already had.
            If mDT.Rows.Count > 0 Then
                lblLastYD.Text = mDT.Rows(0)("YDNo") & "  " & mDT.Rows(0)("AttachID") & "  " & mDT.Rows(0)("DZText") & "  " & mDT.Rows(0)("shUnitName")
            End If
        Catch ex As Exception
            MsgBox("加载数据错误!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
