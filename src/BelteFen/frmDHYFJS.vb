''' <summary>
''' Settles freight for transfer manifests received from a partner unit and records the result.
''' Loading the form fills the partner list. Picking a partner, or clicking btngetData, fetches that
''' partner's commission rate into m_Bl and lists its unsettled manifests in dgZYData.
''' Double-clicking a manifest loads its waybills into dgView and calls ShowYFJS, which totals them
''' into the read-only text boxes. btnSave then parses those boxes back and, in one transaction,
''' marks the manifest settled and inserts the totals, so a manifest must be opened and totalled
''' before it can be saved.
''' </summary>
Public Class frmDHYFJS

    '保存中转费比例
    Dim m_Bl As Single


    '执行带参数的查询
    Private Function QueryTable(ByVal sql As String, ByVal ParamArray params() As SqlClient.SqlParameter) As DataTable
        ' Each call opens its own connection and disposes the connection, command and adapter on
        ' exit. The caller's values go in as parameters rather than being spliced into the SQL
        ' text.
        Dim dt As New DataTable
        Using conn As New SqlClient.SqlConnection(GetConnString())
            Using cmd As New SqlClient.SqlCommand(sql, conn)
                cmd.Parameters.AddRange(params)
                Using da As New SqlClient.SqlDataAdapter(cmd)
                    da.Fill(dt)
                End Using
            End Using
        End Using
        Return dt
    End Function

    '获取合作单位
    Private Sub getEndLtd()
        Dim db As New DBClass
        Try
            ' A failure here is only shown in a message box, so the form still opens, possibly
            ' with an empty partner list.
            db.chhzGroups(CurrentLtdNo, cboEndLtd)

        Catch ex As Exception
            MsgBox("加载合作单位错误:" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try

    End Sub


    '加载控件
    Private Sub InitControl()
        ' ShowYFJS writes these boxes and btnSave parses them back. Locking them keeps saved
        ' figures equal to the computed ones.
        txtEndLtdName.ReadOnly = True
        txtZcdNo.ReadOnly = True
        txtTruckFee.ReadOnly = True
        txtYFYF.ReadOnly = True
        txtTFYF.ReadOnly = True
        Call getEndLtd()


    End Sub


    '设置控件
    Private Sub ResetControl()
        ' The "0.0" defaults keep the later Single.Parse calls from meeting an empty box. Clearing
        ' txtZcdNo is what makes btnSave refuse until another manifest is opened.
        txtZcdNo.Text = ""
        txtEndLtdName.Text = ""
        txtTruckFee.Text = "0.0"
        txtYFYF.Text = "0.0"
        txtTFYF.Text = "0.0"
        txtZYF.Text = "0.0"
        txtTC.Text = "0.0"
        txtYSJE.Text = "0.0"
        dgView.Rows.Clear()

    End Sub

    '计算要结算的金额
    Private Sub ShowYFJS()
        Dim i As Integer = 0
        Dim ZYFYF As Single = 0.0 '已付运费合计
        Dim ZTFYF As Single = 0.0 '提付运费合计
        Dim ZTC As Single = 0.0 '提成合计
        Dim ZZYF As Single = 0.0 '中转费合计
        Dim ZKDF As Single = 0.0 '卡垫付合计
        Dim ZXSJE As Single = 0.0 '卡现收金额
        Dim ZtruckFee As Single = 0.0 '短笑车费
        Dim Zysje As Single = 0.0 '应收、付金额
        ' A row is skipped when the Tag on column 8 holds the raw payment-way code "05". The Tag
        ' holds the code; the cell shows only display text.
        For i = 0 To dgView.Rows.Count - 1
            If dgView.Rows(i).Cells(8).Tag.ToString <> "05" Then
                ZYFYF = ZYFYF + Single.Parse(dgView.Rows(i).Cells(7).Value.ToString) '已付运费
                ZTFYF = ZTFYF + Single.Parse(dgView.Rows(i).Cells(9).Value.ToString) '提付运费
                ZZYF = ZZYF + Single.Parse(dgView.Rows(i).Cells(10).Value.ToString) '中转费
                ' Columns 11 and 12 hold per-row amounts worked out by dgZYData_DoubleClick from
                ' HWState and YFWay0, so these sums depend on that branch logic.
                ZKDF = ZKDF + Single.Parse(dgView.Rows(i).Cells(11).Value.ToString)
                ZXSJE = ZXSJE + Single.Parse(dgView.Rows(i).Cells(12).Value.ToString)
            End If
        Next
        txtYFYF.Text = strNumber(ZYFYF, 1)
        txtTFYF.Text = strNumber(ZTFYF, 1)
        txtZYF.Text = strNumber(ZZYF, 1)
        txtDFJE.Text = strNumber(ZKDF, 1)
        txtXSJE.Text = strNumber(ZXSJE, 1)

        ' The truck fee comes from the manifest row's Tag, as formatted by the double-click
        ' handler.
        ZtruckFee = Single.Parse(txtTruckFee.Text.Trim)
        '计算提成
        ZTC = (ZYFYF + ZTFYF - ZZYF - ZtruckFee) * m_Bl / 100
        '计算应收应付金额   
        Zysje = ZTC - (ZXSJE - ZKDF)
        ' Example with m_Bl 10, paid 500, pickup 300, transfer 100 and truck 50:
        ' (500+300-100-50)*10/100 = 65. With XSJE 200 and DFJE 80, the balance is 65-(200-80) =
        ' -55, which btnSave stores as YFJE 55.
        txtTC.Text = strNumber(ZTC, 1)
        txtYSJE.Text = strNumber(Zysje, 1)
    End Sub

    '选择提成点时的事件
    Private Sub cboEndLtd_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboEndLtd.SelectedIndexChanged, btngetData.Click
        ' This handler also runs for btngetData clicks, so the same partner can be reloaded. Index
        ' -1 means nothing is selected.
        If cboEndLtd.SelectedIndex = -1 Then
            Exit Sub
        End If

        ' Index 0 is treated as no partner chosen, so both grids are emptied and nothing is
        ' queried.
        If cboEndLtd.SelectedIndex = 0 Then
            dgZYData.Rows.Clear()
            dgView.Rows.Clear()
            Exit Sub
        End If
        Dim db As New DBClass
        Dim dt As DataTable
        Dim i As Integer = 0
        Dim ZCID As Integer = 0
        Dim EndLtdNo As String
        dgZYData.Rows.Clear()
        ' A manifest opened under the previous partner is cleared, so it is not saved at this
        ' partner's rate.
        ResetControl()

        Try
            EndLtdNo = cboEndLtd.SelectedValue.ToString.Trim

            ' The rate is read once per partner selection. ShowYFJS uses it as a percentage, and
            ' btnSave stores it as TCBl.
            m_Bl = db.gethzGroupYFBlin(EndLtdNo, CurrentLtdNo)
            lblJSWay.Text = "(已付+提付-车费-中转费)*" + m_Bl.ToString + "%"

            ' Only manifests with IsYFJS=0 are listed. btnSave sets the flag to 1, so a saved
            ' manifest drops out on the next load.
            Dim sql As String = "Select ZcdNo,ZDTime,TruckFee From dbo.YDT_DHZDTable Where SendLtdNo=@SendLtdNo And sLtdNo=@sLtdNo And IsYFJS=0"

            dt = QueryTable(sql, New SqlClient.SqlParameter("@SendLtdNo", CObj(EndLtdNo)), New SqlClient.SqlParameter("@sLtdNo", CObj(If(CurrentLtdNo, ""))))
            If Not dt Is Nothing Then
                For i = 0 To dt.Rows.Count - 1
                    ' Rows.Add returns the new row's index, which is used to stash TruckFee in
                    ' column 2's Tag for the double-click handler to read back.
                    ZCID = dgZYData.Rows.Add("未结算", ToShortDate(CDate(dt.Rows(i).Item("ZDTime"))), dt.Rows(i).Item("ZcdNo"))
                    dgZYData.Rows(ZCID).Cells(2).Tag = dt.Rows(i).Item("TruckFee")

                Next
            End If
        Catch ex As Exception
            MsgBox("加载数据错误:" & ex.Message & "", MsgBoxStyle.Information, "提示")
        End Try

    End Sub


    '双击中转清单
    Private Sub dgZYData_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgZYData.DoubleClick
        If dgZYData.Rows.Count = 0 Then Exit Sub
        Dim db As DBClass
        Dim dt As DataTable
        Dim msg As frmMsg
        Dim i As Integer = 0
        Dim rowIndex As Integer = -1
        Dim sZcdNo As String '装车单号
        Dim TFYF As Single = 0
        Dim ZYF As Single = 0
        Dim YeZYF As Single = 0
        Dim BZ As String = ""  '备注
        ' The current cell decides which manifest is opened, not the exact point that was
        ' double-clicked.
        rowIndex = dgZYData.CurrentCell.RowIndex
        If rowIndex < 0 Then Exit Sub
        msg = New frmMsg
        msg.MSGT = "正在加载数据,请稍候..."
        ' Refresh paints the wait message before the blocking query. Both the success and
        ' exception paths close it.
        msg.Show()
        msg.Refresh()

        db = New DBClass
        i = 0
        dgView.Rows.Clear()
        Dim ID As Integer = 0
        BZ = ""
        YeZYF = 0 : ZYF = 0 : TFYF = 0
        Dim strSQL As String

        Try

            sZcdNo = dgZYData.Rows(rowIndex).Cells(2).Value.ToString.Trim
            txtEndLtdName.Text = cboEndLtd.Text
            txtZcdNo.Text = sZcdNo

            ' The truck fee was stored in this cell's Tag when the manifest list was loaded.
            txtTruckFee.Text = strNumber(Single.Parse(dgZYData.Rows(rowIndex).Cells(2).Tag.ToString.Trim), 1)
            strSQL = "Select YDNo,LNo,AttachID,shoulitime,DZText,shUnitName,shUnitTel,YFWay0,YFYF,YFWay,TFYF,ZYF,HWState,YDNote From dbo.YDT_DHTable Where InNo=@InNo And sLtdNo=@sLtdNo"

            dt = QueryTable(strSQL, New SqlClient.SqlParameter("@InNo", CObj(sZcdNo)), New SqlClient.SqlParameter("@sLtdNo", CObj(If(CurrentLtdNo, ""))))
            If Not dt Is Nothing Then
                For i = 0 To dt.Rows.Count - 1
                    ' Payment way "05" only sets the note. ShowYFJS leaves these rows out of every
                    ' total through the Tag set below.
                    If dt.Rows(i).Item("YFWay").ToString.Trim = "05" Then
                        BZ = "免费不结算 " & dt.Rows(i).Item("YDNote")
                    Else
                        ' For HWState 2, the transfer fee is doubled and nothing is collected on
                        ' pickup. For example, ZYF 30 gives 60 in column 11 and 0 in column 12.
                        If Int16.Parse(dt.Rows(i).Item("HWState")) = 2 Then
                            ZYF = Single.Parse(dt.Rows(i).Item("ZYF")) * 2
                            TFYF = 0
                            BZ = "原货返回 " & dt.Rows(i).Item("YDNote")
                            YeZYF = 0
                        Else
                            ' For YFWay0 0, the transfer fee is kept whole. For YFWay0 1 or 2, the
                            ' transfer fee is netted out of pickup freight instead; for example,
                            ' TFYF 200 and ZYF 30 give 170 and 0.
                            Select Case Int16.Parse(dt.Rows(i).Item("YFWay0"))
                                Case 0
                                    ZYF = Single.Parse(dt.Rows(i).Item("ZYF"))
                                    TFYF = 0
                                Case 1
                                    TFYF = Single.Parse(dt.Rows(i).Item("TFYF")) - Single.Parse(dt.Rows(i).Item("ZYF"))
                                    ZYF = 0
                                Case 2
                                    TFYF = Single.Parse(dt.Rows(i).Item("TFYF")) - Single.Parse(dt.Rows(i).Item("ZYF"))
                                    ZYF = 0
                            End Select
                            BZ = dt.Rows(i).Item("YDNote")
                            ' Column 9 shows the full pickup freight, and ShowYFJS sums it as the
                            ' pickup-freight total.
                            YeZYF = Single.Parse(dt.Rows(i).Item("TFYF"))
                        End If
                    End If
                    ID = dgView.Rows.Add(dt.Rows(i).Item("YDNo"), dt.Rows(i).Item("LNo"), dt.Rows(i).Item("AttachID"), ToShortDate(CDate(dt.Rows(i).Item("shoulitime"))), dt.Rows(i).Item("DZText"), dt.Rows(i).Item("shUnitName"), dt.Rows(i).Item("shUnitTel"), strNumber(CType(dt.Rows(i).Item("YFYF"), Single), 1), strYFWay(dt.Rows(i).Item("YFWay")), strNumber(YeZYF, 1), strNumber(CType(dt.Rows(i).Item("ZYF"), Single), 1), strNumber(ZYF, 1), strNumber(TFYF, 1), BZ)
                    ' The raw code goes in the Tag because ShowYFJS compares against "05", while
                    ' the cell shows strYFWay's text.
                    dgView.Rows(ID).Cells(8).Tag = dt.Rows(i).Item("YFWay")
                Next
            End If
            ' Totals are rebuilt only after every row of the new manifest is in the grid.
            Call ShowYFJS()
            msg.Close()
        Catch ex As Exception
            msg.Close()
            MsgBox("加载数据错误:" & ex.Message & "", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    '关闭
    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If txtZcdNo.Text.Trim.Length = 0 Then
            MsgBox("单据编号不能为空!", MsgBoxStyle.Information, "提示")
            Exit Sub
        End If
        If dgView.Rows.Count = 0 Then
            Exit Sub
        End If
        Dim YSJE As Single = 0
        Dim YFJE As Single = 0
        Dim sqlConn As String
        ' A positive balance goes to YSJE. Zero or negative goes to YFJE as its absolute value, so
        ' at most one of the two is nonzero.
        If Single.Parse(txtYSJE.Text.Trim) > 0 Then
            YSJE = Single.Parse(txtYSJE.Text.Trim)
        Else
            YFJE = Math.Abs(Single.Parse(txtYSJE.Text.Trim))
        End If
        Dim msg As New frmMsg
        msg.MSGT = "正在保存,请稍候..."
        msg.Show()
        msg.Refresh()

        sqlConn = GetConnString()
        Dim myconn As New SqlClient.SqlConnection(sqlConn)
        ' Open errors are swallowed here, and the state check below decides whether to go on.
        Try
            myconn.Open()
        Catch
        End Try
        If myconn.State <> ConnectionState.Open Then
            If myconn.State <> ConnectionState.Closed Then
                myconn.Close()
            End If
            msg.Close()
            MsgBox("不能连接到数据库,请检查数据连接!", MsgBoxStyle.Information, "提示")
            Exit Sub
        End If
        Dim mycmd As New SqlClient.SqlCommand
        ' The update and the insert share this command and transaction. Parameters accumulate, so
        ' the insert reuses @ZcdNo and @sLtdNo added for the update.
        Dim myTrans As SqlClient.SqlTransaction = myconn.BeginTransaction

        With mycmd
            .Connection = myconn
            .CommandType = CommandType.Text
            .Transaction = myTrans
        End With
        Dim sqlstr As String = "", strErr As String = ""
        Dim flag As Int16 = 0
        Dim m As Integer = 0

        Try

            sqlstr = "Update dbo.YDT_DHZDTable Set IsYFJS=1 Where ZcdNo=@ZcdNo And sLtdNo=@sLtdNo"

            mycmd.CommandText = sqlstr
            mycmd.Parameters.AddWithValue("@ZcdNo", txtZcdNo.Text.Trim)
            mycmd.Parameters.AddWithValue("@sLtdNo", If(CurrentLtdNo, ""))
            m = mycmd.ExecuteNonQuery()
            ' The insert runs only when exactly one manifest row was updated. Any other count
            ' rolls back.
            If m = 1 Then
                '保存计算结果
                sqlstr = "Insert Into dbo.YDT_YFJSTable(ZcdNo,sLtdNo,hzLtdNo,sumYFYF,sumTFYF,sumZYF,TCBl,sumTC,sumDFJE,sumXSJE,YSJE,YFJE,YDType) values (@ZcdNo,@sLtdNo,@hzLtdNo,@sumYFYF,@sumTFYF,@sumZYF,@TCBl,@sumTC,@sumDFJE,@sumXSJE,@YSJE,@YFJE,1)"

                ' The partner number saved is the manifest number up to its first "-". For
                ' example, "A01-0005" yields "A01".
                mycmd.Parameters.AddWithValue("@hzLtdNo", txtZcdNo.Text.Trim.Split("-")(0))
                ' Totals are re-parsed from the boxes, so the stored values are the one-decimal
                ' figures shown on screen.
                mycmd.Parameters.AddWithValue("@sumYFYF", Single.Parse(txtYFYF.Text.Trim))
                mycmd.Parameters.AddWithValue("@sumTFYF", Single.Parse(txtTFYF.Text.Trim))
                mycmd.Parameters.AddWithValue("@sumZYF", Single.Parse(txtZYF.Text.Trim))
                mycmd.Parameters.AddWithValue("@TCBl", m_Bl)
                mycmd.Parameters.AddWithValue("@sumTC", Single.Parse(txtTC.Text.Trim))
                mycmd.Parameters.AddWithValue("@sumDFJE", Single.Parse(txtDFJE.Text.Trim))
                mycmd.Parameters.AddWithValue("@sumXSJE", Single.Parse(txtXSJE.Text.Trim))
                mycmd.Parameters.AddWithValue("@YSJE", YSJE)
                mycmd.Parameters.AddWithValue("@YFJE", YFJE)

                mycmd.CommandText = sqlstr
                m = mycmd.ExecuteNonQuery()
                ' Commit happens only when both statements each touched one row. Otherwise the
                ' settled flag is undone too.
                If m = 1 Then
                    myTrans.Commit()
                    msg.Close()
                    MsgBox("保存成功", MsgBoxStyle.Information, "提示")
                    ' Removes the saved manifest's row, then clears the form for the next one.
                    For r As Integer = dgZYData.Rows.Count - 1 To 0 Step -1
                        ' Walking backwards keeps RemoveAt from shifting rows not yet visited.
                        If Convert.ToString(dgZYData.Rows(r).Cells(2).Value).Trim = txtZcdNo.Text.Trim Then dgZYData.Rows.RemoveAt(r)
                    Next
                    ResetControl()
                Else
                    myTrans.Rollback()
                    msg.Close()
                    MsgBox("保存失败,请重新操作!", MsgBoxStyle.Information, "提示")
                End If
            Else
                myTrans.Rollback()
                If myconn.State <> ConnectionState.Closed Then
                    myconn.Close()
                End If
                msg.Close()
                MsgBox("保存失败!" & strErr, MsgBoxStyle.Information, "提示")
            End If

        Catch ex As Exception
            ' Any exception inside the transaction undoes the settled flag along with the insert.
            myTrans.Rollback()
            msg.Close()
            MsgBox("保存失败:" & ex.Message & "", MsgBoxStyle.Information, "提示")
        Finally
            ' The Finally block closes the connection on every path, including those that already
            ' closed it.
            If myconn.State <> ConnectionState.Closed Then
                myconn.Close()
            End If
        End Try

    End Sub

    '打开每月运费月结
    Private Sub tsbMonthYF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbMonthYF.Click
        Dim i As Integer = 0
        Dim ChildForm As Form
        ' An open month-end form is found by its caption and brought forward instead of opening a
        ' second copy.
        For i = 0 To NetModule.fMain.MdiChildren.Length - 1
            ChildForm = NetModule.fMain.MdiChildren.GetValue(i)
            If ChildForm.Text = "到达货运费月结" Then
                ChildForm.Focus()
                ChildForm.Show()
                Exit Sub
            End If
        Next
        ' The caption set here is the one the search above looks for.
        Dim frm As New frmDHYFMonth
        frm.Text = "到达货运费月结"
        frm.MdiParent = NetModule.fMain
        frm.WindowState = FormWindowState.Maximized
        frm.Show()
    End Sub

    Private Sub btnReJS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReJS.Click
        ' Re-totals the grid as it stands, using the current m_Bl and truck fee.
        ShowYFJS()
    End Sub


    Private Sub frmDHYFJS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Only control setup and the partner list happen at load. Data arrives when a partner is
        ' picked.
        InitControl()
    End Sub
End Class
