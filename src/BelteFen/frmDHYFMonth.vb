' A Windows form that lists freight settlement records for the current company, joined to their
' arrival records, with a totals row appended. The records can be filtered by settlement date
' range, destination company and settlement state. Load fills the two filter combo boxes. The
' search button builds a SQL string from those filters and refills the grid. A toolbar button
' marks the selected record as settled and reruns the same search, and printing copies the grid as
' shown into a report form.
Imports BelteFen.Data.Core
Public Class frmDHYFMonth

    ''' <summary>
    ''' Fills cboEndLtd through DBClass.chhzGroups for CurrentLtdNo; any exception is swallowed, so
    ''' the combo simply stays as it was.
    ''' </summary>
    Private Sub getEndLtd()
        Dim db As New DBClass()
        Try
            db.chhzGroups(CurrentLtdNo, cboEndLtd)
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Builds a three-row source for cboState. The blank first row (value -1) at index 0 means no
    ''' state filter, because getSearch filters only when SelectedIndex &gt; 0. Values 0 and 1 are
    ''' parsed straight into the IsJZ condition.
    ''' </summary>
    Private Sub chState()
        Dim dt As New DataTable()
        dt.Columns.Add("No", GetType(System.String))
        dt.Columns.Add("Name", GetType(System.String))
        Dim dr As DataRow
        dr = dt.NewRow
        dr(0) = "-1"
        dr(1) = ""
        dt.Rows.Add(dr)
        dr = dt.NewRow
        dr(0) = "0"
        dr(1) = "未结帐"
        dt.Rows.Add(dr)
        dr = dt.NewRow
        dr(0) = "1"
        dr(1) = "已结帐"
        dt.Rows.Add(dr)
        With cboState
            .DataSource = dt
            .DisplayMember = "Name"
            .ValueMember = "No"
            .SelectedIndex = 0
        End With
    End Sub
    ''' <summary>
    ''' Both combo boxes must be filled before getSearch reads their SelectedIndex and
    ''' SelectedValue.
    ''' </summary>
    Private Sub InitControl()
        chState()
        getEndLtd()
    End Sub

    Private Sub getSearch()
        Dim msg As New frmMsg
        msg.MSGT = "正在查询,请稍候..."
        msg.Show()
        msg.Refresh()

        Dim db As New DBClass
        Dim i, j As Int32
        Dim k As Int32 = 0
        Dim sql As String
        Dim dt As DataTable
        ' Each total grows by one row's value as that row is added to the grid, then is shown with
        ' one decimal in the totals row.
        Dim sumYFYF, sumZYF, sumTC, sumTFYF, sumDFJE, sumXSJE As Double
        Dim sumYSJE, sumYFJE As Double
        sumTC = 0
        sumTFYF = 0
        Dim sumTruckFee As Double
        sumZYF = 0
        sumXSJE = 0
        sumYFYF = 0
        sumYSJE = 0
        sumYFJE = 0
        sumTruckFee = 0
        sumDFJE = 0
        Me.dgView.Rows.Clear()
        Try
            ' Keeps rows whose JSDate falls on or between the two picker days. DateDiff(d, JSDate,
            ' start) <= 0 means on or after the start day, and DateDiff(d, JSDate, end) >= 0 means
            ' on or before the end day. With start on the 3rd and end on the 5th, a JSDate on the
            ' 5th gives -2 and 0 (kept), while the 6th gives -3 and -1 (dropped).
            If Me.chkZDTime.Checked = True Then '按结算时间
                sql = "Select JS.ZcdNo,JS.hzLtdNo,JS.sumYFYF,JS.sumTFYF,JS.sumZYF,JS.sumDFJE,JS.sumXSJE,JS.sumTC,JS.YSJE,JS.YFJE,JS.IsJZ,JS.JSDate,ZD.ZDTime,ZD.TruckFee From dbo.YDT_YFJSTable JS "
                sql += " JOIN dbo.YDT_DHZDTable ZD On JS.ZcdNo=ZD.ZcdNo And JS.sLtdNo=ZD.sLtdNo "
                sql += " Where JS.sLtdNo='" & CurrentLtdNo.Replace("'", "''") & "' And JS.YDType=1 "
                sql += " And  (Datediff(d,JS.JSDate,'" & Me.dtptime11.Value & "')<=0 And Datediff(d,JS.JSDate,'" & Me.dtptime12.Value & "')>=0)" '1 货运 17零担
            Else
                ' Without the date filter, at most 100 rows are returned, with the newest ZDTime
                ' first through the ORDER BY added below.
                sql = "Select Top 100 JS.ZcdNo,JS.hzLtdNo,JS.sumYFYF,JS.sumTFYF,JS.sumZYF,JS.sumDFJE,JS.sumXSJE,JS.sumTC,JS.YSJE,JS.YFJE,JS.IsJZ,JS.JSDate,ZD.ZDTime,ZD.TruckFee From dbo.YDT_YFJSTable JS "
                sql += " JOIN dbo.YDT_DHZDTable ZD On JS.ZcdNo=ZD.ZcdNo And JS.sLtdNo=ZD.sLtdNo "
                sql += " Where JS.sLtdNo='" & CurrentLtdNo.Replace("'", "''") & "'  And JS.YDType=1 "
            End If
            If Me.cboEndLtd.SelectedIndex > 0 Then
                sql += " And JS.hzLtdNo='" & Me.cboEndLtd.SelectedValue.ToString.Trim.Replace("'", "''") & "'"
            End If
            If Me.cboState.SelectedIndex > 0 Then
                sql += " And JS.IsJZ=" & Int16.Parse(Me.cboState.SelectedValue.ToString.Trim)
            End If
            ' The ordering is appended after every filter, so it applies to both branches.
            sql += " Order by ZD.ZDTime Desc"
            dt = db.ExecuteSqlDt(sql)
            If Not dt Is Nothing Then
                For i = 0 To dt.Rows.Count - 1
                    ' The argument order must match the grid's column order; the first cell holds
                    ' ZcdNo, which the settle button reads back.
                    k = dgView.Rows.Add(dt.Rows(i)("ZcdNo"), ToShortDate(dt.Rows(i)("ZDTime")), strNumber(dt.Rows(i)("sumYFYF"), 1), strNumber(dt.Rows(i)("sumTFYF"), 1), strNumber(dt.Rows(i)("TruckFee"), 1), strNumber(dt.Rows(i)("sumZYF"), 1), strNumber(dt.Rows(i)("sumDFJE"), 1), strNumber(dt.Rows(i)("sumXSJE"), 1), strNumber(dt.Rows(i)("sumTC"), 1), strNumber(dt.Rows(i)("YSJE"), 1), strNumber(dt.Rows(i)("YFJE"), 1), ToShortDate(dt.Rows(i)("JSDate")), dt.Rows(i)("IsJZ"))
                    sumYFYF += Single.Parse(dt.Rows(i)("sumYFYF"))
                    sumTFYF += dt.Rows(i)("sumTFYF")
                    sumZYF += Single.Parse(dt.Rows(i)("sumZYF"))
                    sumTC += Single.Parse(dt.Rows(i)("sumTC"))
                    sumYSJE += Single.Parse(dt.Rows(i)("YSJE"))
                    sumYFJE += Single.Parse(dt.Rows(i)("YFJE"))
                    sumTruckFee += Single.Parse(dt.Rows(i)("TruckFee"))
                    sumDFJE += Single.Parse(dt.Rows(i)("sumDFJE"))
                    sumXSJE += Single.Parse(dt.Rows(i)("sumXSJE"))
                Next
                ' After the loop, i equals dt.Rows.Count, since the For counter ends one past the
                ' last index, so 3 rows label the total as 3 and no rows give 0. The first cell is
                ' left empty so the settle button ignores this row.
                k = dgView.Rows.Add("", "合计共" & i.ToString & "票", sumYFYF.ToString("F1"), sumTFYF.ToString("F1"), sumTruckFee.ToString("F1"), sumZYF.ToString("F1"), sumDFJE.ToString("F1"), sumXSJE.ToString("F1"), sumTC.ToString("F1"), sumYSJE.ToString("F1"), sumYFJE.ToString("F1"))
                dgView.Rows(k).DefaultCellStyle.BackColor = Color.LightBlue
            End If
            msg.Close()
        Catch ex As Exception
            msg.Close()
            MsgBox("加载数据错误!" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub frmDHYFMonth_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitControl()
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        getSearch()

    End Sub

    ''' <summary>
    ''' 运费结清: the selected settlement is marked as closed (IsJZ=1, 已结帐).
    ''' </summary>
    Private Sub tsbMonthYF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbMonthYF.Click
        If dgView.CurrentCell Is Nothing Then Exit Sub
        ' Cells(0) carries ZcdNo. The totals row has "" there, so the length check below stops
        ' without updating.
        Dim uZcdNo As String = dgView.Rows(dgView.CurrentCell.RowIndex).Cells(0).Value.ToString.Trim
        If uZcdNo.Length = 0 Then Exit Sub
        If MsgBox("确实要结清该单据的运费吗?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "提示") <> MsgBoxResult.Yes Then Exit Sub
        Try
            ' The update is limited to the current company and YDType=1, the same scope the search
            ' uses, and the grid is then reloaded to show the new state.
            Call New DBClass().ExecuteSql("Update dbo.YDT_YFJSTable Set IsJZ=1 Where ZcdNo=@ZcdNo And sLtdNo=@sLtdNo And YDType=1", _
                New SqlClient.SqlParameter("@ZcdNo", uZcdNo), New SqlClient.SqlParameter("@sLtdNo", CObj(CurrentLtdNo)))
            getSearch()
        Catch ex As Exception
            MsgBox("结清失败:" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Me.Close()
    End Sub

    Private Sub btnPrint1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint1.Click
        Dim frm As New Report.EmportData
        frm.ETitle = CurrentLtdName + "到达货运费月结"
        frm.EHeader = "日期：" + DateTime.Now.ToString
        ' GridToTable takes the grid as displayed, so the current filters and the totals row go
        ' into the printout.
        frm.EDataTable = GridToTable(dgView)
        frm.RunPrint()
    End Sub
End Class
