''' <summary>
''' 代收款手工发放: collected money of consignors without a bank account (IsZZ 0), reviewed in
''' frmHKFFPass, paid out over the counter to the person who signs for it. Amounts are worked out as
''' in frmHKFFBank; the list is saved with FFType/HKFFType 2.
''' </summary>
Public Class frmHKFFMen
    ''' <summary>
    ''' Number of ticked rows, recounted by ShowTJ. btnOK refuses to save at 0 and stores this count
    ''' as sumPiaoshu.
    ''' </summary>
    Private mPCount As Integer
    ' Ticked totals of the grid columns 8 to 12: 代收货款, 代收运费, 扣付运费, 手续费, 应付金额.
    Private mSum(4) As Single

    ''' <summary>
    ''' Lists the branch's waybills that have collected money, are reviewed (HK.IsPass 1), collected
    ''' (HKState 1), unpaid (HKFState 0) and have IsZZ 0, and whose consignor name contains
    ''' txtGuest's text. All rows start unticked, and the totals are then reset.
    ''' </summary>
    Private Sub getSearch()
        Dim i As Integer
        ' These are passed to frmHKFFBank.PayoutAmounts for each row and then shown in grid
        ' columns 8 to 12.
        Dim DSHK, DSYF, KFYF, dsFee, YFJE As Single
        dgView.Rows.Clear()
        Try
            Dim cmdText As String = "Select YD.YDNo,YD.LNo,YD.AttachID,YD.shoulitime,YD.DZCode,YD.DZText,YD.tyUnitNo,YD.tyUnitName,YD.shUnitName,YD.YFYF,YD.YFWay,YD.ssDSYF As DSYF,YD.DSFType,YD.ssDaishouHK As DaishouHK "
            cmdText += "From dbo.YDT_YDFTable YD JOIN dbo.YDT_HKQSDTable HK On YD.sLtdNo=HK.sLtdNo And YD.YDNo=HK.YDNo And YD.LNo=HK.LNo"
            cmdText += " Where YD.sLtdNo=@sLtdNo And YD.tyUnitName Like @tyUnitName And (YD.ssDSYF>0 Or YD.ssDaishouHK>0)"
            cmdText += " And YD.IsZZ=0 And YD.HKState=1 And YD.HKFState=0 And HK.IsPass=1 Order By YD.tyUnitName,YD.shoulitime"
            ' An empty txtGuest gives the pattern "%%", which lists every such consignor.
            Dim dt As DataTable = New DBClass().getTable(cmdText, New SqlClient.SqlParameter("@sLtdNo", If(CurrentLtdNo, "")), New SqlClient.SqlParameter("@tyUnitName", "%" & CleanInput(txtGuest.Text) & "%"))
            For i = 0 To dt.Rows.Count - 1
                With dt.Rows(i)
                    frmHKFFBank.PayoutAmounts(dt.Rows(i), DSHK, DSYF, KFYF, dsFee, YFJE)
                    ' Column 0 is the tick, columns 1 and 2 are the YDNo/LNo key btnOK writes by,
                    ' columns 8 to 12 are the amounts, and column 13 is the consignor number.
                    dgView.Rows.Add(False, .Item("YDNo"), .Item("LNo"), .Item("AttachID"), ToShortDate(.Item("shoulitime")), .Item("DZText"), .Item("tyUnitName"), .Item("shUnitName"), hjNumber(DSHK, 1), hjNumber(DSYF, 1), hjNumber(KFYF, 1), hjNumber(dsFee, 1), hjNumber(YFJE, 1), .Item("tyUnitNo"))
                End With
            Next
        Catch ex As Exception
            MsgBox("加载数据错误!" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
        ' This runs after a load error too, so the totals match whatever rows are left.
        ShowTJ()
    End Sub

    ''' <summary>
    ''' Recounts from zero over all ticked rows, adding cell 8+j into mSum(j). For example, two
    ''' ticked rows with 应付金额 100.5 and 50 give mSum(4) = 150.5.
    ''' </summary>
    Private Sub ShowTJ()
        Dim j As Integer
        mPCount = 0
        Array.Clear(mSum, 0, mSum.Length)
        For Each row As DataGridViewRow In dgView.Rows
            If CBool(row.Cells(0).Value) Then
                mPCount += 1
                For j = 0 To 4
                    ' The values are parsed back from the cell text, so the totals equal what the
                    ' grid shows.
                    mSum(j) += Single.Parse(row.Cells(8 + j).Value.ToString)
                Next
            End If
        Next
        lblHJ.Text = "合计票数：" & mPCount.ToString & "  代收货款：" & hjNumber(mSum(0), 1) & "  代收运费：" & hjNumber(mSum(1), 1) & "  扣付运费：" & hjNumber(mSum(2), 1) & "  手续费：" & hjNumber(mSum(3), 1) & "  应付金额：" & hjNumber(mSum(4), 1)
    End Sub

    Private Sub frmHKFFMen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        getSearch()
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        getSearch()
    End Sub

    Private Sub dgView_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgView.CurrentCellDirtyStateChanged
        ' Commits a checkbox click at once, so CellValueChanged fires on the click itself and the
        ' totals update without leaving the cell.
        If dgView.IsCurrentCellDirty Then dgView.CommitEdit(DataGridViewDataErrorContexts.Commit)
    End Sub

    Private Sub dgView_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgView.CellValueChanged
        ' Only the tick column matters here; RowIndex -1 is the header.
        If e.ColumnIndex = 0 AndAlso e.RowIndex >= 0 Then ShowTJ()
    End Sub

    ''' <summary>
    ''' Saves the ticked rows as one payout list in one transaction: each waybill is claimed and its
    ''' payout row inserted under zcdNo, then the list header is written with the totals, receiver
    ''' and note.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If mPCount = 0 Then
            MsgBox("请选择运单!", MsgBoxStyle.Information, "提示")
            Exit Sub
        End If
        If txtLKRen.Text.Trim.Length = 0 Then
            MsgBox("请输入领款人!", MsgBoxStyle.Information, "提示")
            txtLKRen.Focus()
            Exit Sub
        End If
        ' The list number is fetched once, before the transaction, and shared by every detail row
        ' and the header.
        Dim zcdNo As String = New DBClass().getTopHKBankNo(CurrentUserNo, "", CurrentLtdNo)
        ' Takes the consignor number of the first ticked row only; ticked rows of other consignors
        ' do not change it.
        Dim guestNo As String = ""
        Using sqlconn As New SqlClient.SqlConnection(GetConnString())
            sqlconn.Open()
            Dim sqltrans As SqlClient.SqlTransaction = sqlconn.BeginTransaction
            Dim sqlcmd As New SqlClient.SqlCommand("", sqlconn, sqltrans)
            Try
                For Each row As DataGridViewRow In dgView.Rows
                    If CBool(row.Cells(0).Value) Then
                        ' As in frmHKFFBank, the update claims the waybill; a count other than 1 rolls the list back.
                        sqlcmd.CommandText = "Update dbo.YDT_YDFTable Set HKFState=1 Where sLtdNo=@sLtdNo And YDNo=@YDNo And LNo=@LNo And IsZZ=0 And HKState=1 And HKFState=0"
                        sqlcmd.Parameters.Clear()
                        sqlcmd.Parameters.AddWithValue("@sLtdNo", If(CurrentLtdNo, ""))
                        sqlcmd.Parameters.AddWithValue("@YDNo", CStr(row.Cells(1).Value))
                        sqlcmd.Parameters.AddWithValue("@LNo", CInt(row.Cells(2).Value))
                        ' Rows already claimed earlier in this loop are rolled back with this one,
                        ' and the grid keeps its ticks for another try.
                        If sqlcmd.ExecuteNonQuery <> 1 Then
                            sqltrans.Rollback()
                            MsgBox("保存失败!该货款暂未审核或已发放!", MsgBoxStyle.Information, "提示")
                            Exit Sub
                        End If
                        sqlcmd.CommandText = "Insert Into dbo.YDT_HKFFTable(YDNo,LNo,sLtdNo,DaishouHK,DaishouYF,KFYF,DSFee,YFJE,FFType,ZcdNo)"
                        sqlcmd.CommandText += " values (@YDNo,@LNo,@sLtdNo,@DaishouHK,@DaishouYF,@KFYF,@DSFee,@YFJE,2,@ZcdNo)"
                        ' The insert reuses the @sLtdNo, @YDNo and @LNo parameters still bound
                        ' from the update, adding only the amounts and the list number.
                        sqlcmd.Parameters.AddWithValue("@DaishouHK", Single.Parse(row.Cells(8).Value.ToString))
                        sqlcmd.Parameters.AddWithValue("@DaishouYF", Single.Parse(row.Cells(9).Value.ToString))
                        sqlcmd.Parameters.AddWithValue("@KFYF", Single.Parse(row.Cells(10).Value.ToString))
                        sqlcmd.Parameters.AddWithValue("@DSFee", Single.Parse(row.Cells(11).Value.ToString))
                        sqlcmd.Parameters.AddWithValue("@YFJE", Single.Parse(row.Cells(12).Value.ToString))
                        sqlcmd.Parameters.AddWithValue("@ZcdNo", zcdNo)
                        sqlcmd.ExecuteNonQuery()
                        If guestNo = "" Then guestNo = CStr(row.Cells(13).Value)
                    End If
                Next
                sqlcmd.CommandText = "Insert Into dbo.YDT_HKFFZDTable(ZcdNo,sLtdNo,sumPiaoshu,sumDaishouHK,sumDaishouYF,sumKFYF,sumDSFee,sumYFJE,GuestNo,LKRen,ZJHM,HKFFNote,HKFFDate,HKFFType,UserNo)"
                sqlcmd.CommandText += " values(@ZcdNo,@sLtdNo,@sumPiaoshu,@sumDaishouHK,@sumDaishouYF,@sumKFYF,@sumDSFee,@sumYFJE,@GuestNo,@LKRen,@ZJHM,@HKFFNote,@HKFFDate,2,@UserNo)"
                ' The header uses its own parameter set, so the detail row's parameters are
                ' dropped first.
                sqlcmd.Parameters.Clear()
                sqlcmd.Parameters.AddWithValue("@ZcdNo", zcdNo)
                sqlcmd.Parameters.AddWithValue("@sLtdNo", If(CurrentLtdNo, ""))
                ' The header totals are ShowTJ's figures for the same ticked rows the loop just
                ' wrote.
                sqlcmd.Parameters.AddWithValue("@sumPiaoshu", mPCount)
                sqlcmd.Parameters.AddWithValue("@sumDaishouHK", mSum(0))
                sqlcmd.Parameters.AddWithValue("@sumDaishouYF", mSum(1))
                sqlcmd.Parameters.AddWithValue("@sumKFYF", mSum(2))
                sqlcmd.Parameters.AddWithValue("@sumDSFee", mSum(3))
                sqlcmd.Parameters.AddWithValue("@sumYFJE", mSum(4))
                sqlcmd.Parameters.AddWithValue("@GuestNo", guestNo)
                sqlcmd.Parameters.AddWithValue("@LKRen", txtLKRen.Text.Trim)
                sqlcmd.Parameters.AddWithValue("@ZJHM", txtZJHM.Text.Trim)
                sqlcmd.Parameters.AddWithValue("@HKFFNote", txtNote.Text.Trim)
                ' Only the date part of dtpDate is stored.
                sqlcmd.Parameters.AddWithValue("@HKFFDate", dtpDate.Value.Date)
                sqlcmd.Parameters.AddWithValue("@UserNo", If(CurrentUserNo, ""))
                sqlcmd.ExecuteNonQuery()
                sqltrans.Commit()
            Catch ex As Exception
                ' Any error undoes the whole list, and Exit Sub keeps the receiver, ID number and
                ' note fields filled for a retry.
                sqltrans.Rollback()
                MsgBox("保存失败:" & ex.Message, MsgBoxStyle.Information, "提示")
                Exit Sub
            End Try
        End Using
        MsgBox("保存成功!单据编号:" & zcdNo, MsgBoxStyle.Information, "提示")
        txtLKRen.Text = ""
        txtZJHM.Text = ""
        txtNote.Text = ""
        ' The reload drops the rows now at HKFState 1 and recounts the totals to zero.
        getSearch()
    End Sub

    ''' <summary>
    ''' Brings forward an open child titled 代收款发放记录查询 if there is one; otherwise it opens
    ''' frmHKFFSearch for lists of type 2.
    ''' </summary>
    Private Sub tsbHKFFSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbHKFFSearch.Click
        Dim i As Integer
        Dim nForm As Form
        For i = 0 To fMain.MdiChildren.Length - 1
            nForm = fMain.MdiChildren.GetValue(i)
            If nForm.Text = "代收款发放记录查询" Then
                nForm.Focus()
                nForm.Show()
                Exit Sub
            End If
        Next
        Dim fChildSearch As New frmHKFFSearch
        fChildSearch.Text = "代收款发放记录查询"
        fChildSearch.m_FFType = 2
        fChildSearch.MdiParent = fMain
        fChildSearch.WindowState = FormWindowState.Maximized
        fChildSearch.Show()
    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Me.Close()
    End Sub
End Class
