''' <summary>
''' 大客户转帐清单: each customer's bank transfer flag and account (YDT_Guests IsZZ, CardNo), which the
''' waybill entry copies onto his new waybills.
''' </summary>
Public Class frmGuestZZManage

    ''' <summary>
    ''' Reloads every customer of the branch. Each row's Tag keeps its loaded flag and account as
    ''' RowValue text, so tsbSave can tell which rows were edited.
    ''' </summary>
    Private Sub getSearch()
        Dim i, k As Integer
        dgView.Rows.Clear()
        Try
            Dim dt As DataTable = New DBClass().getGuests(CurrentLtdNo)
            For i = 0 To dt.Rows.Count - 1
                With dt.Rows(i)
                    ' IsZZ 1 shows as a ticked box; any other value shows unticked.
                    k = dgView.Rows.Add(.Item("GuestNo"), .Item("GuestName"), .Item("telephone"), CShort(.Item("IsZZ")) = 1, .Item("CardNo"))
                    dgView.Rows(k).Tag = RowValue(dgView.Rows(k))
                End With
            Next
        Catch ex As Exception
            MsgBox("加载数据错误!" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    ''' <summary>
    ''' Joins the tick and the trimmed account. A ticked row with account " 123 " gives "True|123",
    ''' and an unticked row with a null account gives "False|".
    ''' </summary>
    Private Function RowValue(ByVal row As DataGridViewRow) As String
        Return CBool(row.Cells(3).Value).ToString & "|" & CStr(row.Cells(4).Value & "").Trim
    End Function

    Private Sub frmGuestZZManage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        getSearch()
    End Sub

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        ' Commits the cell still being edited, so its new value takes part in the comparison with
        ' Tag.
        dgView.EndEdit()
        Try
            Using sqlconn As New SqlClient.SqlConnection(GetConnString())
                sqlconn.Open()
                Dim sqlcmd As New SqlClient.SqlCommand("Update dbo.YDT_Guests Set IsZZ=@IsZZ,CardNo=@CardNo Where sLtdNo=@sLtdNo And GuestNo=@GuestNo", sqlconn)
                For Each row As DataGridViewRow In dgView.Rows
                    ' Only changed rows are written, so other users' changes to the rest are kept.
                    If RowValue(row) = row.Tag Then Continue For
                    sqlcmd.Parameters.Clear()
                    sqlcmd.Parameters.AddWithValue("@IsZZ", If(CBool(row.Cells(3).Value), 1, 0))
                    sqlcmd.Parameters.AddWithValue("@CardNo", CStr(row.Cells(4).Value & "").Trim)
                    sqlcmd.Parameters.AddWithValue("@sLtdNo", If(CurrentLtdNo, ""))
                    sqlcmd.Parameters.AddWithValue("@GuestNo", CStr(row.Cells(0).Value))
                    ' There is no transaction, so rows written before a failure stay written and
                    ' their Tags already match.
                    sqlcmd.ExecuteNonQuery()
                    ' Tag takes the saved value, so a second save without new edits writes
                    ' nothing.
                    row.Tag = RowValue(row)
                Next
            End Using
            MsgBox("保存成功!", MsgBoxStyle.Information, "提示")
        Catch ex As Exception
            MsgBox("保存失败:" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Me.Close()
    End Sub
End Class
