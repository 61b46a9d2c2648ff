Imports System.Data.SqlClient
''' <summary>
''' 提货业务受理: arrived waybills still in stock (HWState 0) found by number or goods number; the
''' consignee pays the collect freight and the cash on delivery, and the waybill is marked picked up
''' (HWState 1, THDate). Collected money is reported back on the sender's waybill (HKState 1 with the
''' amounts, and a YDT_HKQSDTable row for the payout review).
''' </summary>
Public Class frmTihuo

    ''' <summary>
    ''' Val reads the leading numeric part of the cell text, so an empty or Nothing cell gives 0
    ''' instead of throwing.
    ''' </summary>
    Private Function cellNum(ByVal uRow As DataGridViewRow, ByVal uCol As Integer) As Single
        Return CSng(Val(Convert.ToString(uRow.Cells(uCol).Value)))
    End Function

    ''' <summary>
    ''' Columns 11 to 13 hold TFYF, DSYF and DaishouHK as btnSearch lays them out. For example, 10 +
    ''' 5 + 200 shows a total of 215.0. With no current row, all four boxes show zero.
    ''' </summary>
    Private Sub ShowHJ()
        Dim TFYF, DSYF, DSHK As Single
        If Not dgView.CurrentRow Is Nothing Then
            TFYF = cellNum(dgView.CurrentRow, 11)
            DSYF = cellNum(dgView.CurrentRow, 12)
            DSHK = cellNum(dgView.CurrentRow, 13)
        End If
        txtTFYF.Text = strNumber(TFYF, 1)
        txtDSYF.Text = strNumber(DSYF, 1)
        txtDSHK.Text = strNumber(DSHK, 1)
        txtHJ.Text = strNumber(TFYF + DSYF + DSHK, 1)
    End Sub

    Private Sub frmTihuo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The boxes are read-only and only display the amounts. The background is set to white
        ' again.
        For Each t As TextBox In New TextBox() {txtTFYF, txtDSYF, txtDSHK, txtHJ}
            t.ReadOnly = True
            t.BackColor = Color.White
        Next
        ShowHJ()
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        dgView.Rows.Clear()
        If txtNo.Text.Trim.Length = 0 Then
            MsgBox("请输入运单号或货号!", MsgBoxStyle.Information, "提示")
            txtNo.Focus()
            Exit Sub
        End If
        Try
            ' Only rows still in stock (HWState=0) are returned. If the typed text matches several
            ' rows by waybill number or goods number, all of them are listed.
            Dim myDt As DataTable = New DBClass().getTable("Select * From dbo.YDT_DHTable Where sLtdNo=@sLtdNo And (YDNo=@No Or AttachID=@No) And HWState=0", _
                New SqlParameter("@sLtdNo", If(CurrentLtdNo, "")), New SqlParameter("@No", txtNo.Text.Trim))
            For i As Integer = 0 To myDt.Rows.Count - 1
                With myDt.Rows(i)
                    dgView.Rows.Add(.Item("YDNo"), .Item("LNo"), .Item("AttachID"), .Item("InNo"), ToShortDate(.Item("shoulitime")), .Item("tyUnitName"), _
                        .Item("shUnitName"), .Item("shUnitTel"), .Item("GoodsName"), .Item("Jianshu"), strYFWay(.Item("YFWay")), _
                        strNumber(.Item("TFYF")), strNumber(.Item("DSYF")), strNumber(.Item("DaishouHK")), .Item("SourceLtdNo"))
                End With
            Next
            If myDt.Rows.Count = 0 Then MsgBox("没有找到该运单!", MsgBoxStyle.Information, "提示")
        Catch ex As Exception
            MsgBox("查询错误:" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
        ' The totals are recomputed after the grid is rebuilt, which zeroes them when nothing was
        ' found.
        ShowHJ()
    End Sub

    Private Sub dgView_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgView.SelectionChanged
        ShowHJ()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If dgView.CurrentRow Is Nothing Then
            MsgBox("请先查询要提货的运单!", MsgBoxStyle.Information, "提示")
            Exit Sub
        End If
        ' The totals are recomputed so that the confirmation shows the amounts of the row actually
        ' being processed.
        ShowHJ()
        If MsgBox("应收合计:" & txtHJ.Text & "元,确认提货吗?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "提示") = MsgBoxResult.No Then Exit Sub

        Dim uRow As DataGridViewRow = dgView.CurrentRow
        ' Only the collected freight and the cash on delivery are reported back to the sender's
        ' waybill. The collect freight in column 11 is not written anywhere.
        Dim DSYF As Single = cellNum(uRow, 12)
        Dim DSHK As Single = cellNum(uRow, 13)
        Using myConn As New SqlConnection(GetConnString())
            myConn.Open()
            ' All three statements share one transaction, so the pickup and the report back are
            ' saved or undone together.
            Dim myTran As SqlTransaction = myConn.BeginTransaction
            Dim myCommand As New SqlCommand("", myConn, myTran)
            With myCommand.Parameters
                .AddWithValue("@CurLtdNo", If(CurrentLtdNo, ""))
                .AddWithValue("@SourceLtdNo", uRow.Cells(14).Value.ToString)
                .AddWithValue("@YDNo", uRow.Cells(0).Value.ToString)
                .AddWithValue("@LNo", CShort(uRow.Cells(1).Value))
                .AddWithValue("@THDate", Now)
                ' HKState becomes 1 only when there is money to pass back. It is written to both
                ' tables.
                .AddWithValue("@HKState", CShort(If(DSYF + DSHK > 0, 1, 0)))
                .AddWithValue("@DSYF", DSYF)
                .AddWithValue("@DSHK", DSHK)
            End With
            Try
                ' The HWState=0 condition stops a waybill from being picked up twice. If the row
                ' has already changed, zero rows are updated and the transaction is rolled back
                ' before anything else is written.
                myCommand.CommandText = "Update dbo.YDT_DHTable Set HWState=1,THDate=@THDate,HKState=@HKState" & _
                    " Where sLtdNo=@CurLtdNo And YDNo=@YDNo And LNo=@LNo And HWState=0"
                If myCommand.ExecuteNonQuery() <> 1 Then
                    myTran.Rollback()
                    MsgBox("提货失败!该运单已提货", MsgBoxStyle.Information, "提示")
                    Exit Sub
                End If
                ' The sender's copy of the waybill is found through the source branch taken from
                ' column 14.
                myCommand.CommandText = "Update dbo.YDT_YDFTable Set HWState=1,THDate=@THDate,HKState=@HKState,ssDSYF=@DSYF,ssDaishouHK=@DSHK" & _
                    " Where sLtdNo=@SourceLtdNo And YDNo=@YDNo And LNo=@LNo"
                ' The review row is inserted only when exactly one sender row was updated and some
                ' money was collected.
                If myCommand.ExecuteNonQuery() = 1 AndAlso DSYF + DSHK > 0 Then
                    myCommand.CommandText = "Insert Into dbo.YDT_HKQSDTable(sLtdNo,YDNo,LNo,IsPass,AddedDate) values(@SourceLtdNo,@YDNo,@LNo,0,@THDate)"
                    myCommand.ExecuteNonQuery()
                End If
                ' The grid row is removed only after the commit succeeds, so a failed pickup stays
                ' on screen.
                myTran.Commit()
                dgView.Rows.Remove(uRow)
                MsgBox("提货成功!", MsgBoxStyle.Information, "提示")
            Catch ex As Exception
                ' Any database error undoes all three statements together.
                myTran.Rollback()
                MsgBox("提货失败:" & ex.Message, MsgBoxStyle.Information, "提示")
            End Try
        End Using
        ' The totals are recomputed for whichever row is current after the removal or the failure.
        ShowHJ()
    End Sub
End Class
