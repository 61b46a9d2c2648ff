' Lists the current branch's waybills that are not yet on any manifest and can go to the manifest
' in mZcdNo. The user ticks rows and the form adds the ticked ones to that manifest. On load,
' getDataBind fills the grid, and ShowTJ keeps the read-only total boxes in step with the ticks.
' btnOK then reads those total boxes, not the grid, so ShowTJ must have run after the last change
' in ticks. In one transaction btnOK flags each ticked waybill, can update the day and month
' summaries when mState is 1, and adds the totals to the manifest row, so any failed step rolls
' back all of them.
Imports System.Data.SqlClient
Public Class frmZDAppendYD

    ''' <summary>
    ''' Manifest number to append to; it must be set before the form loads. Its second "-" segment
    ''' is read as the destination branch code both when loading and when saving the month summary.
    ''' </summary>
    Public mZcdNo As String
    ''' <summary>
    ''' Only the value 1 makes btnOK also run the day and month summary procedures; any other value
    ''' skips them.
    ''' </summary>
    Public mState As Int16

    ''' <summary>
    ''' Manifest time as text; it is only read through CDate when mState is 1, so it must then parse
    ''' as a date in the current culture.
    ''' </summary>
    Public mFCTime As String

    Private Function getstrLines(ByVal uLtdNo As String) As String
        Dim strsql As String
        Dim mydt As DataTable
        Dim i As Int32
        Dim strLines As String = ""
        Dim myDBc As New DBClass
        i = 0
        Try
            strsql = "Select dbo.YDT_Group_Lines.LineCode From dbo.YDT_Group_lines Where sLtdNo=@CurLtdNo" & _
                                 " And LtdNo=@LtdNo And IsStop=0"
            mydt = New DataTable
            Using myConn As New SqlConnection(GetConnString())
                Using myCommand As New SqlCommand(strsql, myConn)
                    myCommand.Parameters.AddWithValue("@CurLtdNo", If(CurrentLtdNo, ""))
                    myCommand.Parameters.AddWithValue("@LtdNo", If(uLtdNo, ""))
                    Using myAdapter As New SqlDataAdapter(myCommand)
                        myAdapter.Fill(mydt)
                    End Using
                End Using
            End Using
            If Not mydt Is Nothing Then
                For i = 0 To mydt.Rows.Count - 1
                    strLines = strLines & "'" & mydt.Rows(i).Item(0).ToString().Replace("'", "''") & "',"
                Next
            End If
            If strLines.Length > 0 Then
                strLines = strLines.Substring(0, strLines.Length - 1)
            End If
        Catch ex As Exception
        End Try
        Return strLines
    End Function

    Private Function getSourceName(ByVal uLtdNo As String) As String
        Dim SourceName As String = ""
        Dim myDBc As New DBClass
        ' The current branch's short name is already known, so only other source branches need a
        ' lookup through DBClass.
        If uLtdNo = CurrentLtdNo Then
            SourceName = CurrentLtdShortName
        Else
            SourceName = myDBc.gethzGroupShortName(uLtdNo, CurrentLtdNo)
        End If
        Return SourceName
    End Function

    Private Function strUPState(ByVal uState As Int16) As String
        ' Any nonzero upload count, not just 1, is shown as a second upload.
        If uState = 0 Then
            Return "正常"
        Else
            Return "二次重传"
        End If
    End Function

    ''' <summary>
    ''' Works from the grid cells, so the column order set in getDataBind must stay in step with the
    ''' indexes used here. For example, two ticked rows with piece counts 3 and 5, freight 10 marked
    ''' "免费" and 20 otherwise, give 2 waybills, 8 pieces and freight 20.
    ''' </summary>
    Private Sub ShowTJ()
        Dim i As Integer
        Dim m As Integer = 0
        Dim j As Integer = 0
        Dim JianShuHJ As Integer = 0
        Dim YFYFHJ, TFYFHJ, DSHKHJ, DSYFHJ, ZSFHJ, BJFHJ As Single
        YFYFHJ = 0
        TFYFHJ = 0
        DSHKHJ = 0
        DSYFHJ = 0
        ZSFHJ = 0
        BJFHJ = 0
        ' Each ticked row is counted once in j, which becomes the waybill count that btnOK later
        ' parses from txtPiaoshu.
        m = dgView.Rows.Count
        For i = 0 To m - 1
            If CBool(dgView.Rows(i).Cells(0).Value.ToString()) Then
                ' The piece count is parsed as Single and then stored in an Integer, so any
                ' fraction is rounded rather than kept.
                JianShuHJ = JianShuHJ + Single.Parse(dgView.Rows(i).Cells(12).Value.ToString().Trim())
                ' Freight is left out of the total when the payment-way column holds the literal
                ' "免费", even if an amount is present.
                If (dgView.Rows(i).Cells(13).Value.ToString().Trim.Length > 0) AndAlso (dgView.Rows(i).Cells(14).Value.ToString().Trim() <> "免费") Then
                    YFYFHJ = YFYFHJ + Single.Parse(dgView.Rows(i).Cells(13).Value.ToString)
                End If
                ' Blank fee cells are skipped, but non-numeric text throws, and the caller handles
                ' that: a load error in getDataBind or an untick in dgView_CellEndEdit.
                If dgView.Rows(i).Cells(15).Value.ToString().Trim.Length > 0 Then
                    TFYFHJ = TFYFHJ + Single.Parse(dgView.Rows(i).Cells(15).Value.ToString)
                End If
                If dgView.Rows(i).Cells(17).Value.ToString().Trim.Length > 0 Then
                    DSHKHJ = DSHKHJ + Single.Parse(dgView.Rows(i).Cells(17).Value.ToString)
                End If
                If dgView.Rows(i).Cells(16).Value.ToString().Trim.Length > 0 Then
                    DSYFHJ = DSYFHJ + Single.Parse(dgView.Rows(i).Cells(16).Value.ToString)
                End If
                If dgView.Rows(i).Cells(18).Value.ToString().Trim.Length > 0 Then
                    ZSFHJ = ZSFHJ + Single.Parse(dgView.Rows(i).Cells(18).Value.ToString)
                End If
                If dgView.Rows(i).Cells(19).Value.ToString().Trim.Length > 0 Then
                    BJFHJ = BJFHJ + Single.Parse(dgView.Rows(i).Cells(19).Value.ToString)
                End If
                j = j + 1
            End If
        Next
        txtPiaoshu.Text = j.ToString()
        txtJianshu.Text = JianShuHJ.ToString()
        txtYFYF.Text = strNumber(YFYFHJ, 1)
        txtTFYF.Text = strNumber(TFYFHJ, 1)
        txtDSHK.Text = strNumber(DSHKHJ, 1)
        txtDSYF.Text = strNumber(DSYFHJ, 1)
        txtZSF.Text = strNumber(ZSFHJ, 1)
        txtBJF.Text = strNumber(BJFHJ, 1)
    End Sub

    ''' <summary>
    ''' Total boxes are read-only, so they can only change through ShowTJ. A white back color keeps
    ''' read-only boxes looking like normal fields.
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

    Private Sub getDataBind()
        Dim db As New DBClass
        Dim myDt As DataTable
        Dim i As Int32
        Dim YFYFHJ As Single
        Dim DSKHJ As Single = 0
        YFYFHJ = 0
        Dim strLines As String = ""
        Dim strSql As String
        i = 0
        Try
            ' The destination branch is the second "-" segment of the manifest number. If the
            ' number has no "-", this throws, the Catch reports it and the grid stays empty.
            Dim uLtdNo As String = mZcdNo.Split("-")(1)
            ' Picks unassigned waybills (IsZD=0) of the current branch that either name the
            ' destination directly in EndLtdNo, or have no end branch ('0') and a station code on
            ' one of the destination's active lines for this branch.
            strSql = "Select * From dbo.YDT_YDFTable Where sLtdNo=@CurLtdNo And IsZD=0 And ((DZCode In (" & _
                "Select dbo.YDT_Group_Lines.LineCode From dbo.YDT_Group_lines Where dbo.YDT_Group_lines.sLtdNo=@CurLtdNo" & _
                " And dbo.YDT_Group_lines.LtdNo=@LtdNo And dbo.YDT_Group_lines.IsStop=0" & _
                ")  And EndLtdNo='0') Or EndLtdNo=@LtdNo)"
            myDt = New DataTable
            Using myConn As New SqlConnection(GetConnString())
                Using myCommand As New SqlCommand(strSql, myConn)
                    myCommand.Parameters.AddWithValue("@CurLtdNo", If(CurrentLtdNo, ""))
                    myCommand.Parameters.AddWithValue("@LtdNo", If(uLtdNo, ""))
                    Using myAdapter As New SqlDataAdapter(myCommand)
                        myAdapter.Fill(myDt)
                    End Using
                End Using
            End Using
            If Not myDt Is Nothing Then
                For i = 0 To myDt.Rows.Count - 1
                    ' Each row starts unticked (column 0). The cell order here sets the indexes
                    ' used by ShowTJ and btnOK: 2 waybill number, 3 LNo, 12 pieces, 13 freight, 14
                    ' payment way, 15–19 fees, 20 upload state.
                    dgView.Rows.Add(False, getSourceName(myDt.Rows(i).Item("SourceLtdNo")), _
                    myDt.Rows(i).Item("YDNo"), myDt.Rows(i).Item("LNo"), _
                    myDt.Rows(i).Item("AttachID"), YDTCommon.ToShortDate(myDt.Rows(i).Item("shoulitime")), myDt.Rows(i).Item("DZText"), myDt.Rows(i).Item("tyUnitName"), _
                   myDt.Rows(i).Item("tyUnitTel"), myDt.Rows(i).Item("shUnitName"), myDt.Rows(i).Item("shUnitTel"), myDt.Rows(i).Item("GoodsName"), myDt.Rows(i).Item("Jianshu"), _
                   strNumber(myDt.Rows(i).Item("YFYF")), strYFWay(myDt.Rows(i).Item("YFWay")), strNumber(myDt.Rows(i).Item("TFYF")), strNumber(myDt.Rows(i).Item("DSYF")), _
                   strNumber(myDt.Rows(i).Item("DaishouHK")), strNumber(myDt.Rows(i).Item("ZSF")), strNumber(myDt.Rows(i).Item("BJF")), strUPState(myDt.Rows(i).Item("UPCount")), myDt.Rows(i).Item("YDNote"))
                Next
            End If
            ' Runs once after the load so the boxes show zero totals while every row is still
            ' unticked.
            ShowTJ()
        Catch ex As Exception
            MsgBox("加载数据错误:" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub frmZDAppendYD_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        InitControl()
        getDataBind()
    End Sub

    ''' <summary>
    ''' The checkbox total is refreshed only when its edit ends, not on every click. A parse error
    ''' takes the tick off again.
    ''' </summary>
    Private Sub dgView_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgView.CellEndEdit
        If e.ColumnIndex = 0 Then
            Try
                ShowTJ()
            Catch ex As Exception
                MsgBox("错误：" & ex.Message, MsgBoxStyle.Information, "提示")
                ' The edit has already ended, so the tick is taken off by hand and the totals are
                ' worked out again without it.
                dgView.CancelEdit()
                dgView.Rows(e.RowIndex).Cells(0).Value = False
                ShowTJ()
            End Try
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The ticked count comes from txtPiaoshu, which only ShowTJ writes.
        If dgView.Rows.Count = 0 Then Exit Sub
        If Int32.Parse(txtPiaoshu.Text.Trim()) = 0 Then
            MsgBox("请选择要追加的运单!", MsgBoxStyle.Information, "提示")
            Exit Sub
        End If

        ' The wait form is shown and repainted by hand, because the save runs on the UI thread and
        ' would otherwise block painting.
        Dim myfrm As New frmMsg
        myfrm.MSGT = "正在保存,请稍候..."
        myfrm.Show()
        myfrm.Refresh()

        Dim strConn As String = GetConnString()
        Dim myConn As New SqlConnection(strConn)
        Try
            ' An open failure is not thrown here; it is caught by the state check below, which
            ' shows its own message.
            myConn.Open()
        Catch
        End Try
        If myConn.State <> ConnectionState.Open Then
            If (myConn.State <> ConnectionState.Closed) Then
                myConn.Close()
            End If
            myfrm.Close()
            MsgBox("不能连接到数据库,请检查数据连接!", MsgBoxStyle.Information, "提示")
            Exit Sub
        End If

        Dim myCommand As New SqlCommand
        ' All updates share this transaction through myCommand, so a failure at any step undoes
        ' waybills already flagged in earlier loop passes.
        Dim myTran As SqlTransaction = myConn.BeginTransaction
        With myCommand
            .Connection = myConn
            .CommandType = CommandType.Text
            .Transaction = myTran
        End With
        ' One command object is reused for every statement, so parameters added here stay
        ' attached. Later statements can refer to @ZcdNo and @CurLtdNo without adding them again.
        myCommand.Parameters.AddWithValue("@ZcdNo", If(mZcdNo, ""))
        myCommand.Parameters.AddWithValue("@CurLtdNo", If(CurrentLtdNo, ""))
        myCommand.Parameters.AddWithValue("@YDNo", "")

        Dim strSql As String = ""
        Dim uYDNo As String = ""
        Dim uLNo As Int16 = 0
        Dim uYFYF As Single = 0
        Dim tRe As Int32 = 0

        Dim i As Integer
        Try
            For i = 0 To dgView.Rows.Count - 1
                If CBool(dgView.Rows(i).Cells(0).Value.ToString()) Then
                    uYDNo = dgView.Rows(i).Cells(2).Value.ToString().Trim()
                    uLNo = Int16.Parse(dgView.Rows(i).Cells(3).Value.ToString().Trim())
                    If (dgView.Rows(i).Cells(16).Value.ToString().Trim.Length > 0) Then
                        uYFYF = Single.Parse(dgView.Rows(i).Cells(16).Value.ToString().Trim)
                    Else
                        uYFYF = 0
                    End If
                    strSql = "Update dbo.YDT_YDFTable Set dbo.YDT_YDFTable.IsZD=1,dbo.YDT_YDFTable.outNo=@ZcdNo"
                    strSql = strSql + "  Where dbo.YDT_YDFTable.sLtdNo=@CurLtdNo And dbo.YDT_YDFTable.YDNo=@YDNo"
                    ' The IsZD=0 condition means a waybill that was appended elsewhere after this
                    ' grid loaded now matches 0 rows. The check below then rolls back the whole
                    ' save.
                    strSql = strSql & " And dbo.YDT_YDFTable.LNo=" & uLNo & " And dbo.YDT_YDFTable.IsZD=0"
                    myCommand.Parameters("@YDNo").Value = uYDNo
                    myCommand.CommandText = strSql
                    tRe = myCommand.ExecuteNonQuery()
                    ' Exactly one row must change per ticked waybill. Zero rows (already appended)
                    ' or more than one both abort.
                    If tRe <> 1 Then
                        myTran.Rollback()
                        If myConn.State <> ConnectionState.Closed Then
                            myConn.Close()
                        End If
                        myfrm.Close()
                        MsgBox("保存失败!" & uYDNo, MsgBoxStyle.Information, "提示")
                        Exit Sub
                    End If
                End If
            Next
            If mState = 1 Then
                ' The day summary gets the full manifest number as @LtdNo and the date from
                ' mFCTime. The month summary below gets only the destination segment.
                strSql = "Exec dbo.yd_UpdatehzGroupDay @LtdNo=@ZcdNo,@sLtdNo=@CurLtdNo,"
                strSql = strSql & "@sumPSout=" & Int32.Parse(txtPiaoshu.Text.Trim()) & ",@sumYFYFout=" & Single.Parse(txtYFYF.Text.Trim()) & ",@sumTFYFout=" & Single.Parse(txtTFYF.Text.Trim()) & ",@DSKJEout=" & Single.Parse(txtDSHK.Text.Trim()) & ","
                strSql = strSql & "@DSFJEout=" & Single.Parse(txtDSYF.Text.Trim()) & ",@sDate='" & CDate(mFCTime) & "'"
                myCommand.CommandText = strSql
                tRe = myCommand.ExecuteNonQuery()
                ' ExecuteNonQuery on a procedure call returns the summed row counts of its
                ' statements, or -1 when the procedure sets NOCOUNT on. At least one affected row
                ' is required, or everything rolls back.
                If tRe < 1 Then
                    myTran.Rollback()
                    If myConn.State <> ConnectionState.Closed Then
                        myConn.Close()
                    End If
                    myfrm.Close()
                    MsgBox("保存失败!更新日统计报表错误", MsgBoxStyle.Information, "提示")
                    Exit Sub

                End If

                ' @ZcdLtdNo is added only on this path. The month procedure gets the collect
                ' amounts twice, as both the receivable amount and the balance.
                myCommand.Parameters.AddWithValue("@ZcdLtdNo", mZcdNo.Split("-")(1))
                strSql = "Exec dbo.yd_UpdatehzGroupsMonth @LtdNo=@ZcdLtdNo,@sLtdNo=@CurLtdNo,"
                strSql = strSql & "@sumPSout=" & Int32.Parse(txtPiaoshu.Text.Trim()) & ",@sumYFYFout=" & Single.Parse(txtYFYF.Text.Trim()) & ",@sumTFYFout=" & Single.Parse(txtTFYF.Text.Trim()) & ",@DSKYSJE=" & Single.Parse(txtDSHK.Text.Trim()) & ","
                strSql = strSql & "@DSKYSYE=" & Single.Parse(txtDSHK.Text.Trim()) & ",@DSFYSJE=" & Single.Parse(txtDSYF.Text.Trim()) & ",@DSFYSYE=" & Single.Parse(txtDSYF.Text.Trim()) & _
                   ",@CYear=" & CDate(mFCTime).Year & ",@CMonth=" & CDate(mFCTime).Month

                myCommand.CommandText = strSql
                tRe = myCommand.ExecuteNonQuery()
                If tRe < 1 Then
                    myTran.Rollback()
                    If myConn.State <> ConnectionState.Closed Then
                        myConn.Close()
                    End If
                    myfrm.Close()
                    MsgBox("保存失败!更新月报表错误", MsgBoxStyle.Information, "提示")
                    Exit Sub

                End If
            End If

            ' The totals are added to the manifest's existing figures rather than replacing them.
            ' Saving the same selection twice would count it twice, but the IsZD check in the loop
            ' stops a second save of the same waybills.
            strSql = "Update dbo.YDT_FCTable Set Piaoshu=Piaoshu + " & Int32.Parse(txtPiaoshu.Text.Trim()) & _
                ",Jianshu=Jianshu + " & Int32.Parse(txtJianshu.Text.Trim()) & ","
            strSql = strSql & "YFYF=YFYF + " & Single.Parse(txtYFYF.Text.Trim()) & ",TFYF=TFYF + " & Single.Parse(txtTFYF.Text.Trim()) & ",ZSF=ZSF + " & Single.Parse(txtZSF.Text.Trim()) & ","
            strSql = strSql & "DaishouYF=DaishouYF + " & Single.Parse(txtDSYF.Text.Trim()) & ",DaishouHK=DaishouHK + " & Single.Parse(txtDSHK.Text.Trim()) & ","
            strSql = strSql & "BJF=BJF + " & Single.Parse(txtBJF.Text.Trim()) & " Where sLtdNo=@CurLtdNo And ZcdNo=@ZcdNo"
            myCommand.CommandText = strSql
            tRe = myCommand.ExecuteNonQuery()
            ' Commit only if exactly one manifest row matched. A missing manifest number for this
            ' branch rolls back the flags set above.
            If tRe = 1 Then
                myTran.Commit()
                myfrm.Close()
                MsgBox("保存成功!", MsgBoxStyle.Information, "提示")

                ' When the form is shown modally, setting DialogResult closes it and returns OK to
                ' the caller. A failed save leaves it open with the ticks unchanged.
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                myTran.Rollback()
                myfrm.Close()
                MsgBox("保存失败,请重新操作!", MsgBoxStyle.Information, "提示")
            End If
        Catch ex As Exception
            ' This also catches parse errors from the total boxes and a bad mFCTime, so nothing is
            ' kept unless every step succeeded.
            myTran.Rollback()
            myfrm.Close()
            MsgBox("保存失败:" & ex.Message, MsgBoxStyle.Information, "提示")
        Finally
            ' Exit Sub inside the Try still runs this Finally block, so the connection is closed
            ' on every path.
            If (myConn.State <> ConnectionState.Closed) Then
                myConn.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Setting the cell values in code does not raise CellEndEdit, so the totals are recalculated
    ''' by hand once after the loop.
    ''' </summary>
    Private Sub tsbCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbCancel.Click
        If dgView.Rows.Count = 0 Then Exit Sub
        Dim i As Integer
        Try
            For i = 0 To dgView.Rows.Count - 1
                If CBool(dgView.Rows(i).Cells(0).Value) Then
                    dgView.Rows(i).Cells(0).Value = False
                End If
            Next
            ' A parse error from ShowTJ is swallowed here, so the total boxes can keep stale
            ' figures while every row shows as unticked.
            ShowTJ()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Ticks every row and then totals once. As in tsbCancel_Click, a bad fee cell leaves the rows
    ''' ticked but the totals not updated, and btnOK would then save those old totals.
    ''' </summary>
    Private Sub tsbSellect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSellect.Click
        If dgView.Rows.Count = 0 Then Exit Sub
        Dim i As Integer
        Try
            For i = 0 To dgView.Rows.Count - 1
                If Not CBool(dgView.Rows(i).Cells(0).Value) Then
                    dgView.Rows(i).Cells(0).Value = True
                End If
            Next
            ShowTJ()
        Catch ex As Exception

        End Try
    End Sub
End Class
