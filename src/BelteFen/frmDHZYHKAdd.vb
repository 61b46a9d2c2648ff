Imports System.Data.SqlClient
''' <summary>
''' 录入转运回款: a partner's payment for waybills sent on to it (IsZY 1, EndLtdNo), each picked in
''' frmDHZYHKAddDialog. Saving writes the YDT_ZYHKHTable row and marks the waybills collected
''' (HKState 1, HKUPNo = HKNo). 回付运费 is the collect freight (TFYF) the partner hands back.
''' </summary>
Public Class frmDHZYHKAdd

    ''' <summary>
    ''' ShowHJ recomputes every total from the grid. It runs after Load, add and delete, so the
    ''' boxes always match the listed rows. Cells 4, 5 and 6 are DaishouHK, DSYF and TFYF, in the
    ''' order btnAdd adds them. The amount 回款金额 is the sum of all three; for example 100 + 20 + 30
    ''' gives 150.0.
    ''' </summary>
    Private Sub ShowHJ()
        Dim DSHK, DSYF, HFJE As Single
        For Each r As DataGridViewRow In dgView.Rows
            DSHK += CSng(r.Cells(4).Value)
            DSYF += CSng(r.Cells(5).Value)
            HFJE += CSng(r.Cells(6).Value)
        Next
        txtPiaoshu.Text = dgView.Rows.Count.ToString
        txtDSHK.Text = strNumber(DSHK, 1)
        txtDSYF.Text = strNumber(DSYF, 1)
        txtHFJE.Text = strNumber(HFJE, 1)
        txtHKJE.Text = strNumber(DSHK + DSYF + HFJE, 1)
    End Sub

    Private Sub frmDHZYHKAdd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim objData As New DBClass
            objData.chhzGroups(CurrentLtdNo, cboEndLtd)
            ' Whatever ends up in txtHKNo is stored as the header's HKNo and written into every
            ' waybill's HKUPNo on save.
            txtHKNo.Text = objData.getTopZYHKNo(CurrentLtdNo)
        Catch ex As Exception
            MsgBox("初始化数据错误:" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
        txtEDName.Text = CurrentUserName
        ShowHJ()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Index 0 of cboEndLtd counts as no partner chosen, so any index below 1 is rejected.
        If cboEndLtd.SelectedIndex < 1 Then
            MsgBox("请选择转运单位!", MsgBoxStyle.Information, "提示")
            Exit Sub
        End If
        Dim dt As DataTable
        Try
            ' Column order is what frmDHZYHKAddDialog reads: 9 note, 10 state text, 11 HKState, 12 LNo.
            dt = New DBClass().getTable("Select AttachID,YDNo,shoulitime,shUnitName,shUnitTel,DaishouHK,DSYF,TFYF,YFWay,YDNote," & _
                "Case When HKState=0 Then '未回款' Else '已回款' End As HKText,HKState,LNo From dbo.YDT_DHTable" & _
                " Where sLtdNo=@sLtdNo And IsZY=1 And EndLtdNo=@EndLtdNo Order By YDNo,LNo", _
                New SqlParameter("@sLtdNo", If(CurrentLtdNo, "")), New SqlParameter("@EndLtdNo", cboEndLtd.SelectedValue.ToString))
        Catch ex As Exception
            MsgBox("查询错误:" & ex.Message, MsgBoxStyle.Information, "提示")
            Exit Sub
        End Try
        If dt.Rows.Count = 0 Then
            MsgBox("该单位没有转运的运单!", MsgBoxStyle.Information, "提示")
            Exit Sub
        End If
        Dim frm As New frmDHZYHKAddDialog
        frm.myDTList = dt
        frm.StartPosition = FormStartPosition.CenterParent
        If frm.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        ' myXH, returned by the dialog, is used as a row index into the same DataTable that was
        ' handed to it.
        Dim r As DataRow = dt.Rows(frm.myXH)
        ' Rows are matched on YDNo (cell 1) and LNo (cell 2). This keeps one waybill part from
        ' being added, and totalled, twice.
        For Each g As DataGridViewRow In dgView.Rows
            If g.Cells(1).Value.ToString = r("YDNo").ToString AndAlso CShort(g.Cells(2).Value) = CShort(r("LNo")) Then
                MsgBox("该运单已添加!", MsgBoxStyle.Information, "提示")
                Exit Sub
            End If
        Next
        ' The cell order here is 0 AttachID, 1 YDNo, 2 LNo, 3 shUnitName, 4 DaishouHK, 5 DSYF, 6
        ' TFYF. ShowHJ and btnSave read the cells by these positions.
        dgView.Rows.Add(r("AttachID"), r("YDNo"), r("LNo"), r("shUnitName"), r("DaishouHK"), r("DSYF"), r("TFYF"))
        ShowHJ()
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        If dgView.CurrentRow Is Nothing Then Exit Sub
        dgView.Rows.Remove(dgView.CurrentRow)
        ShowHJ()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If dgView.Rows.Count = 0 Then
            MsgBox("请添加回款的运单!", MsgBoxStyle.Information, "提示")
            Exit Sub
        End If
        ' The header insert and every waybill update run in one transaction. Either the payment
        ' record and all its markings are stored, or none of them are.
        Using myConn As New SqlConnection(GetConnString())
            myConn.Open()
            Dim myTran As SqlTransaction = myConn.BeginTransaction
            Dim myCommand As New SqlCommand("Insert Into dbo.YDT_ZYHKHTable(sLtdNo,HKNo,LRRQ,sumPiaoshu,sumDSHK,sumDSYF,sumHFJE,HKJE,EDName,HNote)" & _
                " values(@sLtdNo,@HKNo,@LRRQ,@sumPiaoshu,@sumDSHK,@sumDSYF,@sumHFJE,@HKJE,@EDName,@HNote)", myConn, myTran)
            With myCommand.Parameters
                .AddWithValue("@sLtdNo", If(CurrentLtdNo, ""))
                .AddWithValue("@HKNo", txtHKNo.Text.Trim)
                .AddWithValue("@LRRQ", dtpLRRQ.Value)
                .AddWithValue("@sumPiaoshu", dgView.Rows.Count)
                ' The sums are parsed back from the boxes that ShowHJ filled with strNumber, so
                ' the header stores exactly the totals on screen.
                .AddWithValue("@sumDSHK", Single.Parse(txtDSHK.Text))
                .AddWithValue("@sumDSYF", Single.Parse(txtDSYF.Text))
                .AddWithValue("@sumHFJE", Single.Parse(txtHFJE.Text))
                .AddWithValue("@HKJE", Single.Parse(txtHKJE.Text))
                .AddWithValue("@EDName", txtEDName.Text.Trim)
                .AddWithValue("@HNote", txtHNote.Text.Trim)
                ' @YDNo and @LNo are added up front with placeholder values, which the insert does
                ' not use. The same command is then reused for the updates: @sLtdNo, @HKNo and
                ' @LRRQ carry over, and only these two are reset for each row.
                .AddWithValue("@YDNo", "")
                .AddWithValue("@LNo", CShort(0))
            End With
            Try
                myCommand.ExecuteNonQuery()
                ' HKState=0 makes the update match no row for a waybill that is already collected
                ' or no longer present. The affected count is then 0, and the check below rolls
                ' back the whole save, header included.
                myCommand.CommandText = "Update dbo.YDT_DHTable Set HKState=1,HKUPNo=@HKNo,HKUPTime=@LRRQ Where sLtdNo=@sLtdNo And YDNo=@YDNo And LNo=@LNo And HKState=0"
                For Each r As DataGridViewRow In dgView.Rows
                    myCommand.Parameters("@YDNo").Value = r.Cells(1).Value.ToString
                    myCommand.Parameters("@LNo").Value = CShort(r.Cells(2).Value)
                    If myCommand.ExecuteNonQuery() <> 1 Then
                        myTran.Rollback()
                        MsgBox("保存失败!" & r.Cells(1).Value.ToString, MsgBoxStyle.Information, "提示")
                        Exit Sub
                    End If
                Next
                myTran.Commit()
                MsgBox("保存成功!", MsgBoxStyle.Information, "提示")
                ' Setting DialogResult closes a form shown with ShowDialog and returns OK to the
                ' caller. After a failed save the form stays open with its rows.
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Catch ex As Exception
                myTran.Rollback()
                MsgBox("保存失败:" & ex.Message, MsgBoxStyle.Information, "提示")
            End Try
        End Using
    End Sub
End Class
