Imports System.Data.SqlClient

''' <summary>
''' 到达货转运运费结算: the arrivals this branch sent on to a partner branch (IsZY=1, EndLtdNo) and
''' not yet settled. The partner collects the COD freight and keeps its transfer fee, so each waybill
''' leaves a difference 代收运费 - 中转费 owed to this branch; 保存结算 settles all the branch's
''' waybills listed (IsZYJS=1).
''' </summary>
Public Class frmDHZYYF

    ''' <summary>
    ''' ResetControl runs at the start of every getData. Switching to the placeholder partner, or a
    ''' failed query, therefore never leaves the previous partner's figures showing.
    ''' </summary>
    Private Sub ResetControl()
        dgView.Rows.Clear()
        txtPiaoshu.Text = "0"
        txtDSYF.Text = "0.0"
        txtZYF.Text = "0.0"
        txtCE.Text = "0.0"
    End Sub

    Private Sub getData()
        ResetControl()
        ' Index 0 means no partner, which leaves the form cleared.
        If cboEndLtd.SelectedIndex < 1 Then Exit Sub
        Dim dt As DataTable
        Dim sumDSYF, sumZYF As Single
        Try
            ' IsZYJS=0 restricts the list to waybills not yet settled, so waybills drop off once
            ' 保存结算 marks them.
            dt = New DBClass().getTable("Select YDNo,LNo,AttachID,shoulitime,DZText,shUnitName,YFWay,TFYF,DSYF,ZYF From dbo.YDT_DHTable " & _
                                        "Where sLtdNo=@sLtdNo And EndLtdNo=@EndLtdNo And IsZY=1 And IsZYJS=0 Order By shoulitime,YDNo,LNo", _
                                        New SqlParameter("@sLtdNo", If(CurrentLtdNo, "")), New SqlParameter("@EndLtdNo", cboEndLtd.SelectedValue.ToString))
            For i As Integer = 0 To dt.Rows.Count - 1
                With dt.Rows(i)
                    ' The last column is the row's difference DSYF − ZYF; for example DSYF 50 and
                    ' ZYF 12 show 38.0. txtCE is sumDSYF − sumZYF, which equals the sum of these
                    ' row differences.
                    dgView.Rows.Add(.Item("YDNo"), .Item("LNo"), .Item("AttachID"), ToShortDate(.Item("shoulitime")), .Item("DZText"), .Item("shUnitName"), strYFWay(.Item("YFWay")), strNumber(.Item("TFYF"), 1), strNumber(.Item("DSYF"), 1), strNumber(.Item("ZYF"), 1), strNumber(CSng(.Item("DSYF")) - CSng(.Item("ZYF")), 1))
                    sumDSYF += CSng(.Item("DSYF"))
                    sumZYF += CSng(.Item("ZYF"))
                End With
            Next
            ' The totals are set inside the Try. If the query fails, the zeros from ResetControl
            ' remain.
            txtPiaoshu.Text = dt.Rows.Count.ToString
            txtDSYF.Text = strNumber(sumDSYF, 1)
            txtZYF.Text = strNumber(sumZYF, 1)
            txtCE.Text = strNumber(sumDSYF - sumZYF, 1)
        Catch ex As Exception
            MsgBox("加载数据错误:" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub frmDHZYYF_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The total boxes are read-only, so only getData changes them.
        For Each t As TextBox In New TextBox() {txtPiaoshu, txtDSYF, txtZYF, txtCE}
            t.ReadOnly = True
        Next
        ' Errors while filling the partner list are swallowed here; the form simply opens with
        ' whatever the combo holds.
        Try
            Dim db As New DBClass
            db.chhzGroups(CurrentLtdNo, cboEndLtd)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Each change of partner reloads the list, and moving to index 0 just clears it.
    ''' </summary>
    Private Sub cboEndLtd_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboEndLtd.SelectedIndexChanged
        getData()
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        getData()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If cboEndLtd.SelectedIndex < 1 Then
            MsgBox("请选择转运单位!", MsgBoxStyle.Information, "提示")
            Exit Sub
        End If
        If dgView.Rows.Count = 0 Then Exit Sub

        Using conn As New SqlConnection(GetConnString())
            conn.Open()
            Dim trans As SqlTransaction = conn.BeginTransaction()
            Try
                ' The update also requires IsZY=1 And IsZYJS=0, so a row that is no longer
                ' transferred or is already settled affects 0 rows.
                Dim cmd As New SqlCommand("Update dbo.YDT_DHTable Set IsZYJS=1 Where sLtdNo=@sLtdNo And YDNo=@YDNo And LNo=@LNo And IsZY=1 And IsZYJS=0", conn, trans)
                cmd.Parameters.AddWithValue("@sLtdNo", If(CurrentLtdNo, ""))
                cmd.Parameters.Add("@YDNo", SqlDbType.VarChar, 30)
                cmd.Parameters.Add("@LNo", SqlDbType.SmallInt)
                ' Every row in the grid is settled; the user cannot settle only part of the list.
                For Each r As DataGridViewRow In dgView.Rows
                    cmd.Parameters("@YDNo").Value = r.Cells(0).Value.ToString
                    cmd.Parameters("@LNo").Value = CShort(r.Cells(1).Value)
                    ' A waybill settled meanwhile from another window makes the whole settlement fail.
                    If cmd.ExecuteNonQuery() <> 1 Then
                        trans.Rollback()
                        MsgBox("保存失败!运单" & r.Cells(0).Value.ToString & "已结算", MsgBoxStyle.Information, "提示")
                        Exit Sub
                    End If
                Next
                trans.Commit()
            Catch ex As Exception
                trans.Rollback()
                MsgBox("保存失败:" & ex.Message, MsgBoxStyle.Information, "提示")
                Exit Sub
            End Try
        End Using
        ' txtCE still holds the difference of the list just settled, because getData only runs
        ' after this message.
        MsgBox("保存成功!结算差额" & txtCE.Text, MsgBoxStyle.Information, "提示")
        getData()
    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Me.Close()
    End Sub
End Class
