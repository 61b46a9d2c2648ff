Imports System.Data.SqlClient
''' <summary>
''' 提货记录查询(方式二): the branch's picked-up waybills (HWState 1) by pickup date (THDate),
''' narrowed to one waybill number or goods number when one is typed.
''' </summary>
Public Class frmTHSearch2

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        dgView.Rows.Clear()
        Try
            ' The test @No='' makes the number filter optional: an empty box lists every pickup in
            ' the range, and otherwise the number is matched against the waybill number or the
            ' goods number. @Date2 is the end date plus one day, so the end day is included. A
            ' start date after the end date returns nothing.
            Dim dt As DataTable = New DBClass().getTable("Select * From dbo.YDT_DHTable Where sLtdNo=@sLtdNo And HWState=1 And THDate>=@Date1 And THDate<@Date2" & _
                " And (@No='' Or YDNo=@No Or AttachID=@No) Order By THDate,YDNo,LNo", _
                New SqlParameter("@sLtdNo", If(CurrentLtdNo, "")), New SqlParameter("@Date1", dtptime11.Value.Date), New SqlParameter("@Date2", dtptime12.Value.Date.AddDays(1)), _
                New SqlParameter("@No", txtNo.Text.Trim))
            For Each r As DataRow In dt.Rows
                dgView.Rows.Add(r("YDNo"), r("LNo"), r("AttachID"), ToShortDate(r("THDate")), r("InNo"), r("shUnitName"), r("shUnitTel"), r("GoodsName"), r("Jianshu"), _
                    strYFWay(r("YFWay")), strNumber(r("TFYF")), strNumber(r("DSYF")), strNumber(r("DaishouHK")), r("YDNote"))
            Next
            ' The grid has already been cleared, so an empty result shows an empty list along with
            ' the message.
            If dt.Rows.Count = 0 Then MsgBox("没有符合条件的提货记录!", MsgBoxStyle.Information, "提示")
        Catch ex As Exception
            MsgBox("查询错误:" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Me.Close()
    End Sub
End Class
