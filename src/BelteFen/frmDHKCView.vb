Imports System.Data.SqlClient
''' <summary>
''' 到达货库存管理: the branch's arrived waybills still in stock (HWState 0, not sent on), with totals.
''' </summary>
Public Class frmDHKCView

    ''' <summary>
    ''' getData rebuilds the grid and all five totals on every call. The sums are built row by row
    ''' alongside the grid, and the totals are written after the Try, so a failed query still leaves
    ''' the boxes filled, with zeros or with the sums of the rows added before the error.
    ''' </summary>
    Private Sub getData()
        Dim Jianshu As Integer = 0
        Dim TFYF, DSYF, DSHK As Single
        dgView.Rows.Clear()
        Try
            ' Only this branch's waybills with HWState 0 and IsZY 0 are listed. Sorting on YDNo
            ' and then LNo keeps the parts of one waybill next to each other within an arrival
            ' date. A Nothing CurrentLtdNo is sent as "".
            Dim dt As DataTable = New DBClass().getTable("Select * From dbo.YDT_DHTable Where sLtdNo=@sLtdNo And HWState=0 And IsZY=0 Order By AddedDate,YDNo,LNo", _
                New SqlParameter("@sLtdNo", If(CurrentLtdNo, "")))
            For Each r As DataRow In dt.Rows
                dgView.Rows.Add(r("YDNo"), r("LNo"), r("AttachID"), ToShortDate(r("AddedDate")), r("InNo"), r("DZText"), r("shUnitName"), r("shUnitTel"), r("GoodsName"), r("Jianshu"), _
                    strYFWay(r("YFWay")), strNumber(r("TFYF")), strNumber(r("DSYF")), strNumber(r("DaishouHK")), r("YDNote"))
                Jianshu += CInt(r("Jianshu"))
                TFYF += CSng(r("TFYF"))
                DSYF += CSng(r("DSYF"))
                DSHK += CSng(r("DaishouHK"))
            Next
        Catch ex As Exception
            MsgBox("查询错误:" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
        ' The ticket count is the number of grid rows, so every YDNo/LNo row counts once. A
        ' waybill stored as LNo 0 and LNo 1 counts as 2.
        txtPiaoshu.Text = dgView.Rows.Count.ToString
        txtJianshu.Text = Jianshu.ToString
        txtTFYF.Text = hjNumber(TFYF)
        txtDSYF.Text = hjNumber(DSYF)
        txtDSHK.Text = hjNumber(DSHK)
    End Sub

    Private Sub frmDHKCView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        getData()
    End Sub

    Private Sub tsbRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbRefresh.Click
        getData()
    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Me.Close()
    End Sub
End Class
