Imports System.Data.SqlClient
''' <summary>
''' 到达货转运明细: arrived waybills sent on to a partner (IsZY 1, EndLtdNo), by arrival date;
''' the blank partner lists all.
''' </summary>
Public Class frmDHZYManage

    ''' <summary>
    ''' getData only rebuilds the grid; this form keeps no totals.
    ''' </summary>
    Private Sub getData()
        dgView.Rows.Clear()
        Try
            ' When the partner combo's value is '0', the OR lets every partner through; otherwise
            ' only EndLtdNo equal to the chosen partner passes. The date range works as elsewhere:
            ' from the start day up to, but not including, the day after the end day. The left
            ' join keeps waybills whose partner has no YDT_hzGroups row.
            Dim dt As DataTable = New DBClass().getTable("Select D.*,G.LtdShortName From dbo.YDT_DHTable D" & _
                " Left Join dbo.YDT_hzGroups G On G.sLtdNo=D.sLtdNo And G.LtdNo=D.EndLtdNo" & _
                " Where D.sLtdNo=@sLtdNo And D.IsZY=1 And D.AddedDate>=@Date1 And D.AddedDate<@Date2 And (@EndLtdNo='0' Or D.EndLtdNo=@EndLtdNo)" & _
                " Order By D.AddedDate,D.YDNo,D.LNo", _
                New SqlParameter("@sLtdNo", If(CurrentLtdNo, "")), New SqlParameter("@Date1", dtptime11.Value.Date), New SqlParameter("@Date2", dtptime12.Value.Date.AddDays(1)), _
                New SqlParameter("@EndLtdNo", cboEndLtd.SelectedValue.ToString))
            For Each r As DataRow In dt.Rows
                ' HKState 0 is shown as 未回款, and any other value as 已回款.
                dgView.Rows.Add(r("YDNo"), r("LNo"), r("AttachID"), ToShortDate(r("AddedDate")), r("LtdShortName"), r("DZText"), r("shUnitName"), r("shUnitTel"), r("Jianshu"), _
                    strYFWay(r("YFWay")), strNumber(r("TFYF")), strNumber(r("DSYF")), strNumber(r("DaishouHK")), If(CShort(r("HKState")) = 0, "未回款", "已回款"), r("YDNote"))
            Next
        Catch ex As Exception
            MsgBox("查询错误:" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    ''' <summary>
    ''' Load only fills the partner list. The grid stays empty until 查询 is pressed.
    ''' </summary>
    Private Sub frmDHZYManage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim objData As New DBClass
            objData.chhzGroups(CurrentLtdNo, cboEndLtd)
        Catch ex As Exception
            MsgBox("初始化数据错误:" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        getData()
    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Me.Close()
    End Sub
End Class
