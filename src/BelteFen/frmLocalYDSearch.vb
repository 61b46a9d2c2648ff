''' <summary>
''' 运单查询: local waybills by number, or else by 受理日期, with the totals of the list.
''' </summary>
Public Class frmLocalYDSearch

    Private Sub frmLocalYDSearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both pickers start at today, so a search without changes lists today's waybills.
        dtpStart.Value = Today
        dtpEnd.Value = Today
    End Sub

    ''' <summary>
    ''' A typed waybill number replaces the date range. Otherwise the search lists waybills received
    ''' from dtpStart's day through the whole of dtpEnd's day.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim dt As DataTable
        Dim intJianshu As Integer = 0
        Dim floYFYF As Single = 0
        Dim floTFYF As Single = 0
        Dim floDSYF As Single = 0
        Dim floDSHK As Single = 0
        dgView.Rows.Clear()
        Try
            If txtYDNo.Text.Trim.Length > 0 Then
                dt = New DBClassOLE().ExecuteSqlDt("Select * From YDT_YDFTable Where YDNo=?", txtYDNo.Text.Trim)
            Else
                ' The upper bound is the day after dtpEnd and is excluded; picking 2 to 2 June
                ' gives 2 June <= shoulitime < 3 June.
                dt = New DBClassOLE().ExecuteSqlDt("Select * From YDT_YDFTable Where shoulitime>=? And shoulitime<? Order By YDNo", _
                    dtpStart.Value.Date, dtpEnd.Value.Date.AddDays(1))
            End If
            If Not dt Is Nothing Then
                For Each r As DataRow In dt.Rows
                    ' Rows are added through frmTuoyunLocal.AddYDRow, while the totals below come
                    ' from the record's raw values.
                    frmTuoyunLocal.AddYDRow(dgView, r)
                    intJianshu += r("Jianshu")
                    floYFYF += r("YFYF")
                    floTFYF += r("TFYF")
                    floDSYF += r("DSYF")
                    floDSHK += r("DaishouHK")
                Next
            End If
            ' 票数 is the grid's row count, and no totals row is added to the grid, so the figures
            ' appear only in lblInfo.
            lblInfo.Text = "统计：票数:" & dgView.Rows.Count & "  件数:" & intJianshu & "  已付运费:" & hjNumber(floYFYF) & _
                "  提付运费:" & hjNumber(floTFYF) & "  代收运费:" & hjNumber(floDSYF) & "  代收货款:" & hjNumber(floDSHK)
        Catch ex As Exception
            MsgBox("查询错误:" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
