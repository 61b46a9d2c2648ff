' Pays collected money out to one chosen customer as a single transfer batch. On load, a combo is
' filled with the customers whose waybills pass the IsZZ=1, HKState=1, HKFState=0 and HK.IsPass=1
' filter. Picking a customer queries those waybills, prices each through PayoutAmounts and
' getLineFee, and lists them ticked in dgView; ShowTJ totals the ticked rows into read-only boxes.
' btnOK then runs one SQL transaction: it sets HKFState to 1 on each ticked waybill, inserts a
' detail row for each, and adds a summary row under the lblNo number. It commits only if every
' statement affected exactly one row.
Imports System.Data
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class frmHKFFBank
    ''' <summary>
    ''' Number of ticked rows from the last ShowTJ run; btnOK refuses to save while it is 0.
    ''' </summary>
    Private mPCount As Integer
    Private Sub InitControl()

        Dim ts As New DBClass
        Try
            ' Only the day box stays editable; btnOK joins year, month and day into the transfer
            ' date.
            txtYear.Text = CurrentYear.ToString
            txtMonth.Text = CurrentMonth.ToString
            txtDay.Text = CurrentDate.ToString

            txtPiaoshu.Text = "0"
            txtDSHK.Text = "0"
            txtDSYF.Text = "0"

            txtKFYF.Text = "0"
            txtdsFee.Text = "0"
            txtYFJE.Text = "0"
            lblYFJE.Text = "0"
            lblNo.Text = ""

            txtYFJE.ReadOnly = True

            txtYear.ReadOnly = True
            txtMonth.ReadOnly = True
            txtPiaoshu.ReadOnly = True
            txtDSHK.ReadOnly = True
            txtDSYF.ReadOnly = True
            txtKFYF.ReadOnly = True
            txtdsFee.ReadOnly = True


            ' Fills the customer combo last, after the boxes it may reset have their defaults.
            chGuests()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Clears the form and reloads the customer list, so customers whose waybills were just paid
    ''' out drop off it. Used after a successful save and by btnAppend.
    ''' </summary>
    Private Sub ResetControl()
        txtPiaoshu.Text = "0"
        txtDSHK.Text = "0"
        txtDSYF.Text = "0"
        txtKFYF.Text = "0"
        txtdsFee.Text = "0"
        txtYFJE.Text = "0"
        lblYFJE.Text = "0"
        lblNo.Text = ""
        txtNote.Text = ""
        chGuests()
        dgView.Rows.Clear()
    End Sub
    ''' <summary>
    ''' Same as ResetControl but without reloading customers. It is the one called from the combo's
    ''' selection handler, because chGuests sets SelectedIndex and would otherwise feed back into
    ''' that handler again.
    ''' </summary>
    Private Sub RsetControl()
        txtPiaoshu.Text = "0"
        txtDSHK.Text = "0"
        txtDSYF.Text = "0"
        txtKFYF.Text = "0"
        txtdsFee.Text = "0"
        txtYFJE.Text = "0"
        lblYFJE.Text = "0"
        lblNo.Text = ""
        txtNote.Text = ""
        dgView.Rows.Clear()
    End Sub
    ''' <summary>
    ''' Runs a parameterised query and returns the filled table; the Using blocks dispose the
    ''' command, adapter and connection even when Fill throws, and Fill opens and closes the
    ''' connection itself.
    ''' </summary>
    Private Function QueryTable(ByVal cmdText As String, ByVal ParamArray args() As SqlClient.SqlParameter) As DataTable
        Dim dt As New DataTable
        Using sqlconn As New SqlClient.SqlConnection(GetConnString())
            Using sqlcmd As New SqlClient.SqlCommand(cmdText, sqlconn)
                sqlcmd.Parameters.AddRange(args)
                Using da As New SqlClient.SqlDataAdapter(sqlcmd)
                    da.Fill(dt)
                End Using
            End Using
        End Using
        Return dt
    End Function
    ''' <summary>
    ''' Builds the combo source by hand: row 0 is a placeholder ("0", empty name) that means no
    ''' customer chosen, followed by one row per distinct tyUnitNo with a name looked up through
    ''' DBClass.
    ''' </summary>
    Private Sub chGuests()
        Dim dt As New DataTable
        dt.Columns.Add("No", GetType(System.String))
        dt.Columns.Add("Name", GetType(System.String))
        Dim dr As DataRow = dt.NewRow()
        dr(0) = "0"
        dr(1) = ""
        dt.Rows.Add(dr)


        Dim ts As New DBClass
        Dim dt2 As DataTable
        Dim i As Integer = 0
        Try
            Dim cmdText As String = "Select distinct YD.tyUnitNo From dbo.YDT_YDFTable YD JOIN dbo.YDT_HKQSDTable HK "
            cmdText = cmdText + "On YD.sLtdNo=HK.sLtdNo And YD.YDNo=HK.YDNo And YD.LNo=HK.LNo Where YD.sLtdNo=@sLtdNo"

            ' This filter tests DSYF and DaishouHK, while the waybill query in
            ' cboGuests_SelectedIndexChanged tests ssDSYF and ssDaishouHK, so a listed customer
            ' can still load an empty grid.
            cmdText = cmdText + " And YD.tyUnitNo<>'0' And (YD.DSYF>0 Or YD.DaishouHK>0) And YD.IsZZ=1 And YD.HKState=1 And YD.HKFState=0 And HK.IsPass=1"
            dt2 = QueryTable(cmdText, New SqlClient.SqlParameter("@sLtdNo", If(CurrentLtdNo, "")))
            If Not dt2 Is Nothing Then
                For i = 0 To dt2.Rows.Count - 1
                    dr = dt.NewRow
                    dr(0) = dt2.Rows(i).Item("tyUnitNo")
                    dr(1) = ts.getGuestName(CStr(dt2.Rows(i).Item("tyUnitNo")), CurrentLtdNo)
                    dt.Rows.Add(dr)
                Next
            End If
        Catch ex As Exception
            ' On a query error the combo still gets the placeholder row, so the form stays usable.
            MsgBox("加载客户错误!" + ex.Message, MsgBoxStyle.Information, "提示")
        End Try

        With Me.cboGuests
            .DataSource = dt
            .DisplayMember = "Name"
            .ValueMember = "No"
        End With
        ' Selecting the placeholder leaves the grid empty until the user picks a real customer.
        cboGuests.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Sums grid columns 9 to 13 over the rows whose column 0 checkbox is ticked. These indices
    ''' must match the order of dgView.Rows.Add in the selection handler and the cells read by
    ''' btnOK.
    ''' </summary>
    Private Sub ShowTJ()
        Dim i, iCount As Integer
        iCount = 0
        Dim sumDSYF, sumDSHK, sumYJE, sumKFYF, sumFee As Double
        sumDSYF = 0.0
        sumDSHK = 0.0
        sumKFYF = 0.0
        sumFee = 0.0
        sumYJE = 0.0
        For i = 0 To dgView.Rows.Count - 1
            If CBool(dgView.Rows(i).Cells(0).Value.ToString) Then
                iCount = iCount + 1
                ' Cell texts come from hjNumber strings; Single.Parse throws on an empty or
                ' non-numeric cell, which dgView_CellEndEdit reports.
                sumDSYF = sumDSYF + Single.Parse(dgView.Rows(i).Cells(10).Value.ToString.Trim)
                sumDSHK = sumDSHK + Single.Parse(dgView.Rows(i).Cells(9).Value.ToString.Trim)
                sumYJE = sumYJE + Single.Parse(dgView.Rows(i).Cells(13).Value.ToString.Trim)
                sumKFYF = sumKFYF + Single.Parse(dgView.Rows(i).Cells(11).Value.ToString.Trim)
                sumFee = sumFee + Single.Parse(dgView.Rows(i).Cells(12).Value.ToString.Trim)
            End If
        Next
        mPCount = iCount
        txtPiaoshu.Text = iCount.ToString
        ' Written as hjNumber does, from the double totals, so large totals keep their cents.
        txtDSYF.Text = sumDSYF.ToString("N1")
        txtDSHK.Text = sumDSHK.ToString("N1")
        txtKFYF.Text = sumKFYF.ToString("N1")
        txtdsFee.Text = sumFee.ToString("N1")
        txtYFJE.Text = sumYJE.ToString("N1")
        ' btnOK parses these formatted texts back with Single.Parse, whose default style accepts
        ' the group separators that "N1" inserts; the summary row is therefore saved at one
        ' decimal.
        lblYFJE.Text = sumYJE.ToString("N1")
    End Sub
    ''' <summary>
    ''' Works out the line fee for a destination code from the rows DBClass.getLineFee returns. Rows
    ''' whose IsFee is not 1 are skipped, so the result is 0 when no row charges a fee, and when
    ''' several rows charge one the last row read wins. FeeType 1 is per mille of uJE with a floor
    ''' of 1: uJE 500 and dsFee 3 give 1.5, while uJE 200 and dsFee 3 give 0.6, raised to 1.0. Any
    ''' other FeeType uses dsFee as a flat amount.
    ''' </summary>
    Private Shared Function getLineFee(ByVal uLineCode As String, ByVal uJE As Single) As Single
        Dim dr As SqlClient.SqlDataReader
        Dim tFee As Single = 0.0

        Dim ts As New DBClass
        Try
            dr = ts.getLineFee(CurrentLtdNo, uLineCode)
            If Not dr Is Nothing Then
                While dr.Read
                    If Short.Parse(CStr(dr("IsFee"))) = 1 Then
                        If Short.Parse(CStr(dr("FeeType"))) = 1 Then
                            tFee = uJE * Single.Parse(CStr(dr("dsFee"))) / 1000
                            If tFee < 1.0 Then
                                tFee = 1.0
                            End If
                        Else
                            tFee = Single.Parse(CStr(dr("dsFee")))
                        End If
                    End If
                End While
                dr.Close()
            End If
            Return tFee
        Catch ex As Exception
            ' The customer load reports the failure rather than paying out without the fee.
            If dr IsNot Nothing Then dr.Close()
            Throw
        End Try
    End Function
    ''' <summary>
    ''' A waybill's payout amounts (frmHKFFBank and frmHKFFMen): goods money, collected freight,
    ''' deducted freight, fee and the payable.
    ''' </summary>
    Friend Shared Sub PayoutAmounts(ByVal r As DataRow, ByRef DSHK As Single, ByRef DSYF As Single, ByRef KFYF As Single, ByRef dsFee As Single, ByRef YFJE As Single)
        DSHK = Single.Parse(CStr(r.Item("DaishouHK")))
        If Short.Parse(CStr(r.Item("DSFType"))) = 0 Then
            DSYF = Single.Parse(CStr(r.Item("DSYF")))
        Else
            DSYF = 0.0
        End If

        If r.Item("YFWay") = "02" Then
            KFYF = Single.Parse(CStr(r.Item("YFYF")))
        Else
            KFYF = 0.0
        End If

        YFJE = DSYF + DSHK
        dsFee = getLineFee(CStr(r.Item("DZCode")), YFJE)
        ' The fee is passed through hjNumber with 0 and parsed back before being subtracted, so
        ' the deducted value matches its text form.
        dsFee = Single.Parse(hjNumber(dsFee, 0))
        YFJE = YFJE - KFYF - dsFee
    End Sub
    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Me.Close()
    End Sub

    Private Sub frmHKFFBank_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call InitControl()
    End Sub

    Private Sub cboGuests_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboGuests.SelectedIndexChanged
        ' SelectedIndex is -1 while the data source is being rebound; index 0 is the placeholder
        ' and just clears the form.
        If cboGuests.SelectedIndex = -1 Then Exit Sub
        If cboGuests.SelectedIndex = 0 Then
            RsetControl()
            Exit Sub
        End If
        ' frmMsg is a progress window, closed on both the success path and the error path.
        Dim msgfrm As New frmMsg
        msgfrm.MSGT = "正在加载数据,请稍后..."
        msgfrm.Show()
        msgfrm.Refresh()
        Dim ts As New DBClass


        Dim dt As DataTable
        Dim i As Integer = 0

        Dim DSHK, DSYF As Single
        DSHK = 0.0
        DSYF = 0.0
        Dim KFYF, dsFee, YFJE As Single
        KFYF = 0.0
        dsFee = 0.0
        YFJE = 0.0
        Dim tyUnitNo As String

        dgView.Rows.Clear()

        Try
            tyUnitNo = cboGuests.SelectedValue.ToString.Trim

            ' This number becomes ZcdNo in the detail and summary rows; btnOK silently refuses to
            ' save while it is empty.
            lblNo.Text = ts.getTopHKBankNo(CurrentUserNo, tyUnitNo, CurrentLtdNo)

            Dim cmdText As String = "Select YD.YDNo,YD.LNo,YD.AttachID,YD.shoulitime,YD.DZCode,YD.DZText,YD.tyUnitName,YD.shUnitName,YD.shUnitTel,YD.YFWay0,YD.YFYF,YD.YFWay,YD.ssDSYF As DSYF,YD.DSFType,YD.ssDaishouHK As DaishouHK "
            cmdText = cmdText + "From dbo.YDT_YDFTable YD JOIN dbo.YDT_HKQSDTable HK On  YD.sLtdNo=HK.sLtdNo And YD.YDNo=HK.YDNo And YD.LNo=HK.LNo"
            cmdText = cmdText + "  Where YD.sLtdNo=@sLtdNo And YD.tyUnitNo=@tyUnitNo And (YD.ssDSYF>0 Or YD.ssDaishouHK>0)"
            cmdText = cmdText + " And YD.IsZZ=1 And YD.HKState=1 And YD.HKFState=0 And HK.IsPass=1"
            dt = QueryTable(cmdText, New SqlClient.SqlParameter("@sLtdNo", If(CurrentLtdNo, "")), New SqlClient.SqlParameter("@tyUnitNo", tyUnitNo))
            If Not dt Is Nothing Then
                For i = 0 To dt.Rows.Count - 1
                    msgfrm.MSGT = "正在加载数据[" + i.ToString + "],请稍后..."
                    msgfrm.Refresh()

                    PayoutAmounts(dt.Rows(i), DSHK, DSYF, KFYF, dsFee, YFJE)
                    ' Every waybill is added already ticked (column 0 True). Amounts are written
                    ' as hjNumber strings with 1, and the cell order defines the indices that
                    ' ShowTJ and btnOK read.
                    dgView.Rows.Add(True, dt.Rows(i).Item("YDNo"), dt.Rows(i).Item("LNo"), dt.Rows(i).Item("AttachID"), ToShortDate(CDate(dt.Rows(i).Item("shoulitime"))), dt.Rows(i).Item("DZText"), dt.Rows(i).Item("tyUnitName"), dt.Rows(i).Item("shUnitName"), dt.Rows(i).Item("shUnitTel"), hjNumber(DSHK, 1), hjNumber(DSYF, 1), hjNumber(KFYF, 1), hjNumber(dsFee, 1), hjNumber(YFJE, 1))
                Next
                ' Totals are computed once after all rows are in, rather than per row.
                ShowTJ()
            End If
            msgfrm.Close()
        Catch ex As Exception
            msgfrm.Close()
            MsgBox("加载数据错误!" + ex.Message, MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Index 0 is the placeholder, so a real customer must be chosen.
        If cboGuests.SelectedIndex < 1 Then
            MsgBox("请选择客户!", MsgBoxStyle.Information, "提示")
            cboGuests.Focus()
            Exit Sub
        End If

        If lblNo.Text.Trim.Length = 0 Then Exit Sub
        If dgView.Rows.Count = 0 Then Exit Sub
        If mPCount = 0 Then
            MsgBox("请选择运单!", MsgBoxStyle.Information, "提示")
            Exit Sub
        End If


        Dim hkDate As Date
        Try
            ' CDate throws for impossible combinations such as month 2 day 30; that is reported as
            ' a date error before anything is written.
            hkDate = CDate(txtYear.Text.Trim + "-" + txtMonth.Text.Trim + "-" + txtDay.Text.Trim)
        Catch ex As Exception
            MsgBox("日期错误!", MsgBoxStyle.Information, "提示")
            Exit Sub
        End Try

        Dim msgfrm As New frmMsg
        msgfrm.MSGT = "正在保存,请稍候..."
        msgfrm.Show()
        msgfrm.Refresh()

        Dim cmdText As String
        Dim connstr As String
        Dim sqlcmd As SqlClient.SqlCommand
        Dim sqlconn As SqlClient.SqlConnection
        Dim sqltrans As SqlClient.SqlTransaction

        connstr = GetConnString()
        sqlconn = New SqlClient.SqlConnection(connstr)
        Try
            ' A failed Open is not raised here; the state check below turns it into a message.
            sqlconn.Open()
        Catch
        End Try

        If sqlconn.State <> ConnectionState.Open Then

            If sqlconn.State <> ConnectionState.Closed Then sqlconn.Close()
            msgfrm.Close()
            MsgBox("不能连接到数据库,请检查数据连接!", MsgBoxStyle.Information, "提示")
            Exit Sub
        End If
        sqlcmd = New SqlClient.SqlCommand
        ' The waybill updates, the detail inserts and the summary insert all share this one
        ' transaction, so a failure at any point leaves nothing saved.
        sqltrans = sqlconn.BeginTransaction
        With sqlcmd
            .Connection = sqlconn
            .CommandType = CommandType.Text
            .Transaction = sqltrans
        End With
        cmdText = ""
        Dim ts, i As Integer
        ts = 0
        i = 0

        Try
            For i = 0 To dgView.Rows.Count - 1
                msgfrm.MSGT = "正在保存[" + i.ToString + "],请稍候..."
                msgfrm.Refresh()
                ' Unticked rows are skipped entirely; their waybills keep HKFState 0 and reappear
                ' next time.
                If CBool(dgView.Rows(i).Cells(0).Value.ToString) Then

                    ' The WHERE clause repeats the eligibility filter. If the waybill was already
                    ' paid out or no longer qualifies, zero rows change and the whole batch is
                    ' rolled back instead of paying it twice.
                    cmdText = "Update dbo.YDT_YDFTable Set HKFState=1 Where sLtdNo=@sLtdNo And YDNo=@YDNo"
                    cmdText = cmdText + " And LNo=@LNo And IsZZ=1 And HKState=1 And HKFState=0"
                    sqlcmd.CommandText = cmdText
                    sqlcmd.Parameters.Clear()
                    sqlcmd.Parameters.AddWithValue("@sLtdNo", If(CurrentLtdNo, ""))
                    sqlcmd.Parameters.AddWithValue("@YDNo", dgView.Rows(i).Cells(1).Value.ToString.Trim)
                    sqlcmd.Parameters.AddWithValue("@LNo", CInt(Short.Parse(dgView.Rows(i).Cells(2).Value.ToString.Trim)))
                    ts = sqlcmd.ExecuteNonQuery
                    If ts <> 1 Then
                        sqltrans.Rollback()
                        If sqlconn.State <> ConnectionState.Closed Then sqlconn.Close()
                        msgfrm.Close()

                        MsgBox("保存失败!该货款暂未审核或已转账!", MsgBoxStyle.Information, "提示")
                        Exit Sub
                    End If


                    ' FFType 1 marks the payout type; tsbHKFFSearch opens its search with m_FFType
                    ' 1.
                    cmdText = "Insert Into dbo.YDT_HKFFTable(YDNo,LNo,sLtdNo,DaishouHK,DaishouYF,KFYF,DSFee,YFJE,FFType,ZcdNo)"
                    cmdText = cmdText + " values (@YDNo,@LNo,@sLtdNo,@DaishouHK,@DaishouYF,@KFYF,@DSFee,@YFJE,1,@ZcdNo)"
                    sqlcmd.CommandText = cmdText
                    sqlcmd.Parameters.Clear()
                    sqlcmd.Parameters.AddWithValue("@YDNo", dgView.Rows(i).Cells(1).Value.ToString.Trim)
                    sqlcmd.Parameters.AddWithValue("@LNo", CInt(Short.Parse(dgView.Rows(i).Cells(2).Value.ToString.Trim)))
                    sqlcmd.Parameters.AddWithValue("@sLtdNo", If(CurrentLtdNo, ""))
                    ' The stored amounts are the rounded grid texts, not recomputed values.
                    sqlcmd.Parameters.AddWithValue("@DaishouHK", Single.Parse(dgView.Rows(i).Cells(9).Value.ToString.Trim))
                    sqlcmd.Parameters.AddWithValue("@DaishouYF", Single.Parse(dgView.Rows(i).Cells(10).Value.ToString.Trim))
                    sqlcmd.Parameters.AddWithValue("@KFYF", Single.Parse(dgView.Rows(i).Cells(11).Value.ToString.Trim))
                    sqlcmd.Parameters.AddWithValue("@DSFee", Single.Parse(dgView.Rows(i).Cells(12).Value.ToString.Trim))
                    sqlcmd.Parameters.AddWithValue("@YFJE", Single.Parse(dgView.Rows(i).Cells(13).Value.ToString.Trim))
                    sqlcmd.Parameters.AddWithValue("@ZcdNo", lblNo.Text.Trim)

                    ts = sqlcmd.ExecuteNonQuery

                    If ts <> 1 Then
                        sqltrans.Rollback()
                        If sqlconn.State <> ConnectionState.Closed Then sqlconn.Close()
                        msgfrm.Close()
                        MsgBox("保存失败!保存明细数据失败YDT_HKFFTable!", MsgBoxStyle.Information, "提示")
                        Exit Sub
                    End If
                End If
            Next
            msgfrm.MSGT = "正在保存合计数据,请稍候..."
            msgfrm.Refresh()

            ' The summary totals come from the ShowTJ text boxes, so they match the ticked rows
            ' only while no edit has happened since the last ShowTJ run. LKRen takes the
            ' customer's display name and ZJHM is written empty.
            cmdText = "Insert Into dbo.YDT_HKFFZDTable(ZcdNo,sLtdNo,sumPiaoshu,sumDaishouHK,sumDaishouYF,sumKFYF,sumDSFee,sumYFJE,GuestNo,LKRen,ZJHM,HKFFNote,HKFFDate,HKFFType,UserNo)"
            cmdText = cmdText + " values(@ZcdNo,@sLtdNo,@sumPiaoshu,@sumDaishouHK,@sumDaishouYF,@sumKFYF,@sumDSFee,@sumYFJE,@GuestNo,@LKRen,'',@HKFFNote,@HKFFDate,1,@UserNo)"

            sqlcmd.CommandText = cmdText
            sqlcmd.Parameters.Clear()
            sqlcmd.Parameters.AddWithValue("@ZcdNo", lblNo.Text.Trim)
            sqlcmd.Parameters.AddWithValue("@sLtdNo", If(CurrentLtdNo, ""))
            sqlcmd.Parameters.AddWithValue("@sumPiaoshu", Integer.Parse(txtPiaoshu.Text.Trim))
            sqlcmd.Parameters.AddWithValue("@sumDaishouHK", Single.Parse(txtDSHK.Text.Trim))
            sqlcmd.Parameters.AddWithValue("@sumDaishouYF", Single.Parse(txtDSYF.Text.Trim))
            sqlcmd.Parameters.AddWithValue("@sumKFYF", Single.Parse(txtKFYF.Text.Trim))
            sqlcmd.Parameters.AddWithValue("@sumDSFee", Single.Parse(txtdsFee.Text.Trim))
            sqlcmd.Parameters.AddWithValue("@sumYFJE", Single.Parse(txtYFJE.Text.Trim))
            sqlcmd.Parameters.AddWithValue("@GuestNo", cboGuests.SelectedValue.ToString.Trim())
            sqlcmd.Parameters.AddWithValue("@LKRen", cboGuests.Text.Trim)
            sqlcmd.Parameters.AddWithValue("@HKFFNote", txtNote.Text.Trim)
            sqlcmd.Parameters.AddWithValue("@HKFFDate", hkDate)
            sqlcmd.Parameters.AddWithValue("@UserNo", If(CurrentUserNo, ""))
            ts = sqlcmd.ExecuteNonQuery

            ' Commit happens only here, once the summary insert succeeds; the reset afterwards
            ' reloads customers so the paid one disappears.
            If ts = 1 Then

                sqltrans.Commit()
                msgfrm.Close()

                MsgBox("保存成功!", MsgBoxStyle.Information, "提示")
                Call ResetControl()
            Else
                sqltrans.Rollback()
                msgfrm.Close()
                MsgBox("保存失败!保存合计数据错误!", MsgBoxStyle.Information, "提示")
                Exit Sub
            End If
        Catch ex As Exception
            sqltrans.Rollback()
            msgfrm.Close()
            ' The message includes the last command text, identifying which statement failed.
            MsgBox("保存失败:" + ex.Message + ",sql:" + cmdText, MsgBoxStyle.Information, "提示")
            Exit Sub
        Finally
            ' Also runs after the Exit Sub paths inside the Try, so the connection is closed on
            ' every outcome past the open check.
            If sqlconn.State <> ConnectionState.Closed Then sqlconn.Close()
        End Try
    End Sub

    Private Sub btnAppend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAppend.Click
        Call ResetControl()
    End Sub

    ''' <summary>
    ''' Reuses an open MDI child found by caption text before creating a new one, so only one such
    ''' window exists at a time.
    ''' </summary>
    Private Sub tsbHKFFSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbHKFFSearch.Click
        Dim i As Integer
        Dim nForm As Form
        For i = 0 To fMain.MdiChildren.Length - 1
            nForm = fMain.MdiChildren.GetValue(i)
            If nForm.Text = "代收款转帐记录查询" Then
                nForm.Focus()
                nForm.Show()
                Exit Sub
            End If
        Next
        Dim fChildSearch As New frmHKFFSearch
        fChildSearch.Text = "代收款转帐记录查询"
        fChildSearch.m_FFType = 1
        fChildSearch.MdiParent = fMain
        fChildSearch.WindowState = FormWindowState.Maximized
        fChildSearch.Show()

    End Sub
    Private Sub tsbNoZZYD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNoZZYD.Click
        Dim i As Integer
        Dim nForm As Form
        For i = 0 To fMain.MdiChildren.Length - 1
            nForm = fMain.MdiChildren.GetValue(i)
            If nForm.Text = "代收款未转帐清单查询" Then
                nForm.Focus()
                nForm.Show()
                Exit Sub
            End If
        Next
        Dim fChildSearch As New frmHKNoZZhang
        fChildSearch.Text = "代收款未转帐清单查询"
        fChildSearch.MdiParent = fMain
        fChildSearch.WindowState = FormWindowState.Maximized
        fChildSearch.Show()
    End Sub
    Private Sub tsbZZManage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbZZManage.Click
        ' Opening the transfer-list manager needs right "0409" from chkQX2; without it only a
        ' message is shown.
        If chkQX2(CurrentUType, "0409", CurrentQX2) Then
            Dim i As Integer
            Dim nForm As Form
            For i = 0 To fMain.MdiChildren.Length - 1
                nForm = fMain.MdiChildren.GetValue(i)
                If nForm.Text = "大客户转帐清单管理" Then
                    nForm.Focus()
                    nForm.Show()
                    Exit Sub
                End If
            Next
            Dim fChildSearch As New frmGuestZZManage
            fChildSearch.Text = "大客户转帐清单管理"
            fChildSearch.MdiParent = fMain
            fChildSearch.WindowState = FormWindowState.Maximized
            fChildSearch.Show()
        Else
            MsgBox("您没有权限执行此操作!", MsgBoxStyle.Information, "提示")
        End If

    End Sub

    ''' <summary>
    ''' Only the tick column affects the totals. If recalculation fails, for example on an
    ''' unparsable amount, the error is shown and the edit is cancelled.
    ''' </summary>
    Private Sub dgView_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgView.CellEndEdit
        If e.ColumnIndex = 0 Then
            Try
                ShowTJ()
            Catch ex As Exception
                MsgBox("错误：" + ex.Message, MsgBoxStyle.Information, "提示")
                dgView.CancelEdit()
            End Try
        End If
    End Sub
End Class
