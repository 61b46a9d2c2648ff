''' <summary>
''' Lists the current company's 回款单 records whose LRRQ date falls in a picked range, and offers
''' toolbar actions on them. getSearch rebuilds the grid and runs after a search, a refresh, a
''' successful add and a void. selectedHKNo reads the HKNo from the grid's current row and feeds the
''' void, view and print actions. getDetail pulls the waybills tied to that HKNo for viewing and
''' printing. Printing and exporting of the list itself work from whatever the grid shows at that
''' moment.
''' </summary>
Public Class frmDHZYSKManage

    ''' <summary>
    ''' Builds a date-filtered query for the current company and copies each result row into dgView
    ''' one at a time.
    ''' </summary>
    Private Sub getSearch()
        Dim db As New DBClass
        Dim dat As DataTable
        Dim NowRow As Integer = 0
        Dim sql As String
        Try
            ' Cleared first so repeated searches don't append.
            dgView.Rows.Clear()
            ' Single quotes in CurrentLtdNo are doubled so the company number cannot end the SQL
            ' string early.
            sql = "Select HKNo,LRRQ,sumPiaoshu,sumDSHK,sumDSYF,sumHFJE,HKJE,EDName,HNote From YDT_ZYHKHTable Where sLtdNo='" & Replace(CurrentLtdNo, "'", "''") & "'"
            ' DateDiff in days ignores time of day, so a record matches when its LRRQ falls on or
            ' between the two picked dates, both ends included.
            sql = sql & " And (DateDiff(d,LRRQ,'" & dtptime11.Value & "')<=0 And DateDiff(d,LRRQ,'" & dtptime12.Value & "')>=0)"
            dat = db.ExecuteSqlDt(sql)
            ' A Nothing table leaves the grid empty, as does a table with no rows.
            If Not dat Is Nothing Then
                While NowRow <= dat.Rows.Count() - 1
                    ' The Select column order must match the grid's column order. A null LRRQ
                    ' makes CDate throw, which stops filling and shows the error.
                    dgView.Rows.Add(dat.Rows(NowRow).Item(0), ToShortDate(CDate(dat.Rows(NowRow).Item(1))), dat.Rows(NowRow).Item(2), dat.Rows(NowRow).Item(3), dat.Rows(NowRow).Item(4), dat.Rows(NowRow).Item(5), dat.Rows(NowRow).Item(6), dat.Rows(NowRow).Item(7), dat.Rows(NowRow).Item(8))
                    NowRow = NowRow + 1
                End While
            End If
        Catch vError As Exception
            ' Errors are only shown to the user, so the grid keeps any rows added before the
            ' failure.
            MsgBox("查询错误:" & vError.Message, MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub tsbNewZcd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNewZcd.Click
        Dim frm As New frmDHZYHKAdd
        frm.StartPosition = FormStartPosition.CenterParent
        frm.ShowDialog()
        ' The list is reloaded only when the add dialog reports OK, and the dialog is disposed
        ' afterwards because ShowDialog does not dispose it.
        If frm.DialogResult = Windows.Forms.DialogResult.OK Then
            getSearch()
        End If
        frm.Dispose()
    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The search button and the refresh toolbar button run the same reload.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click, tsbRefreshData.Click
        getSearch()
    End Sub

    ''' <summary>The waybills the selected collection took (HKUPNo = HKNo).</summary>
    Private Function getDetail(ByVal sHKNo As String) As DataTable
        ' A null CurrentLtdNo becomes an empty string before it is bound. The Chinese column
        ' aliases become the headers in both the popup grid and the printed list.
        Return New DBClass().getTable("Select YDNo As 运单号,AttachID As 货号,shUnitName As 收货人,DaishouHK As 代收货款,DSYF As 代收运费,TFYF As 回付运费 From dbo.YDT_DHTable" & _
            " Where sLtdNo=@sLtdNo And HKUPNo=@HKNo Order By YDNo", New SqlClient.SqlParameter("@sLtdNo", If(CurrentLtdNo, "")), New SqlClient.SqlParameter("@HKNo", sHKNo))
    End Function

    Private Function selectedHKNo() As String
        If dgView.CurrentRow Is Nothing Then Return ""
        ' Prefixing "" turns a null or DBNull cell into "", so the callers' single empty check
        ' covers both a missing row and a blank key.
        Return "" & dgView.CurrentRow.Cells(0).Value
    End Function

    Private Sub tsbDelZcd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDelZcd.Click
        Dim sHKNo As String = selectedHKNo()
        If sHKNo = "" Then Exit Sub
        If MsgBox("确实要注销回款单" & sHKNo & "吗?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "提示") <> MsgBoxResult.Yes Then Exit Sub
        ' Both statements run in one call with the same parameters. The waybills are unlinked
        ' first (HKState=0, HKUPNo cleared), then the header is deleted. For example, voiding
        ' HK001 frees every waybill whose HKUPNo was HK001.
        Call New DBClass().ExecuteSql("Update dbo.YDT_DHTable Set HKState=0,HKUPNo='' Where sLtdNo=@sLtdNo And HKUPNo=@HKNo;" & _
            "Delete From dbo.YDT_ZYHKHTable Where sLtdNo=@sLtdNo And HKNo=@HKNo", New SqlClient.SqlParameter("@sLtdNo", If(CurrentLtdNo, "")), New SqlClient.SqlParameter("@HKNo", sHKNo))
        getSearch()
    End Sub

    Private Sub tsbZcdView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbZcdView.Click
        Dim sHKNo As String = selectedHKNo()
        If sHKNo = "" Then Exit Sub
        Dim frm As New Form With {.Text = "回款明细 " & sHKNo, .Size = New Size(700, 400), .StartPosition = FormStartPosition.CenterParent}
        ' The grid fills the popup and shows getDetail's aliased columns as read-only.
        frm.Controls.Add(New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .DataSource = getDetail(sHKNo)})
        frm.ShowDialog()
    End Sub

    Private Sub tsbPrintZcd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPrintZcd.Click
        Dim sHKNo As String = selectedHKNo()
        If sHKNo = "" Then Exit Sub
        Dim frm As New Report.EmportData
        frm.ETitle = CurrentLtdName + "转运货物回款清单"
        frm.EHeader = "回款单号：" & sHKNo
        ' The printed detail is queried fresh from the database, not taken from dgView.
        frm.EDataTable = getDetail(sHKNo)
        frm.RunPrint()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim frm As New Report.EmportData
        frm.ETitle = CurrentLtdName + "转运货物回款管理"
        frm.EHeader = "日期：" + DateTime.Now.ToString
        ' Prints only the rows the grid currently holds, so the list reflects the last search.
        frm.EDataTable = GridToTable(dgView)
        frm.RunPrint()
    End Sub

    Private Sub btnExPort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExPort.Click
        Dim frm As New Report.EmportData
        frm.ETitle = CurrentLtdName + "转运货物回款管理"
        ' The export receives the grid itself rather than a copied table.
        frm.EDGView = dgView
        frm.RunEmport(0)
    End Sub
End Class
