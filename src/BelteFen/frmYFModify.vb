' Loads one waybill line's freight amounts, payment method and customer state, shows them for
' editing, and saves the edited values. getDatabind runs on Load and keeps the loaded values in
' private fields. Button1_Click validates the edited values and then compares them with those
' fields. The comparison drives three things: reversing and re-posting the line's daily freight
' totals, setting only the changed columns, and logging old and new values. All writes share one
' SQL transaction that commits only when the final log insert affects exactly one row.
Imports System.Data.SqlClient

Public Class frmYFModify
    Public m_YDNo As String
    Public m_LNo As Int16
    Public m_DZText As String
    ''' <summary>
    ''' mYFYF, mTFYF, mDSYF and mYFWay keep the values as loaded. The save uses them as the amounts
    ''' to reverse, as the baseline that decides which columns are rewritten, and as the old values
    ''' in the modify record.
    ''' </summary>
    Private mYFYF As Single
    Private mTFYF As Single
    Private mDSYF As Single
    Private mYFWay As String
    Private mtyUnitNo As String
    ''' <summary>
    ''' Stays 0 when no YDT_Guests row matches, which makes the save refuse method "05".
    ''' </summary>
    Private m_PFState As Int16

    Private Sub getDatabind()
        Dim db As DBClass
        Dim mDs As DataTable
        Dim sSql As String

        db = New DBClass
        Try
            ' The combo is filled before the row is read so that assigning SelectedValue below can
            ' match an existing item.
            db.chYFWay(CurrentLtdNo, CurrentVersion, cboYFWay)

            sSql = "Select YDNo,LNo,AttachID,YFYF,TFYF,YFWay,DSYF,DaishouHK,tyUnitNo,shoulitime " & _
                "From dbo.YDT_YDFTable Where YDNo=@YDNo And LNo=@LNo And sLtdNo=@sLtdNo"

            mDs = New DataTable
            Using mConn1 As New SqlConnection(YDTCommon.GetConnString)
                Using mComm1 As New SqlCommand(sSql, mConn1)
                    mComm1.Parameters.AddWithValue("@YDNo", If(m_YDNo, ""))
                    mComm1.Parameters.AddWithValue("@LNo", m_LNo)
                    mComm1.Parameters.AddWithValue("@sLtdNo", If(CurrentLtdNo, ""))
                    Using mAdapter As New SqlDataAdapter(mComm1)
                        mAdapter.Fill(mDs)
                    End Using
                End Using
            End Using
            If Not (mDs Is Nothing) Then
                ' Rows(0) throws when no row matched, and a DBNull in any column fails the
                ' conversions below; both cases land in the Catch.
                Me.txtYDNo.Text = mDs.Rows(0).Item("YDNo") & "-" & mDs.Rows(0).Item("LNo")
                Me.txtshoulitime.Text = mDs.Rows(0).Item("shoulitime")
                Me.txtAttachID.Text = mDs.Rows(0).Item("AttachID")
                Me.txtYFYF.Text = mDs.Rows(0).Item("YFYF")
                Me.txtTFYF.Text = mDs.Rows(0).Item("TFYF")
                Me.cboYFWay.SelectedValue = mDs.Rows(0).Item("YFWay")
                Me.txtDSYF.Text = mDs.Rows(0).Item("DSYF")
                Me.txtDsHK.Text = mDs.Rows(0).Item("DaishouHK")

                ' Single.Parse on these values uses the current culture.
                Me.mYFYF = Single.Parse(mDs.Rows(0).Item("YFYF"))
                Me.mTFYF = Single.Parse(mDs.Rows(0).Item("TFYF"))
                Me.mDSYF = Single.Parse(mDs.Rows(0).Item("DSYF"))
                Me.mYFWay = mDs.Rows(0).Item("YFWay")

                Me.mtyUnitNo = mDs.Rows(0).Item("tyUnitNo")
                ' The customer's state (1 = free freight) decides whether method "05" may be chosen.
                Dim dtGuest As DataTable = db.getTable("Select state From dbo.YDT_Guests Where GuestNo=@GuestNo And sLtdNo=@sLtdNo", New SqlParameter("@GuestNo", If(Me.mtyUnitNo, "")), New SqlParameter("@sLtdNo", If(CurrentLtdNo, "")))
                If dtGuest.Rows.Count > 0 Then Me.m_PFState = CShort(dtGuest.Rows(0)("state"))
            End If

        Catch ex As Exception
            ' Without the loaded amounts a save could not reverse them, so it is not offered.
            Button1.Enabled = False
            MsgBox("加载数据错误!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    ''' <summary>
    ''' Loading happens once, here, so the baseline fields describe the row as it was when the form
    ''' opened.
    ''' </summary>
    Private Sub frmYFModify_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        getDatabind()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Closes without writing anything.
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim db As DBClass

        Dim mfrmMsg As frmMsg
        Dim sYFWay As String
        Dim sQry As String
        Dim iRow As Int32
        Dim iDaishouYF As Single
        Dim iYFYF As Single
        Dim iTFYF As Single

        Dim strCon As String
        Dim mConn0 As SqlConnection
        Dim mComm0 As SqlCommand
        Dim mTrans0 As SqlTransaction

        Dim strSQL As String

        Dim iYFWay0 As Int16

        Dim iDsHK As Single

        iYFYF = 0
        iDaishouYF = 0
        ' The loaded method is only a placeholder; it is replaced by the combo's value before any
        ' check uses it.
        sYFWay = Me.mYFWay
        iTFYF = 0
        iYFWay0 = 0

        If IsNumeric(Me.txtYFYF.Text.Trim) Then
            iYFYF = Single.Parse(Me.txtYFYF.Text.Trim)
        Else
            MsgBox("已付运费错误!", MsgBoxStyle.Information, "提示")
            Me.txtYFYF.Focus()
            Exit Sub
        End If

        If IsNumeric(Me.txtTFYF.Text.Trim) Then
            iTFYF = Single.Parse(Me.txtTFYF.Text.Trim)
        Else
            MsgBox("提付运费错误!", MsgBoxStyle.Information, "提示")
            Me.txtTFYF.Focus()
            Exit Sub
        End If

        If IsNumeric(Me.txtDSYF.Text.Trim) Then
            iDaishouYF = Single.Parse(Me.txtDSYF.Text.Trim)
        Else
            MsgBox("代收运费错误!", MsgBoxStyle.Information, "提示")
            Me.txtDSYF.Focus()
            Exit Sub
        End If

        ' SelectedValue must be set here, or ToString throws outside any Try.
        sYFWay = Me.cboYFWay.SelectedValue.ToString.Trim
        ' The checks below test only results 0, 1 and 2; any other result skips them. With 0, YFYF
        ' must be nonzero and TFYF not positive. With 1, YFYF must not be positive and TFYF must
        ' be nonzero. With 2, both must be nonzero.
        iYFWay0 = YDTCommon.strYFWayToYFWay0(sYFWay)

        If iYFWay0 = 0 Then
            If iYFYF = 0 Then
                MsgBox("请输入已付运费!", MsgBoxStyle.Information, "提示")
                Me.txtYFYF.Focus()
                Exit Sub
            End If

            If iTFYF > 0 Then
                MsgBox("提付运费不能大于零!", MsgBoxStyle.Information, "提示")
                Me.txtTFYF.Focus()
                Exit Sub
            End If

        ElseIf iYFWay0 = 1 Then

            If iYFYF > 0 Then
                MsgBox("已付运费不能大于零!", MsgBoxStyle.Information, "提示")
                Me.txtYFYF.Focus()
                Exit Sub
            End If

            If iTFYF = 0 Then
                MsgBox("请输入提付运费!", MsgBoxStyle.Information, "提示")
                Me.txtTFYF.Focus()
                Exit Sub
            End If

        ElseIf iYFWay0 = 2 Then

            If iYFYF = 0 Then
                MsgBox("请输入已付运费!", MsgBoxStyle.Information, "提示")
                Me.txtYFYF.Focus()
                Exit Sub
            End If

            If iTFYF = 0 Then
                MsgBox("请输入提付运费!", MsgBoxStyle.Information, "提示")
                Me.txtTFYF.Focus()
                Exit Sub
            End If

        End If

        ' Goods payment plus collected freight must cover the new prepaid amount. For example,
        ' 100 + 20 = 120 is rejected when the prepaid freight is 150.
        If sYFWay = "02" Then
            iDsHK = Single.Parse(txtDsHK.Text.Trim) + Single.Parse(txtDSYF.Text.Trim)
            If iDsHK < iYFYF Then
                MsgBox("代收款金额太小,运费不能从中扣除,请选择其他付款方式!", MsgBoxStyle.Information, "提示")
                Me.cboYFWay.Focus()
                Exit Sub
            End If

        ElseIf sYFWay = "05" Then
            ' Method "05" passes only when tyUnitNo is not "0", the customer state is nonzero, and
            ' getIsPF accepts the new YFYF amount for that customer.
            If Not Me.mtyUnitNo = "0" Then
                If Me.m_PFState = 0 Then
                    MsgBox("该客户不处于免费状态,运费付款方式不能为免费,请选择其他付款方式!", MsgBoxStyle.Information, "提示")
                    Me.cboYFWay.Focus()
                    Exit Sub
                Else
                    db = New DBClass
                    Try
                        If Not db.getIsPF(CurrentLtdNo, Me.mtyUnitNo, iYFYF) Then
                            MsgBox("本次运费金额超出了免费范围,请选择其他付款方式!", MsgBoxStyle.Information, "提示")
                            Me.cboYFWay.Focus()
                            Exit Sub
                        End If

                    Catch ex As Exception
                        MsgBox("连接错误,请检查网络连接(1)!", MsgBoxStyle.Information, "提示")
                        Exit Sub
                    End Try
                End If
            Else
                MsgBox("只有大客户运费才能免费!", MsgBoxStyle.Information, "提示")
                Me.cboYFWay.Focus()
                Exit Sub
            End If
        End If

        ' The wait message must be closed on every exit path from here on, which each failure
        ' branch does before its MsgBox.
        mfrmMsg = New frmMsg
        mfrmMsg.MSGT = "正在保存,请稍候..."
        mfrmMsg.Show()
        mfrmMsg.Refresh()

        strCon = YDTCommon.GetConnString
        mConn0 = New SqlConnection(strCon)
        ' An open failure is swallowed here and detected by the State check below.
        Try
            mConn0.Open()
        Catch
        End Try

        If mConn0.State <> ConnectionState.Open Then
            If mConn0.State <> ConnectionState.Closed Then
                mConn0.Close()
            End If
            mfrmMsg.Close()

            MsgBox("不能连接到数据库,请检查数据连接!", MsgBoxStyle.Information, "提示")
            Exit Sub
        End If
        mComm0 = New SqlCommand
        ' Every statement below runs in this one transaction, so a failure at any step rolls back
        ' the reversed totals, both table updates and the log together.
        mTrans0 = mConn0.BeginTransaction()

        With mComm0
            .Connection = mConn0
            .CommandType = CommandType.Text
            .Transaction = mTrans0
            ' Parameters are added once and shared by every command text assigned below; a
            ' parameter that a given text does not reference is left unused.
            .Parameters.AddWithValue("@LineName", If(m_DZText, ""))
            .Parameters.AddWithValue("@sLtdNo", If(CurrentLtdNo, ""))
            .Parameters.AddWithValue("@sDate", Me.txtshoulitime.Text.Trim)
            .Parameters.AddWithValue("@YDNo", If(Me.m_YDNo, ""))
            .Parameters.AddWithValue("@YFWay", If(sYFWay, ""))
            .Parameters.AddWithValue("@AttachID", Me.txtAttachID.Text.Trim)
            .Parameters.AddWithValue("@oldYFWay", If(Me.mYFWay, ""))
            .Parameters.AddWithValue("@OPUserNo", If(CurrentUserNo, ""))
            .Parameters.AddWithValue("@YFNote", Me.txtNote.Text.Trim)
        End With

        sQry = ""
        iRow = 0
        Try
            '先回退
            strSQL = "Exec dbo.yd_UpdateLineYFDay @LineName=@LineName" & _
                ",@sLtdNo=@sLtdNo" & _
            ",@sumYFYFout=" & -mYFYF & _
            ",@sumTFYFout=" & -mTFYF & ",@sDate=@sDate"

            mComm0.CommandText = strSQL
            iRow = mComm0.ExecuteNonQuery
            ' A result below 1 rolls back and stops before any waybill row is touched.
            If iRow < 1 Then
                mTrans0.Rollback()

                If mConn0.State <> ConnectionState.Closed Then
                    mConn0.Close()
                End If

                mfrmMsg.Close()
                MsgBox("按线路统计运费失败!", MsgBoxStyle.Information, "提示")
                Exit Sub
            End If
            '再更新刚保存的数据
            strSQL = "Exec dbo.yd_UpdateLineYFDay @LineName=@LineName" & _
               ",@sLtdNo=@sLtdNo" & _
           ",@sumYFYFout=" & iYFYF & _
           ",@sumTFYFout=" & iTFYF & ",@sDate=@sDate"

            mComm0.CommandText = strSQL
            iRow = mComm0.ExecuteNonQuery
            If iRow < 1 Then
                mTrans0.Rollback()

                If mConn0.State <> ConnectionState.Closed Then
                    mConn0.Close()
                End If

                mfrmMsg.Close()
                MsgBox("按线路统计运费失败!", MsgBoxStyle.Information, "提示")
                Exit Sub
            End If

            ' YDNo=@YDNo is a no-op assignment that keeps the SET list non-empty, so each optional
            ' clause can end with a comma before YFWay0. Example: if only TFYF changes to 40 and
            ' the method maps to 1, the text becomes "Update YDT_DHTable Set
            ' YDNo=@YDNo,TFYF=40,YFWay0=1 Where YDNo=@YDNo And LNo=3".
            strSQL = "Update YDT_DHTable Set YDNo=@YDNo,"
            If iYFYF <> mYFYF Then
                strSQL = strSQL + "YFYF=" & iYFYF & ","
            End If
            If iTFYF <> mTFYF Then
                strSQL = strSQL + "TFYF=" & iTFYF & ","
            End If

            If iDaishouYF <> mDSYF Then
                strSQL = strSQL + "DSYF=" & iDaishouYF & ","
            End If

            If sYFWay <> mYFWay Then
                strSQL = strSQL + "YFWay=@YFWay,"
            End If

            strSQL = strSQL + "YFWay0=" & iYFWay0 & " Where YDNo=@YDNo And LNo=" & m_LNo
            mComm0.CommandText = strSQL
            ' Only this update's row count is overwritten by the next statement; the check further
            ' down applies to YDT_YDFTable.
            iRow = mComm0.ExecuteNonQuery

            ' Builds the same conditional SET list for YDT_YDFTable, the table getDatabind read
            ' from.
            strSQL = "Update YDT_YDFTable Set YDNo=@YDNo,"
            If iYFYF <> mYFYF Then
                strSQL = strSQL + "YFYF=" & iYFYF & ","
            End If
            If iTFYF <> mTFYF Then
                strSQL = strSQL + "TFYF=" & iTFYF & ","
            End If

            If iDaishouYF <> mDSYF Then
                strSQL = strSQL + "DSYF=" & iDaishouYF & ","
            End If

            If sYFWay <> mYFWay Then
                strSQL = strSQL + "YFWay=@YFWay,"
            End If

            strSQL = strSQL + "YFWay0=" & iYFWay0 & " Where YDNo=@YDNo And LNo=" & m_LNo
            mComm0.CommandText = strSQL
            iRow = mComm0.ExecuteNonQuery

            If iRow < 1 Then
                mTrans0.Rollback()

                If mConn0.State <> ConnectionState.Closed Then
                    mConn0.Close()
                End If

                mfrmMsg.Close()

                MsgBox("更新出发货数据失败!", MsgBoxStyle.Information, "提示")
                Exit Sub
            End If

            ' Records old and new YFYF, TFYF, DSYF and method, the operator and the note, keyed by
            ' waybill, line number and sLtdNo.
            strSQL = "Insert Into dbo.YDT_YFModifyRecord(YDNo,LNo,sLtdNo,AttachID,oldYFYF,oldTFYF,oldYFWay,oldDSYF," & _
                "newYFYF,newTFYF,newYFWay,newDSYF,OPUserNo,YFNote) values(@YDNo," & _
                m_LNo & ",@sLtdNo,@AttachID," & _
                Me.mYFYF & "," & Me.mTFYF & "," & "@oldYFWay," & Me.mDSYF & "," & _
                iYFYF & "," & iTFYF & ",@YFWay," & iDaishouYF & ",@OPUserNo" & _
                ",@YFNote)"

            mComm0.CommandText = strSQL
            iRow = mComm0.ExecuteNonQuery
            ' Commit happens only here, after every earlier step succeeded.
            If iRow = 1 Then

                mTrans0.Commit()
                mfrmMsg.Close()

                MsgBox("操作成功!", MsgBoxStyle.Information, "提示")
                ' Lets a caller that opened the form with ShowDialog see OK and know the save went
                ' through.
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                mTrans0.Rollback()

                mfrmMsg.Close()

                MsgBox("更新出发货数据失败!", MsgBoxStyle.Information, "提示")
            End If

        Catch ex As Exception
            ' Any exception from the statements above undoes all work in the transaction.
            mTrans0.Rollback()
            mfrmMsg.Close()

            MsgBox("操作失败:" & ex.Message, MsgBoxStyle.Information, "提示")
        Finally
            ' Runs on every path through the Try, including the early Exit Sub branches, so the
            ' connection is always closed.
            If mConn0.State <> ConnectionState.Closed Then
                mConn0.Close()
            End If
        End Try

    End Sub

End Class
