Imports System.Data.SqlClient
''' <summary>
''' 运单联网分发: this branch's departure manifests not yet settled; a new one to a partner, and
''' waybills put on the selected one through frmZDAppendYD (with the day and month statistics).
''' </summary>
Public Class frmYDNetOut

    ''' <summary>
    ''' Lists this branch's manifests whose freight is not yet settled (IsYFJS=0), newest first.
    ''' </summary>
    Private Sub getDataBind()
        Dim objData As New DBClass
        dgView.Rows.Clear()
        Try
            ' The Left Join keeps a manifest whose partner has no row in YDT_hzGroups.
            ' Convert.ToString then shows its DBNull name as an empty string.
            Dim myDt As DataTable = objData.getTable("Select F.*,H.LtdShortName From dbo.YDT_FCTable F Left Join dbo.YDT_hzGroups H On H.LtdNo=F.EndLtdNo And H.sLtdNo=F.sLtdNo" & _
                " Where F.sLtdNo=@sLtdNo And F.IsYFJS=0 Order By F.ZDTime Desc", _
                New SqlParameter("@sLtdNo", If(CurrentLtdNo, "")))
            For i As Integer = 0 To myDt.Rows.Count - 1
                With myDt.Rows(i)
                    ' Column 2 shows the departure time FCTime, or the manifest time ZDTime when
                    ' FCTime is null. btnAppend passes this column on as the departure time.
                    dgView.Rows.Add(.Item("ZcdNo"), Convert.ToString(.Item("LtdShortName")), _
                        If(IsDBNull(.Item("FCTime")), .Item("ZDTime"), .Item("FCTime")), .Item("TruckNo"), .Item("CYRen"), .Item("Piaoshu"), .Item("Jianshu"), _
                        strNumber(.Item("YFYF")), strNumber(.Item("TFYF")), strNumber(.Item("DaishouYF")), strNumber(.Item("DaishouHK")))
                End With
            Next
        Catch ex As Exception
            MsgBox("加载数据错误:" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub frmYDNetOut_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' A failure here is reported, but the manifest list still loads.
            Call New DBClass().chhzGroups(CurrentLtdNo, cboEndLtd)
        Catch ex As Exception
            MsgBox("初始化数据错误:" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
        txtTruckFee.Text = "0.0"
        getDataBind()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        getDataBind()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        ' Index 0 counts as no partner chosen.
        If cboEndLtd.SelectedIndex < 1 Then
            MsgBox("请选择到达单位!", MsgBoxStyle.Information, "提示")
            cboEndLtd.Focus()
            Exit Sub
        End If
        If txtTruck.Text.Trim.Length = 0 Then
            MsgBox("请输入承运车辆!", MsgBoxStyle.Information, "提示")
            txtTruck.Focus()
            Exit Sub
        End If
        ' This check makes sure the Single.Parse of the fee below gets a number.
        If Not IsNumeric(txtTruckFee.Text.Trim) Then
            MsgBox("车费输入错误!", MsgBoxStyle.Information, "提示")
            txtTruckFee.Focus()
            Exit Sub
        End If
        Dim objData As New DBClass
        Try
            Dim EndLtdNo As String = cboEndLtd.SelectedValue.ToString.Trim
            Using myConn As New SqlConnection(GetConnString())
                ' @ZDTime fills both ZDTime and FCTime, so a new manifest's departure time equals
                ' its creation time.
                Dim myCommand As New SqlCommand("Insert Into dbo.YDT_FCTable(sLtdNo,ZcdNo,ZDTime,EndLtdNo,TruckNo,CYRen,YYRen,TruckFee,FCTime,FCNote)" & _
                    " values(@sLtdNo,@ZcdNo,@ZDTime,@EndLtdNo,@TruckNo,@CYRen,@YYRen,@TruckFee,@ZDTime,@FCNote)", myConn)
                With myCommand.Parameters
                    .AddWithValue("@sLtdNo", If(CurrentLtdNo, ""))
                    ' The manifest number comes from getTopFCNo for this branch and partner.
                    .AddWithValue("@ZcdNo", objData.getTopFCNo(CurrentLtdNo, EndLtdNo))
                    .AddWithValue("@ZDTime", Now)
                    .AddWithValue("@EndLtdNo", EndLtdNo)
                    .AddWithValue("@TruckNo", txtTruck.Text.Trim)
                    .AddWithValue("@CYRen", txtCYRen.Text.Trim)
                    .AddWithValue("@YYRen", txtYYRen.Text.Trim)
                    .AddWithValue("@TruckFee", Single.Parse(txtTruckFee.Text.Trim))
                    .AddWithValue("@FCNote", txtNote.Text.Trim)
                End With
                myConn.Open()
                ' Anything but one inserted row is reported as a failure.
                If myCommand.ExecuteNonQuery() = 1 Then
                    MsgBox("保存成功!", MsgBoxStyle.Information, "提示")
                Else
                    MsgBox("保存失败!", MsgBoxStyle.Information, "提示")
                End If
            End Using
        Catch ex As Exception
            MsgBox("保存失败!" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
        ' The list reloads whatever the outcome, including after an exception.
        getDataBind()
    End Sub

    Private Sub btnAppend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAppend.Click
        If dgView.CurrentRow Is Nothing Then
            MsgBox("请选择发车清单!", MsgBoxStyle.Information, "提示")
            Exit Sub
        End If
        Dim myfrm As New frmZDAppendYD
        ' Column 0 holds ZcdNo, the manifest that frmZDAppendYD works on.
        myfrm.mZcdNo = dgView.CurrentRow.Cells(0).Value.ToString
        myfrm.mState = 1
        myfrm.mFCTime = dgView.CurrentRow.Cells(2).Value.ToString
        ' Only an OK result reloads the list, so the counts and totals shown are refreshed after
        ' waybills were added.
        If myfrm.ShowDialog() = Windows.Forms.DialogResult.OK Then getDataBind()
    End Sub
End Class
