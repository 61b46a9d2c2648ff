Imports System.Data.SqlClient
''' <summary>
''' 运单手工录入: an arrived waybill that did not come over the network, typed into YDT_DHTable on
''' the chosen arrival manifest (its sender becomes the waybill's SourceLtdNo); the grid shows the
''' manifest's waybills.
''' </summary>
Public Class frmGetYDMen

    ''' <summary>
    ''' Because AutoGenerateColumns is False (set in Load), only the designed columns of dgView show
    ''' data from the bound table.
    ''' </summary>
    Private Sub getDataBind()
        If cboZcdNo.SelectedIndex = -1 Then
            dgView.DataSource = Nothing
            Exit Sub
        End If
        Try
            dgView.DataSource = New DBClass().getTable("Select * From dbo.YDT_DHTable Where sLtdNo=@sLtdNo And InNo=@InNo Order By AddedDate", _
                New SqlParameter("@sLtdNo", If(CurrentLtdNo, "")), New SqlParameter("@InNo", cboZcdNo.SelectedValue.ToString))
        Catch ex As Exception
            MsgBox("加载数据错误:" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    ''' <summary>
    ''' ResetControl prepares the form for the next waybill. Jianshu defaults to 1, DZText to
    ''' CurrentCity, and cboYFWay goes back to index 0, which btnSave rejects until a real method is
    ''' chosen.
    ''' </summary>
    Private Sub ResetControl()
        For Each t As TextBox In New TextBox() {txtYDNo, txtAttachID, txtGoodsName, txtTyUnitName, txtShUnitName, txtShTel, txtNote}
            t.Text = ""
        Next
        For Each t As TextBox In New TextBox() {txtYFYF, txtTFYF, txtDSYF, txtDSHK}
            t.Text = "0.0"
        Next
        txtJianshu.Text = "1"
        txtDZText.Text = CurrentCity
        cboYFWay.SelectedIndex = 0
        txtYDNo.Focus()
    End Sub

    Private Sub frmGetYDMen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim objData As New DBClass
        dgView.AutoGenerateColumns = False
        Try
            ' The payment-method list is filled before the manifest list. Any error from either
            ' call is shown, and the form still resets its fields.
            objData.chYFWay(CurrentLtdNo, 1, cboYFWay)
            objData.chDHZcd(CurrentLtdNo, cboZcdNo)
        Catch ex As Exception
            MsgBox("初始化数据错误:" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
        ResetControl()
    End Sub

    Private Sub cboZcdNo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboZcdNo.SelectedIndexChanged
        getDataBind()
    End Sub

    Private Sub btnNewZcd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewZcd.Click
        Dim myfrm As New frmDHZcdNew
        If myfrm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Call New DBClass().chDHZcd(CurrentLtdNo, cboZcdNo)
            cboZcdNo.SelectedValue = myfrm.txtZcdNo.Text.Trim
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If cboZcdNo.SelectedIndex = -1 Then
            MsgBox("请选择到货清单!", MsgBoxStyle.Information, "提示")
            Exit Sub
        End If
        If txtYDNo.Text.Trim.Length = 0 Then
            MsgBox("请输入运单号!", MsgBoxStyle.Information, "提示")
            txtYDNo.Focus()
            Exit Sub
        End If
        ' Index 0 is the placeholder entry, so a real payment method must be chosen.
        If cboYFWay.SelectedIndex < 1 Then
            MsgBox("请选择付款方式!", MsgBoxStyle.Information, "提示")
            cboYFWay.Focus()
            Exit Sub
        End If
        Try
            ' Whatever ValTboxInt or ValTboxSng raises is shown and stops the save. The
            ' conversions below then only run on boxes that passed.
            ValTboxInt(txtJianshu)
            For Each t As TextBox In New TextBox() {txtYFYF, txtTFYF, txtDSYF, txtDSHK}
                ValTboxSng(t)
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "提示")
            Exit Sub
        End Try

        ' LNo is always 0 for a typed waybill, and EndLtdNo is set to this branch, the same value
        ' as sLtdNo. Columns not listed, such as IsDown, are not set by this insert.
        Dim strSql As String = "Insert Into dbo.YDT_DHTable(sLtdNo,YDNo,LNo,InNo,AttachID,shoulitime,DZText,SourceLtdNo,EndLtdNo,tyUnitName,shUnitName,shUnitTel," & _
            "GoodsName,Jianshu,YFWay,YFWay0,YFYF,TFYF,DSYF,DaishouHK,YDNote) values(@sLtdNo,@YDNo,0,@InNo,@AttachID,@shoulitime,@DZText,@SourceLtdNo,@sLtdNo," & _
            "@tyUnitName,@shUnitName,@shUnitTel,@GoodsName,@Jianshu,@YFWay,@YFWay0,@YFYF,@TFYF,@DSYF,@DaishouHK,@YDNote)"
        Try
            Using myConn As New SqlConnection(GetConnString())
                Dim myCommand As New SqlCommand(strSql, myConn)
                With myCommand.Parameters
                    .AddWithValue("@sLtdNo", If(CurrentLtdNo, ""))
                    .AddWithValue("@YDNo", txtYDNo.Text.Trim)
                    .AddWithValue("@InNo", cboZcdNo.SelectedValue.ToString)
                    .AddWithValue("@AttachID", txtAttachID.Text.Trim)
                    ' The arrival date stored is CurrentDay, not a date the user enters.
                    .AddWithValue("@shoulitime", CurrentDay)
                    .AddWithValue("@DZText", txtDZText.Text.Trim)
                    ' SourceLtdNo is the selected manifest's SendLtdNo, read from the DataRowView
                    ' behind the combo item.
                    .AddWithValue("@SourceLtdNo", CType(cboZcdNo.SelectedItem, DataRowView)("SendLtdNo"))
                    .AddWithValue("@tyUnitName", txtTyUnitName.Text.Trim)
                    .AddWithValue("@shUnitName", txtShUnitName.Text.Trim)
                    .AddWithValue("@shUnitTel", txtShTel.Text.Trim)
                    .AddWithValue("@GoodsName", txtGoodsName.Text.Trim)
                    .AddWithValue("@Jianshu", CInt(txtJianshu.Text))
                    .AddWithValue("@YFWay", cboYFWay.SelectedValue.ToString)
                    ' YFWay0 is derived from the chosen payment method by strYFWayToYFWay0, so the
                    ' two are always stored together.
                    .AddWithValue("@YFWay0", strYFWayToYFWay0(cboYFWay.SelectedValue.ToString))
                    .AddWithValue("@YFYF", Single.Parse(txtYFYF.Text))
                    .AddWithValue("@TFYF", Single.Parse(txtTFYF.Text))
                    .AddWithValue("@DSYF", Single.Parse(txtDSYF.Text))
                    .AddWithValue("@DaishouHK", Single.Parse(txtDSHK.Text))
                    .AddWithValue("@YDNote", txtNote.Text.Trim)
                End With
                myConn.Open()
                ' On success the fields reset and the grid reloads, so the new row appears. On
                ' failure the entries stay for correction.
                If myCommand.ExecuteNonQuery() = 1 Then
                    MsgBox("保存成功!", MsgBoxStyle.Information, "提示")
                    ResetControl()
                    getDataBind()
                Else
                    MsgBox("保存失败!", MsgBoxStyle.Information, "提示")
                End If
            End Using
        Catch ex As Exception
            ' Connection and insert errors end up here. The typed values are kept so the user can
            ' retry.
            MsgBox("保存失败!" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
    End Sub
End Class
