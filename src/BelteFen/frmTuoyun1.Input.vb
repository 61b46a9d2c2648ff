' Partial form code that drives a data-entry screen: it highlights the focused field, looks up
' lines and guests, switches fee fields on and off, checks entries when focus leaves a field, and
' opens related windows. tsbRefreshData_Click fills m_dtLines and m_dtGuests from DBClass, and the
' cboDaozhan, cbotyUnit and txttyUnitTel handlers filter those tables through DataViews, so they
' only find matches after a refresh has loaded data. Choosing a guest sets cboYFWay0, and each
' change of cboYFWay0 zeroes the fee boxes and decides which of txtYFYF, txtTFYF and txtDSF can be
' edited. Leave handlers that reject input put focus back on the control and return before
' restoring its white background, so the rejected field stays highlighted.
Partial Public Class frmTuoyun1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Guest table loaded by tsbRefreshData_Click. It is filtered by GuestNo when a guest is
    ''' picked, by telephone when a number is typed, and handed to frmGuestView as the same object.
    ''' </summary>
    Dim m_dtGuests As System.Data.DataTable
    ''' <summary>
    ''' Line table loaded by tsbRefreshData_Click and filtered by LineCode to supply the EndLtdNo
    ''' and tel columns for the selected cboDaozhan entry.
    ''' </summary>
    Dim m_dtLines As System.Data.DataTable
    ''' <summary>
    ''' Holds the chosen guest's "state" column and is 0 when no guest matches or the placeholder is
    ''' chosen; a value of 1 presets the payment combos.
    ''' </summary>
    Dim m_PFState As Short
    ''' <summary>
    ''' Telephone of the selected line, or NetModule.CurrentTel when the line code has no row in
    ''' m_dtLines.
    ''' </summary>
    Dim m_tel As String

    ''' <summary>
    ''' WithEvents is what lets the Handles clauses below attach each handler to these controls.
    ''' </summary>
    Friend WithEvents cboEndLtd As System.Windows.Forms.ComboBox
    Friend WithEvents txtAttachID As System.Windows.Forms.TextBox
    Friend WithEvents cboDaozhan As System.Windows.Forms.ComboBox
    Friend WithEvents txtshTel As System.Windows.Forms.TextBox
    Friend WithEvents cboshUnit As System.Windows.Forms.ComboBox
    Friend WithEvents txttyUnitTel As System.Windows.Forms.TextBox
    Friend WithEvents cbotyUnit As System.Windows.Forms.ComboBox
    Friend WithEvents txtDSK As System.Windows.Forms.TextBox
    Friend WithEvents cboYFDaozhan As System.Windows.Forms.ComboBox
    Friend WithEvents cboDSFType As System.Windows.Forms.ComboBox
    Friend WithEvents txtDSF As System.Windows.Forms.TextBox
    Friend WithEvents txtTFYF As System.Windows.Forms.TextBox
    Friend WithEvents cboYFWay As System.Windows.Forms.ComboBox
    Friend WithEvents txtYFYF As System.Windows.Forms.TextBox
    Friend WithEvents cboYFWay0 As System.Windows.Forms.ComboBox
    Friend WithEvents cboPackageState As System.Windows.Forms.ComboBox
    Friend WithEvents cboPackage As System.Windows.Forms.ComboBox
    Friend WithEvents txtJianshu As System.Windows.Forms.TextBox
    Friend WithEvents txtGoodsName As System.Windows.Forms.TextBox
    Friend WithEvents txtCardNo As System.Windows.Forms.TextBox
    Friend WithEvents txtNote As System.Windows.Forms.TextBox
    Friend WithEvents chkZZ As System.Windows.Forms.CheckBox
    Friend WithEvents txtHDContent As System.Windows.Forms.TextBox
    Friend WithEvents chkHD As System.Windows.Forms.CheckBox
    Friend WithEvents txtBJF As System.Windows.Forms.TextBox
    Friend WithEvents txtBJE As System.Windows.Forms.TextBox
    Friend WithEvents chkBJ As System.Windows.Forms.CheckBox
    Friend WithEvents cboZSFWay As System.Windows.Forms.ComboBox
    Friend WithEvents txtZSF As System.Windows.Forms.TextBox
    Friend WithEvents chkZS As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Every Enter handler in this form paints its control light blue, and the matching Leave
    ''' handler sets it back to white.
    ''' </summary>
    Private Sub cboDaozhan_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDaozhan.Enter
        cboDaozhan.BackColor = Color.LightBlue
    End Sub
    Private Sub cboDaozhan_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDaozhan.Leave
        cboDaozhan.BackColor = Color.White
    End Sub

    Private Sub cboDaozhan_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDaozhan.SelectedIndexChanged
        ' Index -1 means the selection was cleared; there is no code to look up, so nothing
        ' changes.
        If cboDaozhan.SelectedIndex = -1 Then Exit Sub
        Dim lineNo As String = ""
        ' Used as the cboEndLtd value when the selected line code has no row in m_dtLines.
        Dim endLtdNo As String = "0"
        Try
            lineNo = cboDaozhan.SelectedValue.ToString.Trim
            Dim dv As DataView = New DataView(m_dtLines)
            dv.RowFilter = "LineCode='" + lineNo + "'"
            If dv.Count > 0 Then
                ' If EndLtdNo or tel is DBNull, CType throws and the catch skips the remaining
                ' steps, so cboEndLtd and chYFDaozhan are left as they were.
                endLtdNo = CType(dv.Item(0).Item("EndLtdNo"), String)
                m_tel = CType(dv.Item(0).Item("tel"), String)
            Else
                m_tel = NetModule.CurrentTel
            End If
            cboEndLtd.SelectedValue = endLtdNo
            ' Runs last, after m_tel and cboEndLtd have been set for the new line. It receives
            ' both the shown text and the line code.
            chYFDaozhan(cboDaozhan.Text.Trim, lineNo)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cbotyUnit_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbotyUnit.Enter
        cbotyUnit.BackColor = Color.LightBlue
    End Sub
    Private Sub cbotyUnit_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbotyUnit.Leave
        cbotyUnit.BackColor = Color.White
    End Sub

    Private Sub cbotyUnit_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbotyUnit.SelectedIndexChanged
        ' Index -1 (nothing selected) and index 0 (the first, placeholder entry) get the same
        ' reset: no phone, no card, m_PFState 0 and both payment combos back to index 0.
        If cbotyUnit.SelectedIndex = -1 Then
            txttyUnitTel.Text = ""
            chkZZ.Checked = False : txtCardNo.Text = "" : chkZZ.Enabled = False
            m_PFState = 0
            ' Setting cboYFWay0 first raises its SelectedIndexChanged when the index changes,
            ' which zeroes the fee boxes.
            cboYFWay0.SelectedIndex = 0 : cboYFWay.SelectedIndex = 0
            Exit Sub
        End If
        If cbotyUnit.SelectedIndex = 0 Then
            txttyUnitTel.Text = ""
            chkZZ.Checked = False : txtCardNo.Text = "" : chkZZ.Enabled = False
            m_PFState = 0
            cboYFWay0.SelectedIndex = 0 : cboYFWay.SelectedIndex = 0
            Exit Sub
        End If
        Try
            ' Reset before the lookup so that a Parse failure further down leaves the state at 0
            ' and not at the previous guest's value.
            m_PFState = 0
            Dim keyNo As String = cbotyUnit.SelectedValue.ToString.Trim
            Dim dv As DataView = New DataView(m_dtGuests)
            dv.RowFilter = "GuestNo='" + keyNo + "'"
            If dv.Count > 0 Then
                ' Telephone and mobile are joined with two spaces; txttyUnitTel_Leave matches this
                ' exact format when a number is typed back in.
                txttyUnitTel.Text = dv.Item(0).Item("telephone") & "  " & dv.Item(0).Item("mobile")
                m_PFState = Int16.Parse(dv.Item(0).Item("state"))
                If m_PFState = 1 Then
                    ' Order matters: selecting index 1 runs cboYFWay0_SelectedIndexChanged, which
                    ' sets cboYFWay to "01", and only then is cboYFWay overwritten with "05". For
                    ' state 1 the final result is payer index 1 and way "05".
                    cboYFWay0.SelectedIndex = 1 : cboYFWay.SelectedValue = "05"
                Else
                    cboYFWay0.SelectedIndex = 0 : cboYFWay.SelectedIndex = 0
                End If
                ' IsZZ 1 ticks and enables chkZZ and shows the stored CardNo. Any other value
                ' unticks it, clears the card and disables the box.
                If Int16.Parse(dv.Item(0).Item("IsZZ")) = 1 Then
                    ' Checked is set before CardNo is assigned, so chkZZ_CheckedChanged runs
                    ' before the card number arrives and cannot clear it.
                    chkZZ.Checked = True : txtCardNo.Text = dv.Item(0).Item("CardNo")
                    chkZZ.Enabled = True
                Else
                    chkZZ.Checked = False : txtCardNo.Text = "" : chkZZ.Enabled = False
                End If
            Else
                txttyUnitTel.Text = "" : cboYFWay0.SelectedIndex = 0 : cboYFWay.SelectedIndex = 0
                chkZZ.Checked = False : txtCardNo.Text = "" : chkZZ.Enabled = False
            End If
        Catch ex As Exception
            ' Errors such as an unparsable state or IsZZ value are reported here, and fields
            ' already set earlier in the Try keep their new values.
            MsgBox("错误:" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub txttyUnitTel_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txttyUnitTel.Enter
        txttyUnitTel.BackColor = Color.LightBlue
    End Sub
    Private Sub txttyUnitTel_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txttyUnitTel.Leave
        If txttyUnitTel.Text.Trim.Length > 0 Then
            Dim dv As DataView = New DataView(m_dtGuests)
            ' The match is exact against the telephone column, or against the telephone and mobile
            ' as the selection handler joins them. If several guests share the number, the first
            ' row in the view wins.
            dv.RowFilter = "telephone='" + txttyUnitTel.Text.Trim + "' Or telephone + '  ' + mobile='" + txttyUnitTel.Text.Trim + "'"
            If dv.Count > 0 Then
                ' Setting SelectedValue raises cbotyUnit_SelectedIndexChanged when the guest
                ' changes, and that handler rewrites this box in the "telephone  mobile" form.
                cbotyUnit.SelectedValue = dv.Item(0).Item("GuestNo")
            Else
                ' With no match the placeholder entry is selected; if that changes the selection,
                ' the handler also clears the typed number and resets the payment combos.
                cbotyUnit.SelectedIndex = 0 : cbotyUnit.Text = ""
            End If
        End If
        txttyUnitTel.BackColor = Color.White
    End Sub

    Private Sub cboYFWay0_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboYFWay0.Leave
        ' Index 0 is the placeholder and -1 is no selection. In either case a prompt is shown and
        ' focus is sent back, so a real payer must be chosen before leaving.
        If cboYFWay0.SelectedIndex < 1 Then
            MsgBox("请选择运费付款方!", MsgBoxStyle.Information, "提示")
            cboYFWay0.Focus() : Exit Sub
        End If
    End Sub

    Private Sub cboYFWay0_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboYFWay0.SelectedIndexChanged
        If cboYFWay0.SelectedIndex = -1 Then Exit Sub
        ' Every change first zeroes all three fee boxes and sets cboYFWay to index 0, so amounts
        ' entered under the previous payer are discarded.
        txtYFYF.Text = "0.0" : cboYFWay.SelectedIndex = 0
        txtTFYF.Text = "0.0" : txtDSF.Text = "0.0"
        Select Case cboYFWay0.SelectedIndex
            ' Index 1 opens only txtYFYF and cboYFWay, index 2 opens only txtTFYF, txtDSF and
            ' cboDSFType, and index 3 opens all of them. TabStop is set to match ReadOnly in each
            ' of these cases.
            Case 1
                txtYFYF.ReadOnly = False : cboYFWay.Enabled = True : cboYFWay.SelectedValue = "01"
                txtTFYF.ReadOnly = True : txtDSF.ReadOnly = True : cboDSFType.Enabled = False
                txtYFYF.TabStop = True : txtTFYF.TabStop = False : txtDSF.TabStop = False
            Case 2
                txtYFYF.ReadOnly = True : cboYFWay.Enabled = False : cboYFWay.SelectedIndex = 0
                txtTFYF.ReadOnly = False : txtDSF.ReadOnly = False : cboDSFType.Enabled = True
                txtYFYF.TabStop = False : txtTFYF.TabStop = True : txtDSF.TabStop = True
            Case 3
                txtYFYF.ReadOnly = False : cboYFWay.Enabled = True : cboYFWay.SelectedValue = "01"
                txtTFYF.ReadOnly = False : txtDSF.ReadOnly = False : cboDSFType.Enabled = True
                txtYFYF.TabStop = True : txtTFYF.TabStop = True : txtDSF.TabStop = True
            ' For index 0 all three fee boxes are locked but cboDSFType stays enabled. TabStop is
            ' not changed here, so tab order keeps whatever the previous case set.
            Case Else
                txtYFYF.ReadOnly = True : cboYFWay.Enabled = False
                txtTFYF.ReadOnly = True : txtDSF.ReadOnly = True : cboDSFType.Enabled = True
        End Select
    End Sub

    Private Sub txtAttachID_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAttachID.Enter
        txtAttachID.BackColor = Color.LightBlue
    End Sub
    Private Sub txtAttachID_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAttachID.Leave
        Dim str As String = ""
        ' The cleaned text replaces what was typed. If cleaning leaves nothing, a prompt is shown
        ' and focus returns with the text selected.
        str = YDTCommon.CleanInput(txtAttachID.Text.Trim)
        If str.Length = 0 Then
            MsgBox("请输入附件号!", MsgBoxStyle.Information, "提示")
            txtAttachID.Focus() : txtAttachID.SelectAll() : Exit Sub
        Else
            txtAttachID.Text = str
            ' The part after the last dash becomes txtJianshu. "298765-3" gives "3", while the
            ' refresh prefill "298765-" splits into {"298765", ""} and so clears txtJianshu.
            If InStr(str, "-") > 0 Then
                Dim SprArr() As String = str.Split("-"c)
                txtJianshu.Text = SprArr(SprArr.GetUpperBound(0))
            End If
        End If
        txtAttachID.BackColor = Color.White
    End Sub

    Private Sub chkZZ_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkZZ.CheckedChanged
        If chkZZ.Checked Then
            If cbotyUnit.SelectedIndex > 0 Then
                Dim keyNo As String = cbotyUnit.SelectedValue.ToString.Trim
                Dim m_dbc As New DBClass
                Dim ID As Short = 0
                Try
                Catch ex As Exception

                End Try
            End If
        Else
            ' Unticking always discards the card number. cbotyUnit_SelectedIndexChanged relies on
            ' this when it unticks the box for guests whose IsZZ is not 1.
            txtCardNo.Text = ""
        End If
    End Sub

    Private Sub chkZS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkZS.CheckedChanged
        ' Both branches reset txtZSF to "0.0". Unticking also puts cboZSFWay back on index 0 and
        ' disables it, so no leftover fee or way remains.
        If chkZS.Checked Then
            txtZSF.Text = "0.0" : txtZSF.ReadOnly = False : cboZSFWay.Enabled = True : txtZSF.TabStop = True
        Else
            txtZSF.Text = "0.0" : txtZSF.ReadOnly = True : txtZSF.TabStop = False
            cboZSFWay.SelectedIndex = 0 : cboZSFWay.Enabled = False
        End If
    End Sub

    Private Sub chkBJ_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBJ.CheckedChanged
        ' Ticking or unticking always restarts both amounts at "0.0"; only ReadOnly and TabStop
        ' depend on the new state.
        If chkBJ.Checked Then
            txtBJE.Text = "0.0" : txtBJE.ReadOnly = False
            txtBJF.Text = "0.0" : txtBJF.ReadOnly = False
            txtBJE.TabStop = True : txtBJF.TabStop = True
        Else
            txtBJE.Text = "0.0" : txtBJE.ReadOnly = True
            txtBJF.Text = "0.0" : txtBJF.ReadOnly = True
            txtBJE.TabStop = False : txtBJF.TabStop = False
        End If
    End Sub

    Private Sub chkHD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHD.CheckedChanged
        ' The content box is emptied on every toggle and can only be edited and tabbed to while
        ' chkHD is ticked.
        If chkHD.Checked Then
            txtHDContent.Text = "" : txtHDContent.ReadOnly = False
            txtHDContent.TabStop = True
        Else
            txtHDContent.Text = "" : txtHDContent.ReadOnly = True
            txtHDContent.TabStop = False
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Fields are reset only after the user answers Yes to the confirmation prompt.
        If MsgBox("确实要插销吗?", MsgBoxStyle.YesNo Or MsgBoxStyle.Information, "提示") = MsgBoxResult.Yes Then
            ResetControl()
        End If
    End Sub

    Private Sub chkZS_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkZS.KeyDown
        ' Enter toggles the box as well as Space. Each toggle raises CheckedChanged, so the
        ' dependent fields reset just as they do on a mouse click.
        If e.KeyCode = Keys.Enter Then
            chkZS.Checked = Not chkZS.Checked
        End If
    End Sub
    Private Sub chkBJ_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkBJ.KeyDown
        If e.KeyCode = Keys.Enter Then
            chkBJ.Checked = Not chkBJ.Checked
        End If
    End Sub
    Private Sub chkHD_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkHD.KeyDown
        If e.KeyCode = Keys.Enter Then
            chkHD.Checked = Not chkHD.Checked
        End If
    End Sub
    Private Sub chkZZ_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkZZ.KeyDown
        If e.KeyCode = Keys.Enter Then
            chkZZ.Checked = Not chkZZ.Checked
        End If
    End Sub

    Private Sub cboYFWay_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboYFWay.Enter
        cboYFWay.BackColor = Color.LightBlue
    End Sub
    Private Sub cboYFWay_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboYFWay.Leave
        ' As with cboYFWay0, index 0 is the placeholder. Leaving it selected brings focus back,
        ' and the light-blue highlight stays until a real way is chosen.
        If cboYFWay.SelectedIndex < 1 Then
            MsgBox("请选择运费付款方式!", MsgBoxStyle.Information, "提示")
            cboYFWay.Focus() : Exit Sub
        Else
            cboYFWay.BackColor = Color.White
        End If
    End Sub

    Private Sub txtYFYF_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtYFYF.Enter
        txtYFYF.BackColor = Color.LightBlue
    End Sub
    Private Sub txtYFYF_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtYFYF.Leave
        ' Read-only boxes are skipped because their value was set by
        ' cboYFWay0_SelectedIndexChanged. Any exception from ValTboxSng is shown with its message
        ' and focus is returned.
        If Not txtYFYF.ReadOnly Then
            Try
                ' Called with False here and for txtTFYF, but with the single-argument form for
                ' txtDSK and txtDSF.
                NetModule.ValTboxSng(txtYFYF, False)
            Catch ex As Exception
                MsgBox("已付运费输入错误:" & ex.Message, MsgBoxStyle.Information, "提示")
                txtYFYF.Focus() : Exit Sub
            End Try
        End If
        txtYFYF.BackColor = Color.White
    End Sub

    Private Sub txtTFYF_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTFYF.Enter
        txtTFYF.BackColor = Color.LightBlue
    End Sub
    Private Sub txtTFYF_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTFYF.Leave
        If Not txtTFYF.ReadOnly Then
            Try
                NetModule.ValTboxSng(txtTFYF, False)
            Catch ex As Exception
                MsgBox("提付运费输入错误:" & ex.Message, MsgBoxStyle.Information, "提示")
                txtTFYF.Focus() : Exit Sub
            End Try
        End If
        txtTFYF.BackColor = Color.White
    End Sub

    Private Sub txtDSK_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDSK.Enter
        txtDSK.BackColor = Color.LightBlue
    End Sub
    Private Sub txtDSK_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDSK.Leave
        ' Same check as the other fee boxes but with the single-argument ValTboxSng; a failure
        ' keeps focus in this box.
        If Not txtDSK.ReadOnly Then
            Try
                NetModule.ValTboxSng(txtDSK)
            Catch ex As Exception
                MsgBox("代收货款输入错误:" & ex.Message, MsgBoxStyle.Information, "提示")
                txtDSK.Focus() : Exit Sub
            End Try
        End If
        txtDSK.BackColor = Color.White
    End Sub

    Private Sub txtDSF_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDSF.Enter
        txtDSF.BackColor = Color.LightBlue
    End Sub
    Private Sub txtDSF_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDSF.Leave
        If Not txtDSF.ReadOnly Then
            Try
                NetModule.ValTboxSng(txtDSF)
            Catch ex As Exception
                MsgBox("代收运费输入错误:" & ex.Message, MsgBoxStyle.Information, "提示")
                txtDSF.Focus() : Exit Sub
            End Try
        End If
        txtDSF.BackColor = Color.White
    End Sub

    Private Sub tsbGuests_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbGuests.Click
        Dim f As New frmGuestView
        ' The dialog receives this form's guest table object itself, so it sees whatever the last
        ' refresh loaded.
        f.mGDT = m_dtGuests
        f.StartPosition = FormStartPosition.CenterParent
        f.ShowDialog()
    End Sub

    Private Sub tsbNewYD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNewYD.Click
        Dim f As New frmNewYD
        f.StartPosition = FormStartPosition.CenterParent
        ' Shown modally, so this form waits until the dialog is closed.
        f.ShowDialog()
    End Sub

    Private Sub cboEndLtd_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboEndLtd.Enter
        cboEndLtd.BackColor = Color.LightBlue
    End Sub
    Private Sub cboEndLtd_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboEndLtd.Leave
        cboEndLtd.BackColor = Color.White
    End Sub

    Private Sub cboshUnit_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboshUnit.Enter
        cboshUnit.BackColor = Color.LightBlue
    End Sub
    Private Sub cboshUnit_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboshUnit.Leave
        cboshUnit.BackColor = Color.White
    End Sub

    Private Sub txtshTel_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtshTel.Enter
        txtshTel.BackColor = Color.LightBlue
    End Sub
    Private Sub txtshTel_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtshTel.Leave
        txtshTel.BackColor = Color.White
    End Sub

    Private Sub txtGoodsName_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGoodsName.Enter
        txtGoodsName.BackColor = Color.LightBlue
    End Sub
    Private Sub txtGoodsName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGoodsName.Leave
        txtGoodsName.BackColor = Color.White
    End Sub

    Private Sub txtJianshu_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtJianshu.Enter
        txtJianshu.BackColor = Color.LightBlue
    End Sub
    Private Sub txtJianshu_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtJianshu.Leave
        txtJianshu.BackColor = Color.White
    End Sub

    Private Sub cboPackage_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPackage.Enter
        cboPackage.BackColor = Color.LightBlue
    End Sub
    Private Sub cboPackage_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPackage.Leave
        cboPackage.BackColor = Color.White
    End Sub

    Private Sub cboPackageState_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPackageState.Enter
        cboPackageState.BackColor = Color.LightBlue
    End Sub
    Private Sub cboPackageState_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPackageState.Leave
        cboPackageState.BackColor = Color.White
    End Sub

    Private Sub cboYFDaozhan_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboYFDaozhan.Enter
        cboYFDaozhan.BackColor = Color.LightBlue
    End Sub
    Private Sub cboYFDaozhan_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboYFDaozhan.Leave
        cboYFDaozhan.BackColor = Color.White
    End Sub

    Private Sub cboDSFType_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDSFType.Enter
        cboDSFType.BackColor = Color.LightBlue
    End Sub
    Private Sub cboDSFType_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDSFType.Leave
        cboDSFType.BackColor = Color.White
    End Sub

    Private Sub txtZSF_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtZSF.Enter
        txtZSF.BackColor = Color.LightBlue
    End Sub
    Private Sub txtZSF_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtZSF.Leave
        txtZSF.BackColor = Color.White
    End Sub

    Private Sub txtBJE_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBJE.Enter
        txtBJE.BackColor = Color.LightBlue
    End Sub
    Private Sub txtBJE_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBJE.Leave
        txtBJE.BackColor = Color.White
    End Sub

    Private Sub txtBJF_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBJF.Enter
        txtBJF.BackColor = Color.LightBlue
    End Sub
    Private Sub txtBJF_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBJF.Leave
        txtBJF.BackColor = Color.White
    End Sub

    Private Sub txtHDContent_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHDContent.Enter
        txtHDContent.BackColor = Color.LightBlue
    End Sub
    Private Sub txtHDContent_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHDContent.Leave
        txtHDContent.BackColor = Color.White
    End Sub

    Private Sub txtNote_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNote.Enter
        txtNote.BackColor = Color.LightBlue
    End Sub
    Private Sub txtNote_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNote.Leave
        txtNote.BackColor = Color.White
    End Sub

    Private Sub tsbRiqing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbRiqing.Click
        Dim i As Integer
        Dim tmpForm As Form
        ' An existing MDI child is found only by its window title, which must match the text set
        ' below exactly, including the current user number.
        For i = 0 To NetModule.fMain.MdiChildren.Length - 1
            tmpForm = NetModule.fMain.MdiChildren.GetValue(i)
            If tmpForm.Text = "柜员日清(" & NetModule.CurrentUserNo & ")" Then
                ' Reusing the open window keeps one such window per user, and the handler returns
                ' without creating another.
                tmpForm.Focus() : tmpForm.Show() : Exit Sub
            End If
        Next
        Dim frm As New frmRiqing
        frm.Text = "柜员日清(" & NetModule.CurrentUserNo & ")"
        frm.MdiParent = NetModule.fMain
        ' A new window is attached to the main MDI form and opened maximized, with the title that
        ' the loop above searches for.
        frm.WindowState = FormWindowState.Maximized
        frm.Show()
    End Sub

    Private Sub tsbRefreshData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbRefreshData.Click
        Dim dbc As New DBClass
        Try
            ' The number must be in lblYDNo before the next line derives the attachment prefix
            ' from it.
            lblYDNo.Text = dbc.getTopYDNo(NetModule.CurrentLtdNo, NetModule.CurrentUserNo)
            ' The prefix is the last character of the user number, then the last five of this
            ' number, then a dash. User "0012" and number "A000098765" give "298765-".
            txtAttachID.Text = Microsoft.VisualBasic.Right(NetModule.CurrentUserNo, 1) & Microsoft.VisualBasic.Right(lblYDNo.Text.Trim, 5) + "-"
            chPackageState()
            dbc.chPackages(Me.cboPackage)
            dbc.chYFWay(NetModule.CurrentLtdNo, NetModule.CurrentVersion, Me.cboYFWay)
            ' m_dtLines is replaced before chLines is called, and m_dtGuests before chGuests, and
            ' the selection handlers read these tables later.
            m_dtLines = dbc.getLines(NetModule.CurrentLtdNo)
            chLines("")
            dbc.chhzGroups(NetModule.CurrentLtdNo, Me.cboEndLtd)
            m_dtGuests = dbc.getGuests(NetModule.CurrentLtdNo)
            chGuests()
        Catch ex As Exception
            ' One generic message covers a failure at any step. Steps that ran before the failure
            ' keep their results, and the later ones keep their earlier data.
            MsgBox("加载数据错误!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

End Class
