''' <summary>
''' 代收款未转帐清单: waybills whose collected money waits for payout but cannot go by bank, because
''' the consignor had no account (IsZZ 0) when the waybill was taken.
''' </summary>
Public Class frmHKNoZZhang

    ''' <summary>
    ''' Lists every collected, unpaid waybill of the branch that has IsZZ 0 and collected money,
    ''' whether or not it has been reviewed. Rows are ordered by consignor name, and a coloured
    ''' totals row follows.
    ''' </summary>
    Private Sub getSearch()
        Dim i, k As Integer
        Dim sumDSHK, sumDSYF As Single
        dgView.Rows.Clear()
        Try
            Dim cmdText As String = "Select YDNo,LNo,AttachID,shoulitime,DZText,tyUnitName,tyUnitTel,shUnitName,ssDaishouHK,ssDSYF From dbo.YDT_YDFTable"
            cmdText += " Where sLtdNo=@sLtdNo And (ssDSYF>0 Or ssDaishouHK>0) And IsZZ=0 And HKState=1 And HKFState=0 Order By tyUnitName,shoulitime"
            Dim dt As DataTable = New DBClass().getTable(cmdText, New SqlClient.SqlParameter("@sLtdNo", If(CurrentLtdNo, "")))
            For i = 0 To dt.Rows.Count - 1
                With dt.Rows(i)
                    dgView.Rows.Add(.Item("YDNo"), .Item("LNo"), .Item("AttachID"), ToShortDate(.Item("shoulitime")), .Item("DZText"), .Item("tyUnitName"), .Item("tyUnitTel"), .Item("shUnitName"), hjNumber(.Item("ssDaishouHK"), 1), hjNumber(.Item("ssDSYF"), 1))
                    ' The sums use the raw values, not the formatted cells.
                    sumDSHK += .Item("ssDaishouHK")
                    sumDSYF += .Item("ssDSYF")
                End With
            Next
            ' i ends at the row count, so an empty result still shows a totals row of "合计共0票".
            k = dgView.Rows.Add("合计共" & i.ToString & "票", "", "", "", "", "", "", "", hjNumber(sumDSHK, 1), hjNumber(sumDSYF, 1))
            dgView.Rows(k).DefaultCellStyle.BackColor = Color.LightBlue
        Catch ex As Exception
            MsgBox("加载数据错误!" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub frmHKNoZZhang_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        getSearch()
    End Sub

    Private Sub tsbSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSearch.Click
        getSearch()
    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Me.Close()
    End Sub
End Class
