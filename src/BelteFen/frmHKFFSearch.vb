''' <summary>
''' 代收款发放记录: the payout lists (YDT_HKFFZDTable) of one type between two days, with a totals row.
''' </summary>
Public Class frmHKFFSearch
    ''' <summary>HKFFType of the lists shown: 1 银行转帐 (frmHKFFBank), 2 手工发放 (frmHKFFMen).</summary>
    Public m_FFType As Short

    ''' <summary>
    ''' Lists the payout lists of type m_FFType dated from dtptime1's day through dtptime2's day,
    ''' newest first, and ends with a totals row. m_FFType must be set before the form is shown,
    ''' because Load runs the first search with it.
    ''' </summary>
    Private Sub getSearch()
        Dim i, k As Integer
        Dim sumPS As Integer = 0
        Dim sumDSHK, sumDSYF, sumKFYF, sumFee, sumYFJE As Single
        dgView.Rows.Clear()
        Try
            Dim cmdText As String = "Select ZcdNo,HKFFDate,LKRen,ZJHM,sumPiaoshu,sumDaishouHK,sumDaishouYF,sumKFYF,sumDSFee,sumYFJE,UserNo,HKFFNote From dbo.YDT_HKFFZDTable"
            cmdText += " Where sLtdNo=@sLtdNo And HKFFType=@HKFFType And HKFFDate>=@Date1 And HKFFDate<@Date2 Order By HKFFDate Desc,ZcdNo Desc"
            ' The end bound is the day after dtptime2 and is excluded, so picking 1 to 3 May gives
            ' 1 May <= HKFFDate < 4 May.
            Dim dt As DataTable = New DBClass().getTable(cmdText, New SqlClient.SqlParameter("@sLtdNo", If(CurrentLtdNo, "")), New SqlClient.SqlParameter("@HKFFType", CInt(m_FFType)), _
                New SqlClient.SqlParameter("@Date1", dtptime1.Value.Date), New SqlClient.SqlParameter("@Date2", dtptime2.Value.Date.AddDays(1)))
            For i = 0 To dt.Rows.Count - 1
                With dt.Rows(i)
                    dgView.Rows.Add(.Item("ZcdNo"), ToShortDate(.Item("HKFFDate")), .Item("LKRen"), .Item("ZJHM"), .Item("sumPiaoshu"), hjNumber(.Item("sumDaishouHK"), 1), hjNumber(.Item("sumDaishouYF"), 1), hjNumber(.Item("sumKFYF"), 1), hjNumber(.Item("sumDSFee"), 1), hjNumber(.Item("sumYFJE"), 1), .Item("UserNo"), .Item("HKFFNote"))
                    ' The sums use the raw column values, not the formatted cell text.
                    sumPS += .Item("sumPiaoshu")
                    sumDSHK += .Item("sumDaishouHK")
                    sumDSYF += .Item("sumDaishouYF")
                    sumKFYF += .Item("sumKFYF")
                    sumFee += .Item("sumDSFee")
                    sumYFJE += .Item("sumYFJE")
                End With
            Next
            ' After the loop, i equals the row count, so five lists give "合计共5单" and no lists give
            ' "合计共0单".
            k = dgView.Rows.Add("", "合计共" & i.ToString & "单", "", "", sumPS, hjNumber(sumDSHK, 1), hjNumber(sumDSYF, 1), hjNumber(sumKFYF, 1), hjNumber(sumFee, 1), hjNumber(sumYFJE, 1))
            dgView.Rows(k).DefaultCellStyle.BackColor = Color.LightBlue
        Catch ex As Exception
            MsgBox("加载数据错误!" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub frmHKFFSearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        getSearch()
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        getSearch()
    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Me.Close()
    End Sub
End Class
