Imports System.Data.SqlClient

''' <summary>
''' 大客户月结运费: the waybills a customer (tyUnitNo) sent from this branch in one month, with the
''' month's totals; 运费合计 is its paid plus collect freight.
''' </summary>
Public Class frmGuestYJYF

    ''' <summary>
    ''' Fills cboGuests with a blank first entry (No "0") and then the branch's customers. A failed
    ''' load is swallowed, which leaves only the blank entry.
    ''' </summary>
    Private Sub chGuests()
        Dim dt As New DataTable
        dt.Columns.Add("No", GetType(String))
        dt.Columns.Add("Name", GetType(String))
        ' Index 0 is the placeholder that getSearch refuses as "no customer chosen".
        dt.Rows.Add("0", "")
        Try
            Dim dtg As DataTable = New DBClass().getGuests(CurrentLtdNo)
            For i As Integer = 0 To dtg.Rows.Count - 1
                dt.Rows.Add(dtg.Rows(i)("GuestNo"), dtg.Rows(i)("GuestName"))
            Next
        Catch ex As Exception
        End Try
        With cboGuests
            .DataSource = dt
            .DisplayMember = "Name"
            .ValueMember = "No"
            .SelectedIndex = 0
        End With
    End Sub

    ''' <summary>
    ''' Lists the chosen customer's waybills sent from this branch in the month of dtpMonth. It then
    ''' adds a coloured totals row and puts the combined freight in txtSumYF, showing a wait window
    ''' while it runs.
    ''' </summary>
    Private Sub getSearch()
        If cboGuests.SelectedIndex < 1 Then
            MsgBox("请选择客户!", MsgBoxStyle.Information, "提示")
            cboGuests.Focus()
            Exit Sub
        End If
        Dim msg As New frmMsg
        msg.MSGT = "正在查询,请稍候..."
        msg.Show()
        msg.Refresh()

        Dim dt As DataTable
        Dim k, sumJianshu As Integer
        Dim sumYFYF, sumTFYF As Single
        ' The range runs from the 1st of the month up to, but not including, the 1st of the next
        ' month. For example, picking 15 March gives 1 March <= shoulitime < 1 April, so every
        ' time on 31 March is included.
        Dim month1 As Date = New Date(dtpMonth.Value.Year, dtpMonth.Value.Month, 1)
        dgView.Rows.Clear()
        Try
            dt = New DBClass().getTable("Select YDNo,LNo,AttachID,shoulitime,DZText,shUnitName,Jianshu,YFWay,YFYF,TFYF From dbo.YDT_YDFTable " & _
                                        "Where sLtdNo=@sLtdNo And tyUnitNo=@tyUnitNo And shoulitime>=@Date1 And shoulitime<@Date2 Order By shoulitime,YDNo,LNo", _
                                        New SqlParameter("@sLtdNo", If(CurrentLtdNo, "")), New SqlParameter("@tyUnitNo", cboGuests.SelectedValue.ToString), _
                                        New SqlParameter("@Date1", month1), New SqlParameter("@Date2", month1.AddMonths(1)))
            For i As Integer = 0 To dt.Rows.Count - 1
                With dt.Rows(i)
                    dgView.Rows.Add(.Item("YDNo"), .Item("LNo"), .Item("AttachID"), ToShortDate(.Item("shoulitime")), .Item("DZText"), .Item("shUnitName"), .Item("Jianshu"), strYFWay(.Item("YFWay")), strNumber(.Item("YFYF"), 1), strNumber(.Item("TFYF"), 1))
                    ' The sums use the raw column values, not the one-decimal text shown in the
                    ' cells.
                    sumJianshu += CInt(.Item("Jianshu"))
                    sumYFYF += CSng(.Item("YFYF"))
                    sumTFYF += CSng(.Item("TFYF"))
                End With
            Next
            ' k is the index of the totals row, which is marked only by its colour; three waybills
            ' give "合计共3票".
            k = dgView.Rows.Add("合计共" & dt.Rows.Count.ToString & "票", "", "", "", "", "", sumJianshu, "", strNumber(sumYFYF, 1), strNumber(sumTFYF, 1))
            dgView.Rows(k).DefaultCellStyle.BackColor = Color.LightBlue
            ' For example, a paid total of 120 and a collect total of 80 give 200.
            txtSumYF.Text = strNumber(sumYFYF + sumTFYF, 1)
            msg.Close()
        Catch ex As Exception
            ' The wait window is closed on both paths, so a failed query does not leave it open
            ' behind the error message.
            msg.Close()
            MsgBox("查询错误:" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub frmGuestYJYF_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The box shows a computed sum, so it is not meant for typing.
        txtSumYF.ReadOnly = True
        chGuests()
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        getSearch()
    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Me.Close()
    End Sub
End Class
