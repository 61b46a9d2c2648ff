Imports System.Data.SqlClient

''' <summary>
''' 运费结算-按协议结算: a departure manifest of a partner settled like frmYFJS0, but at the terms
''' agreed with the partner: each waybill's transfer fee is its freight at the 转运比率 of the
''' partner's line (YDT_Group_Lines → YDT_LineType.ZYL) instead of the fee on the waybill, and every
''' waybill except the free ones ("05") counts in full.
''' </summary>
Public Class frmYFJS1
    ''' <summary>
    ''' Commission percentage for the chosen partner. It is read when the partner is picked and
    ''' stored with the settlement as TCBl.
    ''' </summary>
    Private m_Bl As Single
    ''' <summary>
    ''' Partner of the listed manifests. Both the line join and the settlement record use it, so it
    ''' must match the manifest loaded in dgView.
    ''' </summary>
    Private m_EndLtdNo As String

    Private Sub InitControl()
        txtEndLtdName.ReadOnly = True
        txtZcdNo.ReadOnly = True
        txtTruckFee.ReadOnly = True
        txtYFYF.ReadOnly = True
        txtTFYF.ReadOnly = True
        txtZYF.ReadOnly = True
        txtTC.ReadOnly = True
        txtYSJE.ReadOnly = True
        Try
            Dim db As New DBClass
            db.chhzGroups(CurrentLtdNo, cboEndLtd)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Clears the manifest fields and the waybill grid but leaves the manifest list dgZYData.
    ''' </summary>
    Private Sub ResetControl()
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

    ''' <summary>
    ''' Commission m_Bl percent of (paid + collect - transfer fee - truck fee); the balance is the
    ''' commission less the paid freight, as in frmYFJS0.
    ''' </summary>
    Private Sub ShowYFJS()
        ' The sums start at zero. With no rows, or only "05" rows, they stay 0 and the commission
        ' becomes minus the truck fee at m_Bl percent.
        Dim sumYFYF, sumTFYF, sumZYF, sumTC As Single
        For i As Integer = 0 To dgView.Rows.Count - 1
            ' The Tag of column 7 holds the raw YFWay code set in dgZYData_DoubleClick. Waybills
            ' with "05" stay in the grid but add nothing to any sum.
            If dgView.Rows(i).Cells(7).Tag.ToString <> "05" Then
                sumYFYF += Single.Parse(dgView.Rows(i).Cells(6).Value.ToString)
                sumTFYF += Single.Parse(dgView.Rows(i).Cells(8).Value.ToString)
                sumZYF += Single.Parse(dgView.Rows(i).Cells(10).Value.ToString)
            End If
        Next
        ' Example: paid 100, collect 200, transfer fee 30, truck fee 70 and m_Bl 10 give
        ' (100+200-30-70)*10/100 = 20, and a balance of 20-100 = -80.
        sumTC = (sumYFYF + sumTFYF - sumZYF - Single.Parse(txtTruckFee.Text)) * m_Bl / 100
        txtYFYF.Text = strNumber(sumYFYF, 1)
        txtTFYF.Text = strNumber(sumTFYF, 1)
        txtZYF.Text = strNumber(sumZYF, 1)
        txtTC.Text = strNumber(sumTC, 1)
        txtYSJE.Text = strNumber(sumTC - sumYFYF, 1)
    End Sub

    Private Sub frmYFJS1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitControl()
    End Sub

    Private Sub cboEndLtd_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboEndLtd.SelectedIndexChanged
        ' SelectedIndex is -1 while the list is being filled or emptied. Returning before clearing
        ' leaves the form as it was.
        If cboEndLtd.SelectedIndex = -1 Then Exit Sub
        dgZYData.Rows.Clear()
        ResetControl()
        ' Index 0 is the no-partner entry, which leaves both grids empty.
        If cboEndLtd.SelectedIndex = 0 Then Exit Sub

        Dim db As New DBClass
        Dim dt As DataTable
        Dim rIndex As Integer
        Try
            m_EndLtdNo = cboEndLtd.SelectedValue.ToString.Trim
            m_Bl = db.gethzGroupYFBlout(m_EndLtdNo, CurrentLtdNo)
            ' Shows the user the formula together with the partner's percentage.
            lblJSWay.Text = "(已付+提付-车费-协议中转费)*" + m_Bl.ToString + "%"
            ' Lists the unsettled manifests of this partner, oldest first.
            dt = db.getTable("Select ZcdNo,ZDTime,TruckFee From dbo.YDT_FCTable Where EndLtdNo=@EndLtdNo And sLtdNo=@sLtdNo And IsYFJS=0 Order By ZDTime", _
                             New SqlParameter("@EndLtdNo", m_EndLtdNo), New SqlParameter("@sLtdNo", If(CurrentLtdNo, "")))
            For i As Integer = 0 To dt.Rows.Count - 1
                rIndex = dgZYData.Rows.Add("未结算", ToShortDate(CDate(dt.Rows(i).Item("ZDTime"))), dt.Rows(i).Item("ZcdNo"))
                ' The truck fee is kept in the Tag of the number cell, so the double-click can
                ' show it without another query.
                dgZYData.Rows(rIndex).Cells(2).Tag = dt.Rows(i).Item("TruckFee")
            Next
        Catch ex As Exception
            MsgBox("加载数据错误:" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub btngetData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btngetData.Click
        ' Reloads the manifest list for the partner still selected by running the selection
        ' handler directly.
        cboEndLtd_SelectedIndexChanged(sender, e)
    End Sub

    Private Sub dgZYData_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgZYData.DoubleClick
        If dgZYData.CurrentCell Is Nothing Then Exit Sub
        Dim index As Integer = dgZYData.CurrentCell.RowIndex

        Dim frmW As New frmMsg()
        frmW.MSGT = "正在加载数据,请稍候..."
        ' The wait window is shown and refreshed so that it paints before the query blocks the UI
        ' thread.
        frmW.Show()
        frmW.Refresh()

        Dim db As New DBClass
        Dim dt As DataTable
        Dim rIndex As Integer
        Dim sSql As String
        Dim yf, zyl As Single
        dgView.Rows.Clear()
        Try
            txtEndLtdName.Text = cboEndLtd.Text
            txtZcdNo.Text = dgZYData.Rows(index).Cells(2).Value.ToString.Trim
            txtTruckFee.Text = strNumber(dgZYData.Rows(index).Cells(2).Tag, 1)

            sSql = "Select YD.YDNo,YD.LNo,YD.AttachID,YD.shoulitime,YD.DZText,YD.shUnitName,YD.YFYF,YD.YFWay,YD.TFYF,YD.YDNote,IsNull(TY.ZYL,0) As ZYL From dbo.YDT_YDFTable YD"
            ' The partner's line for the waybill's destination code picks the line type, whose ZYL
            ' is the transfer percentage. IsNull turns a waybill with no such line into ZYL 0, so
            ' its transfer fee is 0.
            sSql += " Left Join dbo.YDT_Group_Lines GL On GL.sLtdNo=YD.sLtdNo And GL.LtdNo=@EndLtdNo And GL.LineCode=YD.DZCode"
            sSql += " Left Join dbo.YDT_LineType TY On TY.sLtdNo=GL.sLtdNo And TY.TypeID=GL.LineType"
            sSql += " Where YD.outNo=@ZcdNo And YD.sLtdNo=@sLtdNo Order By YD.YDNo,YD.LNo"
            dt = db.getTable(sSql, New SqlParameter("@EndLtdNo", m_EndLtdNo), New SqlParameter("@ZcdNo", txtZcdNo.Text), New SqlParameter("@sLtdNo", If(CurrentLtdNo, "")))
            For i As Integer = 0 To dt.Rows.Count - 1
                With dt.Rows(i)
                    ' The transfer fee is paid plus collect freight at ZYL percent: 100 paid and
                    ' 200 collect at ZYL 10 give 30.
                    yf = CSng(.Item("YFYF")) + CSng(.Item("TFYF"))
                    zyl = CSng(.Item("ZYL"))
                    ' Column 7 shows strYFWay's text for the code. Free waybills get "不结算" before
                    ' their note.
                    rIndex = dgView.Rows.Add(.Item("YDNo"), .Item("LNo"), .Item("AttachID"), ToShortDate(CDate(.Item("shoulitime"))), .Item("DZText"), .Item("shUnitName"), strNumber(.Item("YFYF"), 1), strYFWay(.Item("YFWay")), strNumber(.Item("TFYF"), 1), strNumber(zyl, 1), strNumber(yf * zyl / 100, 1), If(.Item("YFWay").ToString.Trim = "05", "不结算 ", "") & .Item("YDNote"))
                    dgView.Rows(rIndex).Cells(7).Tag = .Item("YFWay").ToString.Trim
                End With
            Next
            ShowYFJS()
            ' The wait window is closed on both the success path and the error path.
            frmW.Close()
        Catch ex As Exception
            frmW.Close()
            MsgBox("加载数据错误:" + ex.Message, MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If txtZcdNo.Text.Trim.Length = 0 Then
            MsgBox("单据编号不能为空!", MsgBoxStyle.Information, "提示")
            Exit Sub
        End If
        ' Read before any database work. The sign of the balance decides whether YSJE or YFJE gets
        ' the amount.
        Dim ysje As Single = Single.Parse(txtYSJE.Text)

        Using conn As New SqlConnection(GetConnString())
            Try
                conn.Open()
            Catch ex As Exception
                MsgBox("不能连接到数据库,请检查数据连接!", MsgBoxStyle.Information, "提示")
                Exit Sub
            End Try
            Dim trans As SqlTransaction = conn.BeginTransaction()
            Try
                ' Flipping IsYFJS from 0 to 1 claims the manifest. If another session already
                ' settled it, no row matches and the whole save rolls back.
                Dim cmd As New SqlCommand("Update dbo.YDT_FCTable Set IsYFJS=1 Where ZcdNo=@ZcdNo And sLtdNo=@sLtdNo And IsYFJS=0", conn, trans)
                cmd.Parameters.AddWithValue("@ZcdNo", txtZcdNo.Text.Trim)
                cmd.Parameters.AddWithValue("@sLtdNo", If(CurrentLtdNo, ""))
                If cmd.ExecuteNonQuery() <> 1 Then
                    trans.Rollback()
                    MsgBox("保存失败!", MsgBoxStyle.Information, "提示")
                    Exit Sub
                End If
                ' The same command is reused, so @ZcdNo and @sLtdNo, added above, stay bound for
                ' the insert.
                cmd.CommandText = "Insert Into dbo.YDT_YFJSTable(ZcdNo,sLtdNo,hzLtdNo,sumYFYF,sumTFYF,sumZYF,TCBl,sumTC,YSJE,YFJE) values (@ZcdNo,@sLtdNo,@hzLtdNo,@sumYFYF,@sumTFYF,@sumZYF,@TCBl,@sumTC,@YSJE,@YFJE)"
                cmd.Parameters.AddWithValue("@hzLtdNo", m_EndLtdNo)
                ' The totals are parsed back from the text boxes, so the record stores the figures
                ' as displayed.
                cmd.Parameters.AddWithValue("@sumYFYF", Single.Parse(txtYFYF.Text))
                cmd.Parameters.AddWithValue("@sumTFYF", Single.Parse(txtTFYF.Text))
                cmd.Parameters.AddWithValue("@sumZYF", Single.Parse(txtZYF.Text))
                cmd.Parameters.AddWithValue("@TCBl", m_Bl)
                cmd.Parameters.AddWithValue("@sumTC", Single.Parse(txtTC.Text))
                ' A positive balance is stored as YSJE and a negative one as YFJE, so both stay
                ' non-negative: the -80 of the ShowYFJS example gives YSJE 0 and YFJE 80.
                cmd.Parameters.AddWithValue("@YSJE", Math.Max(ysje, 0))
                cmd.Parameters.AddWithValue("@YFJE", Math.Max(-ysje, 0))
                cmd.ExecuteNonQuery()
                trans.Commit()
            Catch ex As Exception
                trans.Rollback()
                MsgBox("保存失败:" + ex.Message, MsgBoxStyle.Information, "提示")
                Exit Sub
            End Try
        End Using
        MsgBox("保存成功", MsgBoxStyle.Information, "提示")
        ' Walks backwards so that removing a row does not shift the rows still to be checked.
        For r As Integer = dgZYData.Rows.Count - 1 To 0 Step -1
            If Convert.ToString(dgZYData.Rows(r).Cells(2).Value).Trim = txtZcdNo.Text.Trim Then dgZYData.Rows.RemoveAt(r)
        Next
        ResetControl()
    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Me.Close()
    End Sub
End Class
