Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' 清单管理: the local departure manifests by 发车时间; the selected one's waybills, more waybills
''' through frmZDAppendYDLocal, and its truck list printed through CtrTruck1.
''' </summary>
Public Class frmZDManageLocal

    ''' <summary>
    ''' Both pickers start at today, so the first list shows only manifests with a ZDTime on today's
    ''' date.
    ''' </summary>
    Private Sub frmZDManageLocal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dtpStart.Value = Today
        dtpEnd.Value = Today
        getDataBind()
    End Sub

    Private Sub getDataBind()
        Dim dt As DataTable
        Dim mDb As New DBClass
        ' The waybill grid is cleared as well, because its rows belong to whichever manifest was
        ' selected before the reload.
        dgView.Rows.Clear()
        dgYD.Rows.Clear()
        Try
            ' The end bound is the day after dtpEnd, which includes the whole last day. For
            ' example, start = end = 5th gives 5th 00:00 ≤ ZDTime < 6th 00:00. The ? parameters
            ' are positional, so the argument order must match.
            dt = New DBClassOLE().ExecuteSqlDt("Select * From YDT_FCTable Where ZDTime>=? And ZDTime<? Order By ZcdNo", _
                dtpStart.Value.Date, dtpEnd.Value.Date.AddDays(1))
            ' If the query returns no table, both grids stay empty and no message is shown.
            If dt Is Nothing Then Return
            Dim names As New Dictionary(Of String, String)
            ' This maps LtdNo to LtdShortName for column 2. If an LtdNo appears twice, the later
            ' row wins.
            For Each h As DataRow In mDb.gethzGroups(CurrentLtdNo).Rows
                names(CStr(h("LtdNo"))) = CStr(h("LtdShortName"))
            Next
            For Each r As DataRow In dt.Rows
                ' Each manifest's EndLtdNo shows its short name, or "" when it is not in the map.
                ' The column order matters: cell 0 (ZcdNo) is read by getZcdNo, and cell 2 is
                ' printed by tsbPrintZcd_Click.
                dgView.Rows.Add(r("ZcdNo"), getShortTime1(r("ZDTime")), If(names.ContainsKey(CStr(r("EndLtdNo"))), names(CStr(r("EndLtdNo"))), ""), _
                    r("TruckNo"), r("CYRen"), strNumber(r("TruckFee")), r("Piaoshu"), r("Jianshu"), strNumber(r("YFYF")), _
                    strNumber(r("TFYF")), strNumber(r("DaishouYF")), strNumber(r("DaishouHK")), strNumber(r("ZSF")), strNumber(r("BJF")))
            Next
        Catch ex As Exception
            MsgBox("加载数据错误:" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    ''' <summary>
    ''' The selected manifest's number, or "" (with a message) when none is selected.
    ''' </summary>
    Private Function getZcdNo() As String
        If dgView.CurrentRow Is Nothing Then
            MsgBox("请选择清单!", MsgBoxStyle.Information, "提示")
            Return ""
        End If
        ' Callers treat a returned length of 0 as "stop".
        Return dgView.CurrentRow.Cells(0).Value.ToString
    End Function

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        getDataBind()
    End Sub

    Private Sub tsbZcdView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbZcdView.Click
        Dim sNo As String = getZcdNo()
        If sNo.Length = 0 Then Return
        ' The grid is cleared before the query, so a failed load leaves it empty rather than
        ' showing the previous manifest's waybills.
        dgYD.Rows.Clear()
        Try
            ' Waybills belong to a manifest through outNo = ZcdNo. frmTuoyunLocal.AddYDRow lays
            ' out each row.
            Dim dt As DataTable = New DBClassOLE().ExecuteSqlDt("Select * From YDT_YDFTable Where outNo=? Order By YDNo", sNo)
            If dt Is Nothing Then Return
            For Each r As DataRow In dt.Rows
                frmTuoyunLocal.AddYDRow(dgYD, r)
            Next
        Catch ex As Exception
            MsgBox("加载数据错误:" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub tsbAppendYD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAppendYD.Click
        Dim sNo As String = getZcdNo()
        If sNo.Length = 0 Then Return
        Dim fm As New frmZDAppendYDLocal
        ' The manifest number must be set before ShowDialog.
        fm.mZcdNo = sNo
        fm.StartPosition = FormStartPosition.CenterParent
        ' Only OK reloads, so the refreshed totals appear. The reload also clears the waybill
        ' grid.
        If fm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            getDataBind()
        End If
    End Sub

    ''' <summary>
    ''' The manifest's head and totals, and one line per waybill on it.
    ''' </summary>
    Private Sub tsbPrintZcd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPrintZcd.Click
        Dim sNo As String = getZcdNo()
        If sNo.Length = 0 Then Return
        Dim oDB As New DBClassOLE
        Dim rpt As New CtrTruck1
        Dim sList As String = ""
        Try
            ' Rows(0) throws when the manifest has no head row. The Catch below reports that as a
            ' print error.
            Dim r As DataRow = oDB.ExecuteSqlDt("Select * From YDT_FCTable Where ZcdNo=?", sNo).Rows(0)
            Dim dt As DataTable = oDB.ExecuteSqlDt("Select * From YDT_YDFTable Where outNo=? Order By YDNo", sNo)
            If Not dt Is Nothing Then
                For Each y As DataRow In dt.Rows
                    ' Each waybill becomes one CrLf-ended line in txtYDList.
                    sList &= y("YDNo") & " " & y("AttachID") & " " & y("DZText") & " " & y("shUnitName") & " " & y("Jianshu") & "件" & vbCrLf
                Next
            End If
            SetText(rpt, "txtTitle", CurrentLtdName & "发车清单")
            SetText(rpt, "txtZcdNo", sNo)
            ' The destination name comes from the grid's cell 2, not from the query, so it matches
            ' what the list shows.
            SetText(rpt, "txtEndLtd", dgView.CurrentRow.Cells(2).Value.ToString)
            SetText(rpt, "txtTruckNo", r("TruckNo"))
            SetText(rpt, "txtCYRen", r("CYRen"))
            SetText(rpt, "txtZDTime", getShortTime1(r("ZDTime")))
            SetText(rpt, "txtTruckFee", hjNumber(r("TruckFee")))
            SetText(rpt, "txtYDList", sList)
            SetText(rpt, "txtPiaoshu", r("Piaoshu").ToString)
            SetText(rpt, "txtJianshu", r("Jianshu").ToString)
            SetText(rpt, "txtYFYF", hjNumber(r("YFYF")))
            SetText(rpt, "txtTFYF", hjNumber(r("TFYF")))
            SetText(rpt, "txtDSYF", hjNumber(r("DaishouYF")))
            SetText(rpt, "txtDSHK", hjNumber(r("DaishouHK")))
            ' Prints one collated copy of pages 1 to 999.
            rpt.PrintToPrinter(1, True, 1, 999)
        Catch ex As Exception
            MsgBox("打印错误:" & ex.Message, MsgBoxStyle.Information, "提示")
        Finally
            ' Runs after both success and failure, so the report is always released.
            rpt.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Every name passed must exist in CtrTruck1's layout as a TextObject. Otherwise the lookup or
    ''' the CType throws, which the caller's Catch shows.
    ''' </summary>
    Private Sub SetText(ByVal uRpt As CtrTruck1, ByVal uName As String, ByVal uText As String)
        CType(uRpt.ReportDefinition.ReportObjects(uName), TextObject).Text = uText
    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Me.Close()
    End Sub

End Class
