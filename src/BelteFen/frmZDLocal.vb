''' <summary>
''' 发车制单: a new departure manifest in the local YDT_FCTable, then frmZDAppendYDLocal to load the
''' waybills for its partner onto it.
''' </summary>
Public Class frmZDLocal

    Private Sub frmZDLocal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Default fee, so the IsNumeric check passes when no fee is entered.
        txtFee.Text = "0.0"
        Try
            Call New DBClass().chhzGroups(CurrentLtdNo, cboEndLtd)
        Catch ex As Exception
            MsgBox("初始化数据错误:" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    ''' <summary>
    ''' The number is "branch-partner-six digits", one past the partner's highest local manifest,
    ''' e.g. 0001-0002-000001; frmZDAppendYDLocal lists waybills by its partner part.
    ''' </summary>
    Private Sub cboEndLtd_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboEndLtd.SelectedIndexChanged
        ' Cleared first, so a blank number in btnSave means no valid partner.
        txtZcdNo.Text = ""
        If cboEndLtd.SelectedIndex < 1 Then Return
        Dim sPrefix As String = CurrentLtdNo & "-" & cboEndLtd.SelectedValue.ToString.Trim & "-"
        Try
            ' The ? placeholder takes the argument by position. Each "_" in the Like pattern
            ' matches one character, so only numbers with exactly six characters after the prefix
            ' count. With that fixed width, the highest string is also the highest number as long
            ' as the suffixes are digits.
            Dim dt As DataTable = New DBClassOLE().ExecuteSqlDt("Select Max(ZcdNo) From YDT_FCTable Where ZcdNo Like ?", sPrefix & "______")
            ' When nothing matches, Max yields NULL, and that value is passed to getNextNo as it
            ' stands.
            txtZcdNo.Text = DBClass.getNextNo(sPrefix, dt.Rows(0)(0), 6)
        Catch ex As Exception
            MsgBox("错误:" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' txtZcdNo is empty unless a partner was chosen and its number was built without error.
        If txtZcdNo.Text.Trim.Length = 0 Then
            MsgBox("请选择到达单位!", MsgBoxStyle.Information, "提示")
            cboEndLtd.Focus()
            Exit Sub
        End If
        If txtTruck.Text.Trim.Length = 0 Then
            MsgBox("请输入承运车辆!", MsgBoxStyle.Information, "提示")
            txtTruck.Focus()
            Exit Sub
        End If
        If Not IsNumeric(txtFee.Text.Trim) Then
            MsgBox("整车费用输入错误!", MsgBoxStyle.Information, "提示")
            txtFee.Focus()
            Exit Sub
        End If
        Try
            ' OLE DB binds the ? marks in order, so the arguments must follow the column list. The
            ' manifest time comes from dtpZDTime.
            If New DBClassOLE().ExecuteSql("Insert Into YDT_FCTable(ZcdNo,ZDTime,EndLtdNo,TruckNo,CYRen,TruckFee) values(?,?,?,?,?,?)", _
                txtZcdNo.Text.Trim, dtpZDTime.Value, cboEndLtd.SelectedValue.ToString.Trim, txtTruck.Text.Trim, txtCYRen.Text.Trim, _
                Single.Parse(txtFee.Text.Trim)) <> 1 Then
                MsgBox("保存失败!", MsgBoxStyle.Information, "提示")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("保存失败!" & ex.Message, MsgBoxStyle.Information, "提示")
            Exit Sub
        End Try

        Dim fm As New frmZDAppendYDLocal
        fm.mZcdNo = txtZcdNo.Text.Trim
        fm.StartPosition = FormStartPosition.CenterParent
        ' Waits until the waybills have been loaded onto the new manifest before the form resets.
        fm.ShowDialog()
        ' Setting index 0 fires cboEndLtd_SelectedIndexChanged, which clears txtZcdNo for the next
        ' manifest.
        cboEndLtd.SelectedIndex = 0
        txtTruck.Text = ""
        txtCYRen.Text = ""
        txtFee.Text = "0.0"
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

End Class
