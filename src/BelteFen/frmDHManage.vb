Imports System.Data.SqlClient
''' <summary>
''' 到达货管理: the branch's arrival manifests by arrival date (Qstime) and the waybills on the
''' selected one (YDT_DHTable.InNo).
''' </summary>
Public Class frmDHManage

    ''' <summary>
    ''' getZcd reloads the manifests whose Qstime falls within the picked days. It then refreshes
    ''' the waybill grid so it matches whichever manifest ends up current.
    ''' </summary>
    Private Sub getZcd()
        dgZcd.Rows.Clear()
        Try
            ' @Date2 is the day after the end picker, and the test is <, so the whole end day is
            ' included. For example, picking the 1st to the 3rd gives Qstime >= 1st 00:00 and <
            ' 4th 00:00. The left join keeps manifests whose sender has no YDT_hzGroups row; their
            ' short name is blank.
            Dim dt As DataTable = New DBClass().getTable("Select Z.ZcdNo,G.LtdShortName,Z.ZDTime,Z.Qstime,Z.TruckNo,Z.CYRen,Z.TruckFee,Z.QSNote From dbo.YDT_DHZDTable Z" & _
                " Left Join dbo.YDT_hzGroups G On G.sLtdNo=Z.sLtdNo And G.LtdNo=Z.SendLtdNo" & _
                " Where Z.sLtdNo=@sLtdNo And Z.Qstime>=@Date1 And Z.Qstime<@Date2 Order By Z.Qstime,Z.ZcdNo", _
                New SqlParameter("@sLtdNo", If(CurrentLtdNo, "")), New SqlParameter("@Date1", dtptime11.Value.Date), New SqlParameter("@Date2", dtptime12.Value.Date.AddDays(1)))
            For Each r As DataRow In dt.Rows
                dgZcd.Rows.Add(r("ZcdNo"), r("LtdShortName"), ToShortDate(r("ZDTime")), ToShortDate(r("Qstime")), r("TruckNo"), r("CYRen"), strNumber(r("TruckFee")), r("QSNote"))
            Next
        Catch ex As Exception
            MsgBox("查询错误:" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
        ' Clearing and refilling the grid can itself raise SelectionChanged. This explicit call
        ' makes sure the detail grid finally matches the current row, or is empty when no manifest
        ' was found.
        getYD()
    End Sub

    Private Sub getYD()
        ' The manifest grid also changes selection while the form is being disposed.
        If Me.Disposing Then Exit Sub
        dgView.Rows.Clear()
        ' When no manifest is current, the waybill grid stays empty after the Clear above.
        If dgZcd.CurrentRow Is Nothing Then Exit Sub
        Try
            ' Cell 0 of the manifest grid holds ZcdNo. Waybills belong to that manifest through
            ' YDT_DHTable.InNo.
            Dim dt As DataTable = New DBClass().getTable("Select * From dbo.YDT_DHTable Where sLtdNo=@sLtdNo And InNo=@InNo Order By YDNo,LNo", _
                New SqlParameter("@sLtdNo", If(CurrentLtdNo, "")), New SqlParameter("@InNo", Convert.ToString(dgZcd.CurrentRow.Cells(0).Value)))
            For Each r As DataRow In dt.Rows
                dgView.Rows.Add(r("YDNo"), r("LNo"), r("AttachID"), r("DZText"), r("shUnitName"), r("shUnitTel"), r("GoodsName"), r("Jianshu"), _
                    strYFWay(r("YFWay")), strNumber(r("TFYF")), strNumber(r("DSYF")), strNumber(r("DaishouHK")), r("YDNote"))
            Next
        Catch ex As Exception
            MsgBox("查询错误:" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub frmDHManage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        getZcd()
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        getZcd()
    End Sub

    Private Sub dgZcd_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgZcd.SelectionChanged
        getYD()
    End Sub

    Private Sub tsbNewZcd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNewZcd.Click
        Dim frm As New frmDHZcdNew
        frm.StartPosition = FormStartPosition.CenterParent
        ' The manifest list is reloaded only when the new-manifest dialog returns OK.
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then getZcd()
    End Sub

    Private Sub tsbChangeAddr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbChangeAddr.Click
        If dgView.CurrentRow Is Nothing Then
            MsgBox("请选择要修改的运单!", MsgBoxStyle.Information, "提示")
            Exit Sub
        End If
        Dim frm As New frmDHChangeAddr
        With dgView.CurrentRow
            ' These indices follow the Rows.Add order in getYD: 0 YDNo, 1 LNo, 2 AttachID, 3
            ' DZText, 9 TFYF, 10 DSYF. Cells 9 and 10 hold text formatted by strNumber, so Val
            ' turns them back into numbers.
            frm.mYDNo = .Cells(0).Value.ToString
            frm.mLNo = CShort(.Cells(1).Value)
            frm.mAttachID = .Cells(2).Value.ToString
            frm.mOldCity = .Cells(3).Value.ToString
            frm.mOldYF = CSng(Val(.Cells(9).Value))
            frm.mOldDSYF = CSng(Val(.Cells(10).Value))
        End With
        frm.StartPosition = FormStartPosition.CenterParent
        ' Only the waybill grid is reloaded after an address change; the manifest grid and its
        ' selection stay as they are.
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then getYD()
    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Me.Close()
    End Sub
End Class
