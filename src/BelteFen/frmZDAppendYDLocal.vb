''' <summary>
''' Lets the user pick local waybills that are not yet attached and append them to the load list
''' named by mZcdNo. On load, the grid is filled with waybills whose IsZD and IsUpload flags are 0
''' and whose EndLtdNo matches the second hyphen-separated part of mZcdNo, and every row starts
''' unticked. Ending an edit in tick column 0 reruns ShowTJ, which recounts the ticked rows and sums
''' their fee columns into read-only boxes. The OK button then runs one transaction: it marks each
''' ticked waybill as attached to mZcdNo and adds the boxed totals onto the matching YDT_FCTable
''' row, committing only when every update hits exactly one row.
''' </summary>
Public Class frmZDAppendYDLocal

    ''' <summary>
    ''' Must be set by the caller before Load, because it is shown in lblNo, split to filter the
    ''' waybills, written to outNo and used to find the YDT_FCTable row.
    ''' </summary>
    Public mZcdNo As String
    '合计数量
    Private Sub ShowTJ()
        ' Walks every grid row and sums only the ticked ones, using the column layout built in
        ' getDataBind. A ticked row with a non-numeric amount makes Single.Parse throw, and the
        ' exception passes out to the caller.
        Dim I As Integer = 0
        Dim intS As Integer = 0
        Dim i2 As Integer = 0
        Dim intJianshu As Integer = 0
        Dim floYFYF As Single = 0
        Dim floTFYF As Single = 0
        Dim floZSF As Single = 0
        Dim floBJF As Single = 0
        Dim floDRHK As Single = 0
        Dim floDSYF As Single = 0
        Dim floYE As Single = 0
        intS = dgView.Rows.Count

        For I = 0 To intS - 1

            ' The tick cell's text ("True" or "False") is converted to Boolean by Visual Basic, so
            ' only rows whose tick reads True are counted.
            If dgView.Rows(I).Cells(0).Value.ToString Then
                '件数
                intJianshu = intJianshu + Single.Parse(dgView.Rows(I).Cells(11).Value.ToString.Trim)
                '已付运费
                If dgView.Rows(I).Cells(12).Value.ToString.Trim.Length > 0 _
                AndAlso dgView.Rows(I).Cells(13).Value.ToString.Trim <> "免费" Then
                    floYFYF = floYFYF + Single.Parse(dgView.Rows(I).Cells(12).Value.ToString)
                End If
                '提付运费
                If dgView.Rows(I).Cells(14).Value.ToString.Trim.Length > 0 Then
                    floTFYF = floTFYF + Single.Parse(dgView.Rows(I).Cells(14).Value.ToString)
                End If
                '代收货款
                If dgView.Rows(I).Cells(16).Value.ToString.Trim.Length > 0 Then
                    floDRHK = floDRHK + Single.Parse(dgView.Rows(I).Cells(16).Value.ToString)
                End If
                '代收运费
                If dgView.Rows(I).Cells(15).Value.ToString.Trim.Length > 0 Then
                    floDSYF = floDSYF + Single.Parse(dgView.Rows(I).Cells(15).Value.ToString)
                End If
                '直送费
                If dgView.Rows(I).Cells(17).Value.ToString.Trim.Length > 0 Then
                    floZSF = floZSF + Single.Parse(dgView.Rows(I).Cells(17).Value.ToString)
                End If
                '保价费
                If dgView.Rows(I).Cells(18).Value.ToString.Trim.Length > 0 Then
                    floBJF = floBJF + Single.Parse(dgView.Rows(I).Cells(18).Value.ToString)
                End If
                i2 = i2 + 1
            End If
        Next
        ' i2 counts the ticked rows, and btnOK_Click reads this box to decide whether anything was
        ' chosen.
        txtPiaoshu.Text = i2.ToString
        txtJianshu.Text = intJianshu.ToString
        ' All money totals go through strNumber with 1, and btnOK_Click later parses these box
        ' texts back with Single.Parse.
        txtYFYF.Text = strNumber(floYFYF, 1)
        txtTFYF.Text = strNumber(floTFYF, 1)
        txtDSHK.Text = strNumber(floDRHK, 1)
        txtDSYF.Text = strNumber(floDSYF, 1)
        txtZSF.Text = strNumber(floZSF, 1)
        txtBJF.Text = strNumber(floBJF, 1)
    End Sub
    ''' <summary>
    ''' Read-only text boxes normally turn grey, so the white background keeps the computed totals
    ''' looking like ordinary fields.
    ''' </summary>
    Private Sub InitControl()
        lblNo.Text = mZcdNo

        txtPiaoshu.ReadOnly = True
        txtJianshu.ReadOnly = True
        txtYFYF.ReadOnly = True
        txtTFYF.ReadOnly = True
        txtDSYF.ReadOnly = True
        txtDSHK.ReadOnly = True
        txtBJF.ReadOnly = True
        txtZSF.ReadOnly = True

        txtPiaoshu.BackColor = Color.White
        txtJianshu.BackColor = Color.White
        txtYFYF.BackColor = Color.White
        txtTFYF.BackColor = Color.White
        txtDSYF.BackColor = Color.White
        txtDSHK.BackColor = Color.White
        txtBJF.BackColor = Color.White
        txtZSF.BackColor = Color.White
    End Sub
    ''' <summary>
    ''' Loads the candidate waybills into dgView, unticked, then refreshes the totals.
    ''' </summary>
    Private Sub getDataBind()
        Dim oDB As New DBClassOLE
        Dim strSql As String
        Dim dtTmp As DataTable
        Dim i As Integer
        Dim floDR As Single = 0
        Dim floDC As Single = 0

        Dim strIDs As String = ""
        Dim intI As Integer = 0

        Try
            ' Only the second hyphen-separated part of mZcdNo is matched. For example, "A-B-C"
            ' gives "B". Without a hyphen, index 1 does not exist, and the message box below
            ' reports the error.
            strSql = "Select * From YDT_YDFTable Where  IsZD=0 And EndLtdNo='" & _
            mZcdNo.Split("-"c)(1) & "' And IsUpload=0"
            dtTmp = oDB.ExecuteSqlDt(strSql)
            If Not dtTmp Is Nothing Then
                For i = 0 To dtTmp.Rows.Count - 1
                    With dgView.Rows
                        ' The column order fixed here (0 tick, 1 YDNo, 11 Jianshu, 12 YFYF, 13
                        ' payment way, 14 TFYF, 15 DSYF, 16 DaishouHK, 17 ZSF, 18 BJF) is the one
                        ' ShowTJ and btnOK_Click index into.
                        .Add(False, dtTmp.Rows(i).Item("YDNo"), "0", _
                             dtTmp.Rows(i).Item("AttachID"), _
                             ToShortDate(dtTmp.Rows(i).Item("shoulitime")), _
                             dtTmp.Rows(i).Item("DZText"), _
                             dtTmp.Rows(i).Item("tyUnitName"), dtTmp.Rows(i).Item("tyUnitTel"), _
                             dtTmp.Rows(i).Item("shUnitName"), dtTmp.Rows(i).Item("shUnitTel"), _
                             dtTmp.Rows(i).Item("GoodsName"), dtTmp.Rows(i).Item("Jianshu"), _
                             strNumber(dtTmp.Rows(i).Item("YFYF")), strYFWay(dtTmp.Rows(i).Item("YFWay")), _
                             strNumber(dtTmp.Rows(i).Item("TFYF")), strNumber(dtTmp.Rows(i).Item("DSYF")), _
                             strNumber(dtTmp.Rows(i).Item("DaishouHK")), strNumber(dtTmp.Rows(i).Item("ZSF")), _
                             strNumber(dtTmp.Rows(i).Item("BJF")), dtTmp.Rows(i).Item("YDNote"))
                    End With
                Next
            End If
            ' Since every row was added unticked, this sets all boxes to zero totals.
            Call ShowTJ()

        Catch e As Exception
            MsgBox("加载数据错误:" & e.Message, MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    ''' <summary>
    ''' InitControl must run first so lblNo and the read-only boxes are set before rows and totals
    ''' arrive.
    ''' </summary>
    Private Sub frmZDAppendYDLocal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call InitControl()
        Call getDataBind()
    End Sub

    Private Sub dgView_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgView.CellEndEdit
        ' Only the tick column affects the totals, so edits in other columns skip the recount.
        If e.ColumnIndex = 0 Then
            Try
                Call ShowTJ()
            Catch ex As Exception
                MsgBox("错误：" & ex.Message, MsgBoxStyle.Information, "提示")
                ' The edit has already ended, so the tick whose totals could not be computed is
                ' taken off by hand and the totals are worked out again without it.
                dgView.CancelEdit()
                dgView.Rows(e.RowIndex).Cells(0).Value = False
                Call ShowTJ()
            End Try
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The count tested next is the one ShowTJ last wrote to txtPiaoshu, so the totals saved
        ' below are those last shown.
        If dgView.Rows.Count = 0 Then Exit Sub
        If Integer.Parse(txtPiaoshu.Text.Trim) = 0 Then
            MsgBox("请选择要追加的运单!", MsgBoxStyle.Information, "提示")
            Exit Sub
        End If

        Dim i As Integer
        Dim sqlStr As String

        Dim frmmsg As New frmMsg
        Dim strDBConn As String

        With frmmsg
            .MSGT = "正在保存,请稍候..."
            ' Refresh paints the message form at once, before the blocking database work starts.
            .Show()
            .Refresh()
        End With

        strDBConn = _
          GetOleDbConnString()
        Dim conn As New OleDb.OleDbConnection(strDBConn)
        ' A failed Open is ignored here, and the connection state checked next decides whether to
        ' go on.
        Try
            conn.Open()
        Catch
        End Try
        If conn.State <> ConnectionState.Open Then
            If conn.State <> ConnectionState.Closed Then conn.Close()
            frmmsg.Close()
            MsgBox("不能连接到数据库,请检查数据连接!", MsgBoxStyle.Information, "提示")
            Exit Sub
        End If

        Dim cmd As New OleDb.OleDbCommand()
        ' All waybill updates and the totals update share this transaction, so a failure anywhere
        ' rolls back every change made so far.
        Dim tx As OleDb.OleDbTransaction = conn.BeginTransaction()
        With cmd
            .Connection = conn
            .CommandType = CommandType.Text
            .Transaction = tx
        End With
        sqlStr = ""
        Dim ydNo As String = ""
        Dim aff As Integer = 0
        i = 0
        Try
            For i = 0 To dgView.Rows.Count - 1
                If dgView.Rows(i).Cells(0).Value.ToString Then

                    ydNo = dgView.Rows(i).Cells(1).Value.ToString.Trim
                    ' The IsZD=0 condition makes a waybill that has already been attached match no
                    ' row. aff is then 0, and the whole save is rolled back.
                    sqlStr = "Update YDT_YDFTable Set IsZD=1,outNo=?  Where YDNo=? And IsZD=0"
                    cmd.CommandText = sqlStr
                    cmd.Parameters.Clear()
                    ' OleDb binds ? placeholders by position, not by name, so outNo must be added
                    ' before YDNo. Appending "" turns a Nothing mZcdNo into an empty string.
                    cmd.Parameters.AddWithValue("@outNo", mZcdNo & "")
                    cmd.Parameters.AddWithValue("@YDNo", ydNo)
                    aff = cmd.ExecuteNonQuery
                    If aff <> 1 Then
                        tx.Rollback()
                        If conn.State <> ConnectionState.Closed Then conn.Close()
                        frmmsg.Close()
                        MsgBox("保存失败!" & ydNo, MsgBoxStyle.Information, "提示")
                        Exit Sub
                    End If
                End If
            Next

            ' The totals are added onto the existing values, not written over them. For example, 3
            ' ticked waybills with 10 pieces give "Piaoshu=Piaoshu + 3,Jianshu=Jianshu + 10,".
            sqlStr = "Update YDT_FCTable Set Piaoshu=Piaoshu + " & Integer.Parse(txtPiaoshu.Text.Trim) & _
                    ",Jianshu=Jianshu + " & Integer.Parse(txtJianshu.Text.Trim) & ","
            sqlStr = sqlStr & "YFYF=YFYF + " & Single.Parse(txtYFYF.Text.Trim) & _
                ",TFYF=TFYF + " & Single.Parse(txtTFYF.Text.Trim) & ",ZSF=ZSF + " & _
                Single.Parse(txtZSF.Text.Trim) & ","
            sqlStr = sqlStr & "DaishouYF=DaishouYF + " & Single.Parse(txtDSYF.Text.Trim) & _
                ",DaishouHK=DaishouHK + " & Single.Parse(txtDSHK.Text.Trim) & ","
            sqlStr = sqlStr & "BJF=BJF + " & Single.Parse(txtBJF.Text.Trim) & _
                " Where  ZcdNo=?"

            cmd.CommandText = sqlStr
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@ZcdNo", mZcdNo & "")
            aff = cmd.ExecuteNonQuery


            ' Exactly one load-list row must match mZcdNo. Otherwise, the waybill updates already
            ' made are rolled back too.
            If aff = 1 Then
                tx.Commit()
                frmmsg.Close()
                MsgBox("保存成功!", MsgBoxStyle.Information, "提示")
                ' Setting DialogResult closes the form when it was shown as a dialog and tells the
                ' caller the append succeeded. On failure the form stays open for another try.
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                tx.Rollback()
                frmmsg.Close()
                MsgBox("保存失败,请重新操作!", MsgBoxStyle.Information, "提示")
            End If
        Catch ex As Exception
            tx.Rollback()
            frmmsg.Close()
            MsgBox("保存失败:" & ex.Message, MsgBoxStyle.Information, "提示")
        Finally
            ' This also runs after the early Exit Sub inside the loop, so the connection is closed
            ' on every path out of the Try.
            If conn.State <> ConnectionState.Closed Then conn.Close()
        End Try
    End Sub


End Class
