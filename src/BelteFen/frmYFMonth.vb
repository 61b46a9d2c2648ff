Imports System.Data.SqlClient

''' <summary>
''' 运费月结: the departure settlements of frmYFJS0/frmYFJS1 (YDT_YFJSTable YDType 0 with their
''' YDT_FCTable manifests) by partner, state and settlement date; 运费结清 marks the selected ones
''' IsJZ=1.
''' </summary>
Public Class frmYFMonth

    ''' <summary>
    ''' Index 0 (value -1, blank) means any state. getSearch filters by state only when a later item
    ''' is chosen.
    ''' </summary>
    Private Sub chState()
        Dim dt As New DataTable()
        dt.Columns.Add("No", GetType(System.String))
        dt.Columns.Add("Name", GetType(System.String))
        dt.Rows.Add("-1", "")
        dt.Rows.Add("0", "未结帐")
        dt.Rows.Add("1", "已结帐")
        With cboState
            .DataSource = dt
            .DisplayMember = "Name"
            .ValueMember = "No"
            .SelectedIndex = 0
        End With
    End Sub

    Private Sub InitControl()
        ' A failure to load the partner list is ignored, so the form still opens.
        chState()
        Try
            Dim db As New DBClass()
            db.chhzGroups(CurrentLtdNo, cboEndLtd)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Fills dgView with the matching settlements plus one totals row. frmMsg stays visible until
    ''' the query finishes or fails.
    ''' </summary>
    Private Sub getSearch()
        Dim msg As New frmMsg
        msg.MSGT = "正在查询,请稍候..."
        msg.Show()
        msg.Refresh()

        Dim db As New DBClass
        Dim i, k As Integer
        Dim sql As String
        Dim dt As DataTable
        Dim paras As New List(Of SqlParameter)
        Dim sumYFYF, sumTFYF, sumTruckFee, sumZYF, sumTC, sumYSJE, sumYFJE As Single
        Me.dgView.Rows.Clear()
        Try
            ' Without the date filter only the 100 most recent manifests are listed, as in frmDHYFMonth.
            sql = "Select" & If(chkZDTime.Checked, "", " Top 100") & " JS.ZcdNo,JS.sumYFYF,JS.sumTFYF,JS.sumZYF,JS.sumTC,JS.YSJE,JS.YFJE,JS.IsJZ,JS.JSDate,ZD.ZDTime,ZD.TruckFee From dbo.YDT_YFJSTable JS "
            ' The join brings in the manifest time used for ordering and the manifest's truck fee.
            ' A settlement whose manifest row is missing is not listed.
            sql += " JOIN dbo.YDT_FCTable ZD On JS.ZcdNo=ZD.ZcdNo And JS.sLtdNo=ZD.sLtdNo "
            sql += " Where JS.sLtdNo=@sLtdNo And JS.YDType=0"
            paras.Add(New SqlParameter("@sLtdNo", If(CurrentLtdNo, "")))
            If chkZDTime.Checked Then
                ' Date2 is the day after the end date and is exclusive, so the whole end day is
                ' included: a one-day range takes everything from its midnight up to, but not
                ' including, the next midnight.
                sql += " And JS.JSDate>=@Date1 And JS.JSDate<@Date2"
                paras.Add(New SqlParameter("@Date1", dtptime11.Value.Date))
                paras.Add(New SqlParameter("@Date2", dtptime12.Value.Date.AddDays(1)))
            End If
            ' Index 0 of the partner list means all partners.
            If cboEndLtd.SelectedIndex > 0 Then
                sql += " And JS.hzLtdNo=@hzLtdNo"
                paras.Add(New SqlParameter("@hzLtdNo", cboEndLtd.SelectedValue.ToString.Trim))
            End If
            If cboState.SelectedIndex > 0 Then
                sql += " And JS.IsJZ=@IsJZ"
                ' The value is 0 or 1, taken from chState's table.
                paras.Add(New SqlParameter("@IsJZ", Int16.Parse(cboState.SelectedValue.ToString)))
            End If
            sql += " Order by ZD.ZDTime Desc"
            dt = db.getTable(sql, paras.ToArray)
            For i = 0 To dt.Rows.Count - 1
                With dt.Rows(i)
                    ' Column 0 is ZcdNo, which tsbMonthYF uses as the key.
                    dgView.Rows.Add(.Item("ZcdNo"), ToShortDate(.Item("ZDTime")), strNumber(.Item("sumYFYF"), 1), strNumber(.Item("sumTFYF"), 1), strNumber(.Item("TruckFee"), 1), strNumber(.Item("sumZYF"), 1), strNumber(.Item("sumTC"), 1), strNumber(.Item("YSJE"), 1), strNumber(.Item("YFJE"), 1), ToShortDate(.Item("JSDate")), If(CShort(.Item("IsJZ")) = 1, "已结帐", "未结帐"))
                    ' The totals add the raw values, not the rounded text shown in the cells.
                    sumYFYF += CSng(.Item("sumYFYF"))
                    sumTFYF += CSng(.Item("sumTFYF"))
                    sumTruckFee += CSng(.Item("TruckFee"))
                    sumZYF += CSng(.Item("sumZYF"))
                    sumTC += CSng(.Item("sumTC"))
                    sumYSJE += CSng(.Item("YSJE"))
                    sumYFJE += CSng(.Item("YFJE"))
                End With
            Next
            ' The totals row has an empty column 0, which tsbMonthYF skips. The count in column 1
            ' is the number of settlements listed.
            k = dgView.Rows.Add("", "合计共" & dt.Rows.Count.ToString & "票", strNumber(sumYFYF, 1), strNumber(sumTFYF, 1), strNumber(sumTruckFee, 1), strNumber(sumZYF, 1), strNumber(sumTC, 1), strNumber(sumYSJE, 1), strNumber(sumYFJE, 1))
            dgView.Rows(k).DefaultCellStyle.BackColor = Color.LightBlue
            msg.Close()
        Catch ex As Exception
            msg.Close()
            MsgBox("加载数据错误!" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub frmYFMonth_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitControl()
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        getSearch()
    End Sub

    Private Sub tsbMonthYF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbMonthYF.Click
        If dgView.SelectedRows.Count = 0 Then Exit Sub
        ' Any answer other than No goes on.
        If MsgBox("确定要结清选中的运费吗?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "提示") = MsgBoxResult.No Then Exit Sub
        Try
            ' Each update commits on its own, with no transaction. Rows updated before an
            ' exception stay IsJZ=1, and the list is not reloaded.
            Using conn As New SqlConnection(GetConnString())
                conn.Open()
                Using cmd As New SqlCommand("Update dbo.YDT_YFJSTable Set IsJZ=1 Where sLtdNo=@sLtdNo And ZcdNo=@ZcdNo And YDType=0", conn)
                    cmd.Parameters.AddWithValue("@sLtdNo", If(CurrentLtdNo, ""))
                    cmd.Parameters.Add("@ZcdNo", SqlDbType.VarChar, 30)
                    For Each r As DataGridViewRow In dgView.SelectedRows
                        ' The totals row has no manifest number.
                        If Convert.ToString(r.Cells(0).Value) <> "" Then
                            cmd.Parameters("@ZcdNo").Value = r.Cells(0).Value.ToString
                            ' The statement also matches on YDType=0, so only departure
                            ' settlements are closed.
                            cmd.ExecuteNonQuery()
                        End If
                    Next
                End Using
            End Using
        Catch ex As Exception
            MsgBox("结清失败:" & ex.Message, MsgBoxStyle.Information, "提示")
            Exit Sub
        End Try
        ' Reloads the list to show the new state.
        getSearch()
    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Me.Close()
    End Sub
End Class
