Public Class frmDHZYSKManage

    Private Sub getSearch()
        Dim db As New DBClass
        Dim dat As DataTable
        Dim NowRow As Integer = 0
        Dim sql As String
        Try
            ' Cleared first so repeated searches don't append.
            dgView.Rows.Clear()
            sql = "Select HKNo,LRRQ,sumPiaoshu,sumDSHK,sumDSYF,sumHFJE,HKJE,EDName,HNote From YDT_ZYHKHTable Where sLtdNo='" & Replace(CurrentLtdNo, "'", "''") & "'"
            ' DateDiff in days ignores time of day, so a record matches when its LRRQ falls on or
            ' between the two picked dates, both ends included.
            sql = sql & " And (DateDiff(d,LRRQ,'" & dtptime11.Value & "')<=0 And DateDiff(d,LRRQ,'" & dtptime12.Value & "')>=0)"
            dat = db.ExecuteSqlDt(sql)
            If Not dat Is Nothing Then
                While NowRow <= dat.Rows.Count() - 1
                    ' The Select column order must match the grid's column order. A null LRRQ
                    ' makes CDate throw, which stops filling and shows the error.
                    dgView.Rows.Add(dat.Rows(NowRow).Item(0), ToShortDate(CDate(dat.Rows(NowRow).Item(1))), dat.Rows(NowRow).Item(2), dat.Rows(NowRow).Item(3), dat.Rows(NowRow).Item(4), dat.Rows(NowRow).Item(5), dat.Rows(NowRow).Item(6), dat.Rows(NowRow).Item(7), dat.Rows(NowRow).Item(8))
                    NowRow = NowRow + 1
                End While
            End If
        Catch vError As Exception
            MsgBox("查询错误:" & vError.Message, MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub tsbNewZcd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNewZcd.Click
        Dim frm As New frmDHZYHKAdd
        frm.StartPosition = FormStartPosition.CenterParent
        frm.ShowDialog()
        If frm.DialogResult = Windows.Forms.DialogResult.OK Then
            getSearch()
        End If
    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Me.Close()
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click, tsbRefreshData.Click
        getSearch()
    End Sub
End Class
