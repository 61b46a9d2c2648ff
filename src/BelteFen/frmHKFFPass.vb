''' <summary>
''' 代收款发放复核: collected money not yet reviewed (YDT_HKQSDTable IsPass 0) is listed; the ticked
''' waybills are passed, and only then can frmHKFFBank or frmHKFFMen pay them out.
''' </summary>
Public Class frmHKFFPass

    ''' <summary>
    ''' Lists the branch's collected, unpaid waybills that have collected money and are still
    ''' unreviewed (IsPass 0), for both transfer and non-transfer consignors. Column 10 shows 是 for
    ''' IsZZ 1 and 否 otherwise.
    ''' </summary>
    Private Sub getSearch()
        Dim i As Integer
        dgView.Rows.Clear()
        Try
            Dim cmdText As String = "Select YD.YDNo,YD.LNo,YD.AttachID,YD.shoulitime,YD.DZText,YD.tyUnitName,YD.shUnitName,YD.ssDaishouHK,YD.ssDSYF,YD.IsZZ "
            cmdText += "From dbo.YDT_YDFTable YD JOIN dbo.YDT_HKQSDTable HK On YD.sLtdNo=HK.sLtdNo And YD.YDNo=HK.YDNo And YD.LNo=HK.LNo"
            cmdText += " Where YD.sLtdNo=@sLtdNo And (YD.ssDSYF>0 Or YD.ssDaishouHK>0) And YD.HKState=1 And YD.HKFState=0 And HK.IsPass=0 Order By YD.shoulitime"
            Dim dt As DataTable = New DBClass().getTable(cmdText, New SqlClient.SqlParameter("@sLtdNo", If(CurrentLtdNo, "")))
            For i = 0 To dt.Rows.Count - 1
                With dt.Rows(i)
                    dgView.Rows.Add(False, .Item("YDNo"), .Item("LNo"), .Item("AttachID"), ToShortDate(.Item("shoulitime")), .Item("DZText"), .Item("tyUnitName"), .Item("shUnitName"), hjNumber(.Item("ssDaishouHK"), 1), hjNumber(.Item("ssDSYF"), 1), If(CShort(.Item("IsZZ")) = 1, "是", "否"))
                End With
            Next
        Catch ex As Exception
            MsgBox("加载数据错误!" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub frmHKFFPass_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        getSearch()
    End Sub

    Private Sub btnPass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPass.Click
        Dim n As Integer = 0
        ' Commits a tick still being edited, so the loop sees it.
        dgView.EndEdit()
        Try
            Using sqlconn As New SqlClient.SqlConnection(GetConnString())
                sqlconn.Open()
                ' Because of IsPass=0 in the Where clause, a waybill already passed by another
                ' user matches no row and adds 0 to n.
                Dim sqlcmd As New SqlClient.SqlCommand("Update dbo.YDT_HKQSDTable Set IsPass=1 Where sLtdNo=@sLtdNo And YDNo=@YDNo And LNo=@LNo And IsPass=0", sqlconn)
                For Each row As DataGridViewRow In dgView.Rows
                    If CBool(row.Cells(0).Value) Then
                        sqlcmd.Parameters.Clear()
                        sqlcmd.Parameters.AddWithValue("@sLtdNo", If(CurrentLtdNo, ""))
                        sqlcmd.Parameters.AddWithValue("@YDNo", CStr(row.Cells(1).Value))
                        sqlcmd.Parameters.AddWithValue("@LNo", CInt(row.Cells(2).Value))
                        ' n counts the rows actually passed. With no transaction, each row is
                        ' committed on its own, so rows passed before an error stay passed,
                        ' although the grid is not reloaded on that path.
                        n += sqlcmd.ExecuteNonQuery()
                    End If
                Next
            End Using
        Catch ex As Exception
            MsgBox("复核失败:" & ex.Message, MsgBoxStyle.Information, "提示")
            Exit Sub
        End Try
        ' n is 0 both when nothing was ticked and when every ticked row had already been passed.
        If n = 0 Then
            MsgBox("请选择运单!", MsgBoxStyle.Information, "提示")
        Else
            MsgBox("复核成功!共" & n.ToString & "票", MsgBoxStyle.Information, "提示")
        End If
        ' The reload drops the rows just passed, since they no longer have IsPass 0.
        getSearch()
    End Sub

    Private Sub tsbSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSearch.Click
        getSearch()
    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Me.Close()
    End Sub
End Class
