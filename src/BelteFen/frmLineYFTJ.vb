' Builds a freight daily report form that lists per-line ticket counts and prepaid and collect
' freight over a date range. On load, the line list is fetched and bound to the line combo box. A
' search queries the daily summary table for the current company, fills the grid and appends one
' highlighted total row. Print copies every grid row, the total row included, into a string table,
' while export hands the grid itself over.
Imports System.Data.SqlClient
Imports BelteFen.Report

Public Class frmLineYFTJ
    ''' <summary>
    ''' Holds the line list fetched once at load and used only as the combo box source.
    ''' </summary>
    Private m_dtLines As DataTable
    '线路
    Private Sub InitControl()
        Dim dbclass As New DBClass
        Try
            m_dtLines = dbclass.getLines(CurrentLtdNo)

            Call chLines()

        Catch ex As Exception
            MsgBox("加载线路错误!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub chLines()
        ' The view sorts by the PX column ascending, so combo index 0 is the lowest PX entry; the
        ' search treats that index as "no line filter".
        Dim dvLines As New DataView(m_dtLines)
        dvLines.Sort = "PX Asc"
        If dvLines.Count > 0 Then
            ' Clearing the old source first lets the new view bind cleanly. With no rows the combo
            ' keeps whatever it had.
            cboDaozhan.DataSource = Nothing
            With cboDaozhan
                .DataSource = dvLines
                .DisplayMember = "LineName"
                .ValueMember = "LineName"
                .SelectedIndex = 0
            End With
        End If
    End Sub

    Private Sub ShowTJ()
        Dim i, j, k, intPiaoshu As Integer
        Dim yffy, tffy As Single
        yffy = 0
        tffy = 0

        intPiaoshu = 0
        j = 0
        i = 0
        ' This runs right after the fill, before the total row exists, so only query rows are
        ' summed and j ends equal to their count.
        For i = 0 To dgView.Rows.Count - 1
            intPiaoshu = intPiaoshu + Integer.Parse(dgView.Rows(i).Cells(1).Value.ToString.Trim)
            yffy = yffy + Single.Parse(dgView.Rows(i).Cells(2).Value.ToString.Trim)
            tffy = tffy + Single.Parse(dgView.Rows(i).Cells(3).Value.ToString.Trim)
            j = j + 1
        Next
        ' For example, two rows with 3 and 5 tickets give a total row reading "2条记录" and 8. The
        ' date cell is left blank.
        k = dgView.Rows.Add(j.ToString + "条记录", intPiaoshu.ToString, YDTCommon.hjNumber(yffy, 2), YDTCommon.hjNumber(tffy, 2), "")
        dgView.Rows(k).DefaultCellStyle.BackColor = Color.LightBlue
    End Sub

    Private Sub getsearch()
        Dim frm As New frmMsg
        frm.MSGT = "正在查询,请稍候..."
        frm.Show()
        ' Refresh paints the wait message before the query blocks the UI thread. Both the success
        ' and error paths close it.
        frm.Refresh()

        Dim dbclass As New DBClass
        ' Clearing first keeps repeated searches from stacking rows and an older total row.
        dgView.Rows.Clear()
        Dim dr As SqlDataReader = Nothing
        Try
            Dim strSql As String = ""
            strSql = "Select LineName,sumPSout,sumYFYFout,sumTFYFout,AddedDate From dbo.YDT_LineYFDay Where sLtdNo='" + CurrentLtdNo.Replace("'", "''") + "'"
            ' DateDiff in days gives an inclusive whole-day range. With start on the 3rd and end
            ' on the 5th, a row dated the 5th gives -2 <= 0 and 0 >= 0, so it is kept.
            strSql += " And (DateDiff(d,AddedDate,'" & Me.dtptime11.Value & "')<=0 " & _
                    "And Datediff(d,AddedDate,'" & Me.dtptime12.Value & "')>=0)"
            ' Index 0 adds no LineName condition, so every line for the company is returned.
            If Me.cboDaozhan.SelectedIndex > 0 Then
                strSql += " And LineName='" + Me.cboDaozhan.SelectedValue.ToString.Trim.Replace("'", "''") + "'"
            End If

            dr = dbclass.ExecuteSqlReader(strSql)
            Do While dr.Read
                dgView.Rows.Add(dr(0), dr(1), dr(2), dr(3), YDTCommon.ToShortDate(CDate(dr(4))))
            Loop
            dr.Close()
            Call ShowTJ()
            frm.Close()
        Catch ex As Exception
            If dr IsNot Nothing Then dr.Close()
            frm.Close()
            MsgBox("查询错误!", MsgBoxStyle.Information, "提示")
        End Try

    End Sub

    Private Sub frmLineYFTJ_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitControl()
    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Me.Close()
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        getsearch()
    End Sub

    Private Sub tsbPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPrint.Click
        Dim drNew As DataRow
        Dim dtTemp As New DataTable
        dtTemp.Columns.Add("线路名称", GetType(String))
        dtTemp.Columns.Add("票数", GetType(String))
        dtTemp.Columns.Add("已付运费", GetType(String))
        dtTemp.Columns.Add("提付运费", GetType(String))
        dtTemp.Columns.Add("日  期", GetType(String))
        Dim i As Integer = 0
        Dim frm As New EmportData
        Try
            ' The appended total row is copied too, so the printout ends with the same summary
            ' line.
            For i = 0 To dgView.Rows.Count - 1
                drNew = dtTemp.NewRow
                drNew(0) = dgView.Rows(i).Cells(0).Value.ToString.Trim
                drNew(1) = dgView.Rows(i).Cells(1).Value.ToString.Trim
                drNew(2) = dgView.Rows(i).Cells(2).Value.ToString.Trim
                drNew(3) = dgView.Rows(i).Cells(3).Value.ToString.Trim
                drNew(4) = dgView.Rows(i).Cells(4).Value.ToString.Trim
                dtTemp.Rows.Add(drNew)
            Next

            frm.ETitle = CurrentLtdName + "运费日报表"
            frm.EHeader = "日期：" + DateTime.Now.ToString
            frm.EDataTable = dtTemp
            frm.RunPrint()
        Catch ex As Exception
            MsgBox("错误:" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub tsbEmport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbEmport.Click
        ' With nothing in the grid, export exits without creating the export window.
        If dgView.Rows.Count = 0 Then Return
        Dim frm As New EmportData
        Try
            frm.ETitle = CurrentLtdName + "运费日报表"
            frm.EDGView = dgView
            frm.RunEmport(0)
        Catch ex As Exception
            MsgBox("错误:" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
    End Sub
End Class
