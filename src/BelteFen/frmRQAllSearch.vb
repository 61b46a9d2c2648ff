Imports System.Data.SqlClient

''' <summary>
''' 柜员日清查询(全部): every teller's waybills of the branch on one day, a subtotal row per teller
''' and a total row; 修改运费 (or a double-click) opens frmYFModify on the selected waybill.
''' </summary>
Public Class frmRQAllSearch

    ''' <summary>
    ''' Columns 0, 3, 7 and 9 to 12 are filled. Column 1, the waybill number, stays empty so that
    ''' ModifyYF skips these rows. uSum(0), the piece total, is shown raw, and the four money sums
    ''' go through strNumber. The returned row index goes unused by both callers.
    ''' </summary>
    Private Function AddTotal(ByVal uCaption As String, ByVal uCount As Integer, ByVal uSum() As Single) As Integer
        Dim k As Integer = dgView.Rows.Add(uCaption, "", "", uCount.ToString & "票", "", "", "", uSum(0), "", strNumber(uSum(1), 1), strNumber(uSum(2), 1), strNumber(uSum(3), 1), strNumber(uSum(4), 1))
        dgView.Rows(k).DefaultCellStyle.BackColor = Color.LightBlue
        Return k
    End Function

    Private Sub getSearch()
        ' Show followed by Refresh paints the wait form before the blocking query runs. Both the
        ' success path and the catch close it.
        Dim msg As New frmMsg
        msg.MSGT = "正在查询,请稍候..."
        msg.Show()
        msg.Refresh()

        Dim dt As DataTable
        Dim sUserNo As String = Nothing
        Dim n As Integer = 0
        ' Index 0 to 4 of each array stands for Jianshu, YFYF, TFYF, DSYF and DaishouHK, the order
        ' v is built in below.
        Dim sumUser(4), sumAll(4), v(4) As Single
        dgView.Rows.Clear()
        Try
            ' The range from the chosen date up to, but not including, the next midnight covers
            ' that whole day. Ordering by UserNo keeps each teller's rows together, which the
            ' subtotal break below depends on.
            dt = New DBClass().getTable("Select UserNo,YDNo,LNo,AttachID,DZText,tyUnitName,shUnitName,Jianshu,YFWay,YFYF,TFYF,DSYF,DaishouHK From dbo.YDT_YDFTable " & _
                                        "Where sLtdNo=@sLtdNo And shoulitime>=@Date1 And shoulitime<@Date2 Order By UserNo,YDNo,LNo", _
                                        New SqlParameter("@sLtdNo", If(CurrentLtdNo, "")), New SqlParameter("@Date1", dtpDate.Value.Date), New SqlParameter("@Date2", dtpDate.Value.Date.AddDays(1)))
            For i As Integer = 0 To dt.Rows.Count - 1
                With dt.Rows(i)
                    ' A change of UserNo closes the previous teller's group. For rows A, A, B, the
                    ' subtotal "A 小计" with 2票 is written when B arrives, and the counters restart
                    ' for B.
                    If sUserNo IsNot Nothing AndAlso .Item("UserNo").ToString <> sUserNo Then
                        AddTotal(sUserNo & " 小计", n, sumUser)
                        n = 0
                        sumUser = New Single(4) {}
                    End If
                    sUserNo = .Item("UserNo").ToString
                    ' CSng throws on a DBNull amount. The catch then leaves a partly filled grid
                    ' with no total rows.
                    v = New Single() {CSng(.Item("Jianshu")), CSng(.Item("YFYF")), CSng(.Item("TFYF")), CSng(.Item("DSYF")), CSng(.Item("DaishouHK"))}
                    For j As Integer = 0 To 4
                        sumUser(j) += v(j)
                        sumAll(j) += v(j)
                    Next
                    n += 1
                    dgView.Rows.Add(sUserNo, .Item("YDNo"), .Item("LNo"), .Item("AttachID"), .Item("DZText"), .Item("tyUnitName"), .Item("shUnitName"), .Item("Jianshu"), strYFWay(.Item("YFWay")), strNumber(v(1), 1), strNumber(v(2), 1), strNumber(v(3), 1), strNumber(v(4), 1))
                End With
            Next
            ' The last teller's group has no following row to trigger its subtotal, so it is
            ' written here. With no rows at all, only the 合计 row appears, with 0票.
            If sUserNo IsNot Nothing Then AddTotal(sUserNo & " 小计", n, sumUser)
            AddTotal("合计", dt.Rows.Count, sumAll)
            msg.Close()
        Catch ex As Exception
            msg.Close()
            MsgBox("查询错误:" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    ''' <summary>
    ''' Total rows carry no waybill number and open nothing. The list is read again after a
    ''' correction is saved.
    ''' </summary>
    Private Sub ModifyYF()
        If dgView.CurrentRow Is Nothing Then Exit Sub
        Dim r As DataGridViewRow = dgView.CurrentRow
        If Convert.ToString(r.Cells(1).Value) = "" Then Exit Sub
        Dim frm As New frmYFModify
        frm.m_YDNo = r.Cells(1).Value.ToString
        ' Column 2 must convert to Short, or CShort throws here.
        frm.m_LNo = CShort(r.Cells(2).Value)
        frm.m_DZText = Convert.ToString(r.Cells(4).Value)
        frm.StartPosition = FormStartPosition.CenterParent
        ' The list is reloaded only when the dialog returns OK.
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then getSearch()
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        getSearch()
    End Sub

    Private Sub tsbModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbModify.Click
        ModifyYF()
    End Sub

    Private Sub dgView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgView.DoubleClick
        ModifyYF()
    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Me.Close()
    End Sub
End Class
