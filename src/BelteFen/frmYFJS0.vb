''' <summary>
''' Settles freight for one partner's truck manifests. Choosing a partner in cboEndLtd loads its
''' unsettled manifests into dgZYData and its rate into m_Bl. Double-clicking a manifest loads its
''' waybills into dgView and totals them. Saving marks the manifest settled and records the totals
''' in one transaction. ShowYFJS sums the grid from the YFWay, YFWay0 and FWState values kept in
''' cell tags, then passes the sums to ShowTC, which applies m_Bl. The text boxes hold the working
''' totals between steps, so btnReJS and btnSave reparse them instead of rereading the grid.
''' </summary>
Public Class frmYFJS0
    ''' <summary>
    ''' Percentage rate for the selected partner, set on each partner selection. ShowTC divides it
    ''' by 100, and btnSave stores it as TCBl.
    ''' </summary>
    Private m_Bl As Single

    Private Sub getEndLtd()
        Dim MyDB As New DBClass
        Try
            ' Fills cboEndLtd with the partners of CurrentLtdNo. A failure only shows a message
            ' and leaves the combo as it was.
            MyDB.chhzGroups(CurrentLtdNo, cboEndLtd)
        Catch ex As Exception
            MsgBox("加载合作单位错误:" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try

    End Sub

    Private Sub InitControl()
        ' The computed totals are locked. txtZYF is left editable so the transfer fee can be
        ' changed by hand and recomputed with btnReJS.
        txtEndLtdName.ReadOnly = True
        txtZcdNo.ReadOnly = True
        txtTruckFee.ReadOnly = True
        txtYFYF.ReadOnly = True
        txtTFYF.ReadOnly = True
        getEndLtd()
    End Sub
    Private Sub ResetControl()
        txtZcdNo.Text = ""
        txtEndLtdName.Text = ""
        ' Resets the totals to "0.0" rather than blank, so the later Single.Parse calls on these
        ' boxes still read a number.
        txtTruckFee.Text = "0.0"
        txtYFYF.Text = "0.0"
        txtTFYF.Text = "0.0"
        txtZYF.Text = "0.0"
        txtTC.Text = "0.0"
        txtYSJE.Text = "0.0"
        dgView.Rows.Clear()
    End Sub
    Private Sub ShowYFJS()
        Dim i As Integer
        Dim sumYFYF, sumTFYF, sumZYF As Single
        Dim sumCosts, sumYSJE As Single

        sumYFYF = 0.0
        sumTFYF = 0.0
        sumCosts = 0.0
        sumZYF = 0.0
        sumYSJE = 0.0
        i = 0

        ' A row whose YFWay0 tag is not 0 adds its full values whatever its YFWay. With YFWay0 at
        ' 0, a "05" row adds nothing at all.
        For i = 0 To dgView.Rows.Count - 1
            If Short.Parse(dgView.Rows(i).Cells(6).Tag) = 0 Then    '统一结算单票按实际值结算
                If dgView.Rows(i).Cells(8).Tag.ToString <> "05" Then    '不结算的单票
                    If dgView.Rows(i).Cells(8).Tag.ToString = "01" Then    '全部已付的单票
                        sumYFYF = sumYFYF + Single.Parse(dgView.Rows(i).Cells(7).Value.ToString())
                        sumTFYF = sumTFYF + Single.Parse(dgView.Rows(i).Cells(9).Value.ToString())
                        sumZYF = sumZYF + Single.Parse(dgView.Rows(i).Cells(10).Value.ToString())
                    Else  '全部到付或半提半到,如是半提半到,在已付运费集合中增加已付的一半
                        If Short.Parse(dgView.Rows(i).Cells(5).Tag.ToString) = 1 Then    '1:半提半到，默认已付运费是其中一半
                            ' Only half of YFYF is counted when FWState is 1. For example, a 100.0
                            ' paid amount adds 50.0, while TFYF and ZYF are still added in full.
                            sumYFYF = sumYFYF + Single.Parse(dgView.Rows(i).Cells(7).Value.ToString()) / 2
                            sumTFYF = sumTFYF + Single.Parse(dgView.Rows(i).Cells(9).Value.ToString())
                            sumZYF = sumZYF + Single.Parse(dgView.Rows(i).Cells(10).Value.ToString())
                        Else
                            sumYFYF = sumYFYF + Single.Parse(dgView.Rows(i).Cells(7).Value.ToString())
                            sumTFYF = sumTFYF + Single.Parse(dgView.Rows(i).Cells(9).Value.ToString())
                            sumZYF = sumZYF + Single.Parse(dgView.Rows(i).Cells(10).Value.ToString())
                        End If

                    End If
                End If
            Else
                sumYFYF = sumYFYF + Single.Parse(dgView.Rows(i).Cells(7).Value.ToString())
                sumTFYF = sumTFYF + Single.Parse(dgView.Rows(i).Cells(9).Value.ToString())
                sumZYF = sumZYF + Single.Parse(dgView.Rows(i).Cells(10).Value.ToString())
            End If
        Next i

        '显示出各个费用
        txtYFYF.Text = strNumber(sumYFYF, 1)
        txtTFYF.Text = strNumber(sumTFYF, 1)
        txtZYF.Text = strNumber(sumZYF, 1)

        ' The truck fee comes from the text box set on double-click, not from the grid, so it must
        ' already hold a number.
        sumCosts = Single.Parse(txtTruckFee.Text.Trim)
        ShowTC(sumYFYF, sumTFYF, sumZYF, sumCosts)

    End Sub


    Private Sub frmYFJS0_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitControl()
    End Sub

    ''' <summary>
    ''' Commission and balance from the freight totals, the transfer fee and the truck fee.
    ''' </summary>
    Private Sub ShowTC(ByVal sumYFYF As Single, ByVal sumTFYF As Single, ByVal sumZYF As Single, ByVal sumCosts As Single)
        Dim sumTC, sumYE As Single
        ' Worked example: YFYF 100, TFYF 300, ZYF 20, truck fee 80 and m_Bl 50 give
        ' (100+300-20-80)*50/100 = 150. The balance is then 150-100 = 50.
        sumTC = ((sumYFYF + sumTFYF - sumZYF - sumCosts) * m_Bl / 100)
        ' A negative balance is allowed here. btnSave sends it to YFJE as a positive amount.
        sumYE = sumTC - sumYFYF     '结算后余额

        txtTC.Text = strNumber(sumTC, 1)
        txtYSJE.Text = strNumber(sumYE, 1)
    End Sub

    ''' <summary>
    ''' Also wired to btngetData.Click, so the button reloads the current partner's data.
    ''' </summary>
    Private Sub cboEndLtd_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboEndLtd.SelectedIndexChanged, btngetData.Click
        ' -1 means nothing is selected. Index 0 clears both grids and loads nothing.
        If cboEndLtd.SelectedIndex = -1 Then Exit Sub

        If cboEndLtd.SelectedIndex = 0 Then
            dgZYData.Rows.Clear()
            dgView.Rows.Clear()
            Exit Sub
        End If

        Dim MyDB As New DBClass
        Dim dt As DataTable
        Dim i As Integer = 0
        Dim sEndLtdNo As String
        Dim rIndex As Integer = 0
        Dim sSql As String

        dgZYData.Rows.Clear()
        ' A manifest opened under the previous partner is cleared, so it is not saved at this
        ' partner's rate.
        ResetControl()
        Try
            sEndLtdNo = cboEndLtd.SelectedValue.ToString.Trim
            ' The rate must be fetched before any manifest is opened, because ShowTC and btnSave
            ' both read m_Bl.
            m_Bl = MyDB.gethzGroupYFBlout(sEndLtdNo, CurrentLtdNo)
            lblJSWay.Text = "(已付+提付-车费-中转费)*" + m_Bl.ToString + "%"

            '运费待结算
            sSql = "Select ZcdNo,ZDTime,TruckFee From dbo.YDT_FCTable Where EndLtdNo='" + sEndLtdNo.Replace("'", "''") + "' And sLtdNo='" + CurrentLtdNo.Replace("'", "''") + "' And IsYFJS=0"
            ' Lists only manifests of this partner, sent from CurrentLtdNo, that still have
            ' IsYFJS=0. Quotes are doubled inside the literals.
            dt = MyDB.ExecuteSqlDt(sSql)
            If (dt IsNot Nothing) Then
                For i = 0 To dt.Rows.Count - 1
                    rIndex = dgZYData.Rows.Add("未结算", ToShortDate(CDate(dt.Rows(i).Item("ZDTime"))), dt.Rows(i).Item("ZcdNo"))
                    ' The truck fee is kept in the tag of the manifest cell, and the double-click
                    ' handler reads it from there.
                    dgZYData.Rows(rIndex).Cells(2).Tag = dt.Rows(i).Item("TruckFee")
                Next
            End If

        Catch ex As Exception
            MsgBox("加载数据错误:" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try

    End Sub


    Private Sub dgZYData_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgZYData.DoubleClick
        ' An empty list or a row index below 0 ends the handler before the wait form is shown.
        If (dgZYData.Rows.Count = 0) Then Exit Sub

        Dim index As Integer

        index = dgZYData.CurrentCell.RowIndex
        If index < 0 Then Exit Sub

        Dim frmW As New frmMsg()
        frmW.MSGT = "正在加载数据,请稍候..."
        frmW.Show()
        ' Refresh paints the wait form before the query blocks the UI thread.
        frmW.Refresh()

        Dim MYDB As New DBClass
        Dim i As Integer = 0
        Dim sSql As String
        Dim dt As DataTable
        Dim rIndex As Integer = 0
        Dim zcdNo As String
        Dim dzText As String = ""

        dgView.Rows.Clear()
        Try

            zcdNo = dgZYData.Rows(index).Cells(2).Value.ToString().Trim
            txtEndLtdName.Text = cboEndLtd.Text         '往地点名称
            txtZcdNo.Text = zcdNo                       '单票编号
            ' Copies the truck fee from the tag set when the manifest list was loaded.
            txtTruckFee.Text = strNumber(Single.Parse(dgZYData.Rows(index).Cells(2).Tag.ToString.Trim), 1)       '整车费

            ' Waybills are matched by outNo against the manifest number and limited to
            ' CurrentLtdNo.
            sSql = "Select YDNo,LNo,AttachID,shoulitime,DZText,shUnitName,shUnitTel,YFYF,YFWay,TFYF,ZYF,YDNote,YFWay0,FWState From dbo.YDT_YDFTable Where outNo='" + zcdNo.Replace("'", "''") + "' And sLtdNo='" + CurrentLtdNo.Replace("'", "''") + "'"
            dt = MYDB.ExecuteSqlDt(sSql)
            If (dt IsNot Nothing) Then
                For i = 0 To dt.Rows.Count - 1
                    If (dt.Rows(i).Item("YFWay").ToString.Trim = "05") Then '不结算的
                        ' A "05" row stays visible with its note prefixed. Whether it counts
                        ' toward the totals is decided in ShowYFJS.
                        dzText = "不结算 " & dt.Rows(i).Item("YDNote")
                    Else
                        dzText = dt.Rows(i).Item("YDNote")
                    End If
                    rIndex = dgView.Rows.Add(dt.Rows(i).Item("YDNo"), dt.Rows(i).Item("LNo"), dt.Rows(i).Item("AttachID"), ToShortDate(CDate(dt.Rows(i).Item("shoulitime"))), dt.Rows(i).Item("DZText"), dt.Rows(i).Item("shUnitName"), dt.Rows(i).Item("shUnitTel"), strNumber(CSng(dt.Rows(i).Item("YFYF")), 1), strYFWay(CStr(dt.Rows(i).Item("YFWay"))), strNumber(CSng(dt.Rows(i).Item("TFYF")), 1), strNumber(CSng(dt.Rows(i).Item("ZYF")), 1), dzText)
                    ' These three tags are the only inputs ShowYFJS uses to choose how each row is
                    ' summed, so the column positions must match its cell indexes.
                    dgView.Rows(rIndex).Cells(8).Tag = dt.Rows(i).Item("YFWay")
                    dgView.Rows(rIndex).Cells(6).Tag = dt.Rows(i).Item("YFWay0")
                    dgView.Rows(rIndex).Cells(5).Tag = dt.Rows(i).Item("FWState")
                Next
            End If

            ' Runs only after the whole grid is filled. A parse failure inside it is caught below
            ' and closes the wait form.
            ShowYFJS()
            frmW.Close()
        Catch ex As Exception
            frmW.Close()
            MsgBox("加载数据错误:" + ex.Message, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "提示")
        End Try

    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If (txtZcdNo.Text.Trim.Length = 0) Then
            MsgBox("单据编号不能为空!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "提示")
            Exit Sub
        End If
        If dgView.Rows.Count = 0 Then Exit Sub

        Dim sSql As String
        Dim rowsAffected As Integer
        Dim frmW As frmMsg
        Dim state As Short
        Dim strErr As String
        Dim cn As String
        Dim Ysje, Yfje As Single
        Ysje = 0.0
        Yfje = 0.0
        ' The signed balance is split into two non-negative columns. For example, 50 goes to YSJE
        ' with YFJE 0, and -30 goes to YFJE as 30 with YSJE 0.
        If Single.Parse(txtYSJE.Text.Trim) > 0 Then
            Ysje = Single.Parse(txtYSJE.Text.Trim)
        Else
            Yfje = Math.Abs(Single.Parse(txtYSJE.Text.Trim))
        End If

        frmW = New frmMsg()
        frmW.MSGT = "正在保存,请稍候..."
        frmW.Show()
        frmW.Refresh()

        cn = GetConnString()
        Dim Connection1 As New SqlClient.SqlConnection(cn)
        ' A failed open leaves the connection closed, which the check below reports.
        Try
            Connection1.Open()
        Catch
        End Try
        If Connection1.State <> ConnectionState.Open Then
            If Connection1.State <> ConnectionState.Closed Then Connection1.Close()
            frmW.Close()
            MsgBox("不能连接到数据库,请检查数据连接!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "提示")
            Exit Sub
        End If

        Dim cmd As New SqlClient.SqlCommand
        ' The flag update and the insert share this transaction, so a manifest is never marked
        ' settled without its settlement row, and the reverse.
        Dim trans As SqlClient.SqlTransaction = Connection1.BeginTransaction()

        With cmd
            .Connection = Connection1
            .CommandType = CommandType.Text
            .Transaction = trans
        End With

        sSql = ""
        strErr = ""
        state = 0
        rowsAffected = 0

        Try
            sSql = "Update dbo.YDT_FCTable Set IsYFJS=1 Where ZcdNo=@ZcdNo And sLtdNo=@sLtdNo"

            cmd.CommandText = sSql
            cmd.Parameters.AddWithValue("@ZcdNo", txtZcdNo.Text.Trim)
            cmd.Parameters.AddWithValue("@sLtdNo", CurrentLtdNo)

            rowsAffected = cmd.ExecuteNonQuery
            ' Anything other than exactly one updated row rolls back. Exit Sub still passes
            ' through the Finally block, which closes the connection.
            If rowsAffected <> 1 Then
                trans.Rollback()
                If Connection1.State <> ConnectionState.Closed Then Connection1.Close()
                frmW.Close()
                MsgBox("保存失败!" + strErr, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "提示")
                Exit Sub
            End If

            sSql = "Insert Into dbo.YDT_YFJSTable(ZcdNo,sLtdNo,hzLtdNo,sumYFYF,sumTFYF,sumZYF,TCBl,sumTC,YSJE,YFJE) values ("
            sSql = sSql + "@ZcdNo,@sLtdNo,@hzLtdNo,"
            sSql = sSql + "@sumYFYF,@sumTFYF,@sumZYF,"
            sSql = sSql + "@TCBl,@sumTC,@YSJE,@YFJE)"
            cmd.CommandText = sSql
            ' Clears the parameters from the update before the insert reuses the same command.
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@ZcdNo", txtZcdNo.Text.Trim)
            cmd.Parameters.AddWithValue("@sLtdNo", CurrentLtdNo)
            ' Takes the text after the first hyphen of the manifest number. A number without a
            ' hyphen throws here, and the Catch rolls back.
            cmd.Parameters.AddWithValue("@hzLtdNo", txtZcdNo.Text.Trim.Split("-")(1))
            ' The stored totals are whatever the boxes hold now, including a hand-edited transfer
            ' fee and any recomputed commission.
            cmd.Parameters.AddWithValue("@sumYFYF", Single.Parse(txtYFYF.Text.Trim))
            cmd.Parameters.AddWithValue("@sumTFYF", Single.Parse(txtTFYF.Text.Trim))
            cmd.Parameters.AddWithValue("@sumZYF", Single.Parse(txtZYF.Text.Trim))
            cmd.Parameters.AddWithValue("@TCBl", m_Bl)
            cmd.Parameters.AddWithValue("@sumTC", Single.Parse(txtTC.Text.Trim))
            cmd.Parameters.AddWithValue("@YSJE", Ysje)
            cmd.Parameters.AddWithValue("@YFJE", Yfje)
            rowsAffected = cmd.ExecuteNonQuery
            If rowsAffected = 1 Then
                trans.Commit()
                frmW.Close()
                MsgBox("保存成功", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "提示")
                ' Walks backwards so that removing a row does not shift the rows not yet checked.
                For r As Integer = dgZYData.Rows.Count - 1 To 0 Step -1
                    If Convert.ToString(dgZYData.Rows(r).Cells(2).Value).Trim = txtZcdNo.Text.Trim Then dgZYData.Rows.RemoveAt(r)
                Next
                ResetControl()
            Else
                trans.Rollback()
                frmW.Close()
                MsgBox("保存失败,请重新操作!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "提示")
            End If

        Catch ex As Exception
            trans.Rollback()
            frmW.Close()
            MsgBox("保存失败:" + ex.Message, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "提示")
        Finally
            ' Runs on every path once the transaction exists, including the early exit after a
            ' failed update.
            If Connection1.State <> ConnectionState.Closed Then Connection1.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Works the commission and the balance out again from the totals shown, after the transfer
    ''' fee box has been edited by hand.
    ''' </summary>
    Private Sub btnReJS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReJS.Click
        Try
            ' Any box that does not parse shows one message and leaves the commission and balance
            ' unchanged.
            ShowTC(Single.Parse(txtYFYF.Text), Single.Parse(txtTFYF.Text), Single.Parse(txtZYF.Text), Single.Parse(txtTruckFee.Text))
        Catch ex As Exception
            MsgBox("金额错误!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub tsbMonthYF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbMonthYF.Click
        Dim i As Integer = 0
        Dim frmChild As System.Windows.Forms.Form
        ' Reuses an open MDI child found by its window title. A new maximized child is created
        ' only when none matches.
        For i = 0 To fMain.MdiChildren.Length - 1
            frmChild = CType(fMain.MdiChildren.GetValue(i), System.Windows.Forms.Form)
            If (frmChild.Text = "运费月结") Then
                frmChild.Focus()
                frmChild.Show()
                Exit Sub
            End If
        Next
        Dim frmChildNew As New frmYFMonth
        frmChildNew.Text = "运费月结"
        frmChildNew.MdiParent = fMain
        frmChildNew.WindowState = System.Windows.Forms.FormWindowState.Maximized
        frmChildNew.Show()
    End Sub
End Class
