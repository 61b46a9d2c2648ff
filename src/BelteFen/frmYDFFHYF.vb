Imports System.Data.SqlClient

''' <summary>
''' 代收运费结算 (the panel's 原货返回代收运费): this branch's waybills whose goods came back to the
''' sender (HWState=2) with a COD freight that was never collected. The ticked ones are settled
''' with the sender: HKFState=1 and HKFFDate, as a COD payout closes a waybill.
''' </summary>
Public Class frmYDFFHYF

    ''' <summary>
    ''' Counts the ticked rows and sums their COD freight from column 8, the text getData wrote with
    ''' strNumber; e.g. two ticked rows showing 12.5 and 30 give 2 and 42.5. btnSave reads the count
    ''' back from txtPiaoshu, so this has to run after every change to the ticks.
    ''' </summary>
    Private Sub ShowTJ()
        Dim n As Integer = 0
        Dim sumDSYF As Single = 0
        For Each r As DataGridViewRow In dgView.Rows
            If CBool(r.Cells(0).Value) Then
                n += 1
                sumDSYF += Single.Parse(r.Cells(8).Value.ToString)
            End If
        Next
        txtPiaoshu.Text = n.ToString
        txtDSYF.Text = strNumber(sumDSYF, 1)
    End Sub

    Private Sub getData()
        Dim dt As DataTable
        dgView.Rows.Clear()
        Try
            ' Only goods returned to the sender (HWState=2) whose freight is still unpaid (DSYF>0,
            ' HKFState=0) are listed. CurrentLtdNo falls back to an empty string because a
            ' SqlParameter whose value is Nothing is not sent at all.
            dt = New DBClass().getTable("Select YDNo,LNo,AttachID,shoulitime,DZText,tyUnitName,shUnitName,DSYF,DSFType,YDNote From dbo.YDT_YDFTable " & _
                                        "Where sLtdNo=@sLtdNo And HWState=2 And DSYF>0 And HKFState=0 Order By shoulitime,YDNo,LNo", _
                                        New SqlParameter("@sLtdNo", If(CurrentLtdNo, "")))
            For i As Integer = 0 To dt.Rows.Count - 1
                With dt.Rows(i)
                    ' Every row starts ticked (column 0 True). Columns 1 and 2 carry YDNo and LNo,
                    ' which btnSave uses as the key of each update.
                    dgView.Rows.Add(True, .Item("YDNo"), .Item("LNo"), .Item("AttachID"), ToShortDate(.Item("shoulitime")), .Item("DZText"), .Item("tyUnitName"), .Item("shUnitName"), strNumber(.Item("DSYF"), 1), If(CShort(.Item("DSFType")) = 1, "已返", ""), .Item("YDNote"))
                End With
            Next
        Catch ex As Exception
            MsgBox("加载数据错误:" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
        ' Runs after the catch too, so the totals match the grid even when loading failed and the
        ' grid is empty.
        ShowTJ()
    End Sub

    Private Sub frmYDFFHYF_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtPiaoshu.ReadOnly = True
        txtDSYF.ReadOnly = True
        getData()
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        getData()
    End Sub

    Private Sub dgView_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgView.CellEndEdit
        ' Only the tick column changes the totals, so other edits skip the recount.
        If e.ColumnIndex = 0 Then ShowTJ()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' The count is the one ShowTJ last wrote, not a fresh scan of the grid.
        If txtPiaoshu.Text = "0" Then
            MsgBox("请选择运单!", MsgBoxStyle.Information, "提示")
            Exit Sub
        End If
        Using conn As New SqlConnection(GetConnString())
            conn.Open()
            ' All ticked waybills settle in one transaction, so either every one is marked or none
            ' is.
            Dim trans As SqlTransaction = conn.BeginTransaction()
            Try
                ' HWState=2 And HKFState=0 in the Where clause make a row that was settled
                ' elsewhere since loading match nothing. The count check below turns that into a
                ' rollback of the whole batch.
                Dim cmd As New SqlCommand("Update dbo.YDT_YDFTable Set HKFState=1,HKFFDate=@HKFFDate Where sLtdNo=@sLtdNo And YDNo=@YDNo And LNo=@LNo And HWState=2 And HKFState=0", conn, trans)
                cmd.Parameters.AddWithValue("@HKFFDate", Now)
                cmd.Parameters.AddWithValue("@sLtdNo", If(CurrentLtdNo, ""))
                ' @YDNo and @LNo are declared once and refilled for each row, so the same command
                ' serves every waybill.
                cmd.Parameters.Add("@YDNo", SqlDbType.VarChar, 30)
                cmd.Parameters.Add("@LNo", SqlDbType.SmallInt)
                For Each r As DataGridViewRow In dgView.Rows
                    If CBool(r.Cells(0).Value) Then
                        cmd.Parameters("@YDNo").Value = r.Cells(1).Value.ToString
                        cmd.Parameters("@LNo").Value = CShort(r.Cells(2).Value)
                        ' Anything but exactly one changed row means the key no longer matches an
                        ' open waybill, and the updates already done in this batch are rolled back
                        ' with it.
                        If cmd.ExecuteNonQuery() <> 1 Then
                            trans.Rollback()
                            MsgBox("结算失败!运单" & r.Cells(1).Value.ToString & "已结算", MsgBoxStyle.Information, "提示")
                            Exit Sub
                        End If
                    End If
                Next
                trans.Commit()
            Catch ex As Exception
                trans.Rollback()
                MsgBox("结算失败:" & ex.Message, MsgBoxStyle.Information, "提示")
                Exit Sub
            End Try
        End Using
        MsgBox("结算成功!", MsgBoxStyle.Information, "提示")
        ' Reloads so that the settled waybills drop out of the list and the totals restart.
        getData()
    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Me.Close()
    End Sub
End Class
