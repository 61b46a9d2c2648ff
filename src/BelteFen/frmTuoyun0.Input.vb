' Handles data entry on a waybill form: focus colouring, validation when a field is left, and
' lookups that fill dependent fields. tsbRefreshData_Click loads the route and shipper tables that
' the selection handlers filter, so the lookups find nothing useful before it has run. Choosing a
' shipper, route, consignee or goods item fills phones, the end company, freight method, card
' number and notes. Many handlers set other controls' values, which raises those controls' own
' events, so changes here can cascade. Toolbar and menu handlers open dialogs and refresh the grid
' or lists after an OK result.
Option Strict Off
Partial Public Class frmTuoyun0
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Columns read here are GuestNo, telephone, state, IsZZ and CardNo; the table is replaced on
    ''' refresh and handed by reference to frmGuestView.
    ''' </summary>
    Private m_dtGuests As DataTable             '托运单位数据集
    ''' <summary>
    ''' Searched by GuestName when a consignee is picked and by telephone when only a phone is
    ''' typed; the value read back is Telephone.
    ''' </summary>
    Private m_dtSHGuests As DataTable           '收货单位数据集
    ''' <summary>
    ''' Rows are found by LineCode and supply EndLtdNo and tel for the chosen destination.
    ''' </summary>
    Private m_dtLines As DataTable              '路线数据集
    ''' <summary>
    ''' Holds the state column of the selected shipper; it is reset to 0 whenever no shipper or the
    ''' placeholder entry is selected.
    ''' </summary>
    Private m_PFState As Int16                  '是否批发客户
    ''' <summary>
    ''' m_tel holds the phone of the chosen route, or CurrentTel when none matches; m_GNote holds
    ''' the goods note last appended to txtNote so it can be removed when the goods change.
    ''' </summary>
    Private m_tel, m_GNote As String

    ''' <summary>
    ''' Declared WithEvents so that the Handles clauses in this file can bind to these controls'
    ''' events.
    ''' </summary>
    Friend WithEvents txttyUnitTel As System.Windows.Forms.TextBox
    Friend WithEvents cbotyUnit As System.Windows.Forms.ComboBox
    Friend WithEvents cboEndLtd As System.Windows.Forms.ComboBox
    Friend WithEvents lblYDNo As System.Windows.Forms.Label
    Friend WithEvents txtAttachID As System.Windows.Forms.TextBox
    Friend WithEvents cboDaozhan As System.Windows.Forms.ComboBox
    Friend WithEvents cboGoodsName As System.Windows.Forms.ComboBox
    Friend WithEvents txtBQSL As System.Windows.Forms.TextBox
    Friend WithEvents Telephone As System.Windows.Forms.DataGridViewTextBoxColumn

    Private Sub cboDaozhan_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDaozhan.Enter
        cboDaozhan.BackColor = Color.LightBlue
    End Sub

    Private Sub cboDaozhan_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDaozhan.Leave
        cboDaozhan.BackColor = Color.White
    End Sub

#Region "win control"
    ''' <summary>
    ''' Looks up the chosen line code in m_dtLines and selects the matching end company in
    ''' cboEndLtd. With no matching row, cboEndLtd gets "0" and m_tel gets CurrentTel. Any exception
    ''' is ignored, so cboEndLtd keeps its value and m_tel stays empty.
    ''' </summary>
    Private Sub cboDaozhan_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDaozhan.SelectedIndexChanged
        If cboDaozhan.SelectedIndex = -1 Then Return
        Dim mDaozhan, mEndLtdNo As String
        mDaozhan = ""
        mEndLtdNo = "0"
        m_tel = ""
        Try
            mDaozhan = cboDaozhan.SelectedValue.ToString.Trim
            Dim mDV As New DataView(m_dtLines)
            ' Single quotes are doubled so the code stays one literal in the filter expression,
            ' e.g. A'1 becomes LineCode='A''1'.
            mDV.RowFilter = "LineCode='" & mDaozhan.Replace("'", "''") & "'"
            If mDV.Count > 0 Then
                mEndLtdNo = mDV(0)("EndLtdNo")
                m_tel = mDV(0)("tel")
            Else
                m_tel = CurrentTel
            End If

            cboEndLtd.SelectedValue = mEndLtdNo
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Index -1 and index 0, the placeholder entry, both clear the shipper-dependent fields. Any
    ''' other choice is looked up by GuestNo to fill the phone, freight method and card fields.
    ''' Clearing chkZZ also raises chkZZ_CheckedChanged, which blanks txtCardNo again.
    ''' </summary>
    Private Sub cbotyUnit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbotyUnit.SelectedIndexChanged
        If cbotyUnit.SelectedIndex = -1 Then
            txttyUnitTel.Text = ""
            chkZZ.Checked = False
            txtCardNo.Text = ""
            chkZZ.Enabled = False
            m_PFState = 0

            cboYFWay.SelectedIndex = 0
            Return
        End If
        If cbotyUnit.SelectedIndex = 0 Then
            txttyUnitTel.Text = ""
            chkZZ.Checked = False
            txtCardNo.Text = ""
            chkZZ.Enabled = False
            m_PFState = 0
            cboYFWay.SelectedIndex = 0
            Return
        End If
        Try
            m_PFState = 0
            Dim mDV As DataView
            Dim mSender As String = cbotyUnit.SelectedValue.ToString.Trim
            mDV = New DataView(m_dtGuests)
            mDV.RowFilter = "GuestNo='" & mSender.Replace("'", "''") & "'"
            If mDV.Count > 0 Then
                txttyUnitTel.Text = mDV(0)("telephone")
                ' The column value is converted to text implicitly under Option Strict Off. A
                ' blank or non-numeric state throws into the Catch after the phone has already
                ' been written.
                m_PFState = Int16.Parse(mDV(0)("state"))
                If m_PFState = 1 Then
                    ' Setting "05" raises cboYFWay_SelectedIndexChanged, which locks txtTFYF at
                    ' 0.0 and sets txtNote to the free marker. Index 0 instead strips that marker.
                    cboYFWay.SelectedValue = "05"
                Else : cboYFWay.SelectedIndex = 0
                End If

                ' Checked is set before txtCardNo is filled, so the CheckedChanged event cannot
                ' undo the card number written next.
                If Int16.Parse(mDV(0)("IsZZ")) = 1 Then
                    chkZZ.Checked = True
                    txtCardNo.Text = mDV(0)("CardNo")
                    chkZZ.Enabled = True
                Else
                    chkZZ.Checked = False
                    txtCardNo.Text = ""
                    chkZZ.Enabled = False
                End If

            Else
                txttyUnitTel.Text = ""
                cboYFWay.SelectedIndex = 0
                chkZZ.Checked = False
                txtCardNo.Text = ""
                chkZZ.Enabled = False

            End If

        Catch ex As Exception
            MsgBox("错误:" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try

    End Sub

    Private Sub txttyUnitTel_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txttyUnitTel.Enter
        txttyUnitTel.BackColor = Color.LightBlue
    End Sub

    ''' <summary>
    ''' Reverse lookup runs only when a phone is typed and the shipper box is empty. The first guest
    ''' with that exact telephone is selected, which reruns cbotyUnit_SelectedIndexChanged and
    ''' rewrites the phone from the table. With no match, moving the index to 0 runs the placeholder
    ''' branch, which also blanks the typed phone.
    ''' </summary>
    Private Sub txttyUnitTel_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txttyUnitTel.Leave
        If txttyUnitTel.Text.Trim.Length > 0 AndAlso cbotyUnit.Text.Trim.Length = 0 Then
            Dim mDV As New DataView(m_dtGuests)
            mDV.RowFilter = "telephone='" & txttyUnitTel.Text.Trim.Replace("'", "''") & "'"
            If mDV.Count > 0 Then
                cbotyUnit.SelectedValue = mDV(0)("GuestNo")
            Else
                cbotyUnit.SelectedIndex = 0
                cbotyUnit.Text = ""
            End If
        End If
        txttyUnitTel.BackColor = Color.White
    End Sub

#End Region

    Private Sub txtAttachID_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAttachID.Enter
        txtAttachID.BackColor = Color.LightBlue

    End Sub

    ''' <summary>
    ''' An empty cleaned ID sends focus back and returns early, so the blue background stays. An ID
    ''' containing '-' sets the piece count from its last segment. "A123-35" gives 35 pieces and 20
    ''' labels; "A123-7" gives 7 and 7. An ID ending in '-', like the refresh default, gives 1 and
    ''' 1. An ID without '-' leaves both counts unchanged.
    ''' </summary>
    Private Sub txtAttachID_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAttachID.Leave
        Dim mAttachid As String = ""
        mAttachid = CleanInput(txtAttachID.Text.Trim)
        If mAttachid.Length = 0 Then
            MsgBox("请输入附件号!", MsgBoxStyle.Information, "提示")
            txtAttachID.Focus()
            txtAttachID.SelectAll()
            Return
        End If
        Try
            ' The cleaned text is written back, so the box shows exactly what was parsed.
            txtAttachID.Text = mAttachid
            Dim mAS As String()
            If InStr(mAttachid, "-") > 0 Then
                mAS = mAttachid.Split("-"c)
                If IsNumeric(mAS(mAS.GetUpperBound(0))) Then
                    txtJianshu.Text = mAS(mAS.GetUpperBound(0))
                    ' A segment that IsNumeric accepts but Int32.Parse rejects, such as "2.5",
                    ' throws here after txtJianshu is set. The exception is swallowed and txtBQSL
                    ' keeps its old value.
                    If Int32.Parse(mAS(mAS.GetUpperBound(0))) > 20 Then
                        txtBQSL.Text = "20" '每页20件
                    Else : txtBQSL.Text = mAS(mAS.GetUpperBound(0))
                    End If
                Else
                    txtJianshu.Text = "1"
                    txtBQSL.Text = "1"
                End If
            End If
        Catch ex As Exception
        End Try
        txtAttachID.BackColor = Color.White
    End Sub

#Region "win control"
    ''' <summary>
    ''' Unchecking clears the card number; this is also reached whenever a shipper change sets
    ''' Checked to False.
    ''' </summary>
    Private Sub chkZZ_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkZZ.CheckedChanged
        If chkZZ.Checked Then
            If cbotyUnit.SelectedIndex > 0 Then
                Dim mSender As String = cbotyUnit.SelectedValue.ToString.Trim
                Dim mDB As New DBClass
                Dim mIsZZ As Int16 = 0
                Try

                Catch ex As Exception
                End Try
            End If
        Else
            txtCardNo.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Both branches reset the fee to 0.0. Checking unlocks the fee and picks item 1 of cboZSFWay;
    ''' unchecking picks item 0 and disables the combo. TabStop follows ReadOnly, so the
    ''' Enter-to-Tab handlers skip locked boxes.
    ''' </summary>
    Private Sub chkZS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkZS.CheckedChanged
        '增值服务处理
        If chkZS.Checked Then
            txtZSF.Text = "0.0"
            txtZSF.ReadOnly = False
            cboZSFWay.Enabled = True
            cboZSFWay.SelectedIndex = 1
            txtZSF.TabStop = True
        Else
            txtZSF.Text = "0.0"
            txtZSF.ReadOnly = True
            txtZSF.TabStop = False
            cboZSFWay.SelectedIndex = 0
            cboZSFWay.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The declared value and its fee are unlocked or locked together and reset to 0.0.
    ''' txtBJE_Leave later recalculates the fee from the declared value.
    ''' </summary>
    Private Sub chkBJ_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBJ.CheckedChanged
        '保价
        If chkBJ.Checked Then
            txtBJE.Text = "0.0"
            txtBJE.ReadOnly = False
            txtBJF.Text = "0.0"
            txtBJF.ReadOnly = False
            txtBJE.TabStop = True
            txtBJF.TabStop = True
        Else
            txtBJE.Text = "0.0"
            txtBJE.ReadOnly = True
            txtBJF.Text = "0.0"
            txtBJF.ReadOnly = True
            txtBJE.TabStop = False
            txtBJF.TabStop = False
        End If
    End Sub

    ''' <summary>
    ''' The receipt-content box is emptied on every toggle and is editable and tabbable only while
    ''' the box is checked.
    ''' </summary>
    Private Sub chkHD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHD.CheckedChanged
        If chkHD.Checked Then
            txtHDContent.Text = ""
            txtHDContent.ReadOnly = False
            txtHDContent.TabStop = True
        Else
            txtHDContent.Text = ""
            txtHDContent.ReadOnly = True
            txtHDContent.TabStop = False
        End If
    End Sub

    ''' <summary>
    ''' ResetControl runs only after the user confirms with Yes.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        If MsgBox("确实要插销吗?", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "提示") = MsgBoxResult.Yes Then
            ResetControl()
        End If
    End Sub

    ''' <summary>
    ''' Index 0 is the placeholder, so a real freight payment method must be chosen before focus can
    ''' stay elsewhere.
    ''' </summary>
    Private Sub cboYFWay_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboYFWay.Leave
        If cboYFWay.SelectedIndex < 1 Then
            MsgBox("请选择运费付款方式!", MsgBoxStyle.Information, "提示")
            cboYFWay.Focus()
            Return
        End If
    End Sub

    ''' <summary>
    ''' Checks run in order: empty, non-numeric, then zero. The background returns to white only
    ''' when all three pass.
    ''' </summary>
    Private Sub txtYFYF_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtYFYF.Leave
        If txtYFYF.Text.Trim.Length = 0 Then
            MsgBox("请输入运费!", MsgBoxStyle.Information, "提示")
            txtYFYF.Focus()
            Return
        End If
        If Not IsNumeric(txtYFYF.Text.Trim) Then
            MsgBox("运费输入错误!", MsgBoxStyle.Information, "提示")
            txtYFYF.Focus()
            txtYFYF.SelectAll()
            Return
        End If
        If Single.Parse(txtYFYF.Text.Trim) = 0.0 Then
            MsgBox("运费金额不能为零!", MsgBoxStyle.Information, "提示")
            txtYFYF.Focus()
            txtYFYF.SelectAll()
            Return
        End If
        txtYFYF.BackColor = Color.White
    End Sub

    Private Sub txtTFYF_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTFYF.Enter
        txtTFYF.BackColor = Color.LightBlue
    End Sub

    ''' <summary>
    ''' Unlike the main freight, a value of zero is accepted here.
    ''' </summary>
    Private Sub txtTFYF_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTFYF.Leave
        If txtTFYF.Text.Trim.Length = 0 Then
            MsgBox("请输入提付运费!", MsgBoxStyle.Information, "提示")
            txtTFYF.Focus()
            Return
        End If
        If Not IsNumeric(txtTFYF.Text.Trim) Then
            MsgBox("提付运费录入错误!", MsgBoxStyle.Information, "提示")
            txtTFYF.Focus()
            txtTFYF.SelectAll()
            Return
        End If
        txtTFYF.BackColor = Color.White
    End Sub

    Private Sub txtDSK_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDSK.Enter
        txtDSK.BackColor = Color.LightBlue
        txtDSK.SelectAll()
    End Sub

    ''' <summary>
    ''' Zero is accepted; only blank or non-numeric text pulls focus back.
    ''' </summary>
    Private Sub txtDSK_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDSK.Leave
        If txtDSK.Text.Trim.Length = 0 Then
            MsgBox("代收货款不能为空!", MsgBoxStyle.Information, "提示")
            txtDSK.Focus()

            Return
        End If
        If Not IsNumeric(txtDSK.Text.Trim) Then
            MsgBox("代收货款金额录入错误!", MsgBoxStyle.Information, "提示")
            txtDSK.Focus()
            txtDSK.SelectAll()
            Return
        End If

        txtDSK.BackColor = Color.White
    End Sub


    Private Sub txtDSF_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDSF.Enter
        txtDSF.BackColor = Color.LightBlue
    End Sub

    ''' <summary>
    ''' Same rules as txtDSK_Leave. A numeric value also drives the freight method through
    ''' txtDSF_TextChanged.
    ''' </summary>
    Private Sub txtDSF_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDSF.Leave
        If txtDSF.Text.Trim.Length = 0 Then
            MsgBox("代收运费不能为空!", MsgBoxStyle.Information, "提示")
            txtDSF.Focus()

            Return
        End If
        If Not IsNumeric(txtDSF.Text.Trim) Then
            MsgBox("代收运费金额录入错误!", MsgBoxStyle.Information, "提示")
            txtDSF.Focus()
            txtDSF.SelectAll()

            Return
        End If
        txtDSF.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' The form receives the same DataTable instance this form holds, and is disposed once its
    ''' modal dialog closes.
    ''' </summary>
    Private Sub tsbGuests_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbGuests.Click
        Dim Fm As New frmGuestView
        Fm.mGDT = m_dtGuests
        Fm.StartPosition = FormStartPosition.CenterParent
        Fm.ShowDialog()
        Fm.Dispose()
    End Sub

    Private Sub tsbNewYD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNewYD.Click
        Dim mFm As New frmNewYD
        mFm.StartPosition = FormStartPosition.CenterParent
        mFm.ShowDialog()

    End Sub

    ''' <summary>
    ''' All non-placeholder codes reset txtTFYF to 0.0. Only "031" leaves it editable. "05"
    ''' overwrites the whole note, including any goods note appended earlier. Other codes remove the
    ''' free marker, e.g. a note of "易碎免费" becomes "易碎".
    ''' </summary>
    Private Sub cboYFWay_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboYFWay.SelectedIndexChanged
        If cboYFWay.SelectedIndex = -1 Then Return
        If cboYFWay.SelectedIndex = 0 Then
            txtNote.Text = txtNote.Text.Replace("免费", "")
            Return
        End If
        Dim mYF As String = cboYFWay.SelectedValue.ToString.Trim
        If mYF = "031" Then
            txtTFYF.ReadOnly = False
            txtTFYF.Text = "0.0"
            ' The length check only skips Replace on a blank note; Replace removes every
            ' occurrence of the marker.
            If txtNote.Text.Trim.Length > 0 Then txtNote.Text = txtNote.Text.Replace("免费", "")
        ElseIf mYF = "05" Then    '批发客户的回单服务费用为0
            txtTFYF.ReadOnly = True
            txtTFYF.Text = "0.0"
            txtNote.Text = "免费"
        Else
            txtTFYF.ReadOnly = True
            txtTFYF.Text = "0.0"
            If txtNote.Text.Trim.Length > 0 Then txtNote.Text = txtNote.Text.Replace("免费", "")
        End If

    End Sub
#End Region
    Private Sub cboEndLtd_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboEndLtd.Enter
        cboEndLtd.BackColor = Color.LightBlue
    End Sub
    Private Sub cboEndLtd_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboEndLtd.Leave
        cboEndLtd.BackColor = Color.White
    End Sub

    Private Sub cbotyUnit_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbotyUnit.Enter
        cbotyUnit.BackColor = Color.LightBlue

    End Sub

    Private Sub cbotyUnit_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbotyUnit.Leave
        cbotyUnit.BackColor = Color.White
    End Sub

#Region "txtshTel"
    Private Sub txtshTel_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtshTel.Enter
        txtshTel.BackColor = Color.LightBlue
    End Sub
#End Region

    Private Sub txtJianshu_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtJianshu.Enter
        txtJianshu.BackColor = Color.LightBlue
    End Sub
#Region "Leave"
    Private Sub txtJianshu_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtJianshu.Leave
        If txtJianshu.Text.Trim.Length = 0 Then
            MsgBox("请输入件数!", MsgBoxStyle.Information, "提示")
            txtJianshu.Focus()
            Return
        End If
        If Not IsNumeric(txtJianshu.Text.Trim) Then
            MsgBox("件数录入错误!", MsgBoxStyle.Information, "提示")
            txtJianshu.Focus()
            txtJianshu.SelectAll()
            Return
        End If
        txtJianshu.BackColor = Color.White
    End Sub
#End Region

    Private Sub cboPackage_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPackage.Enter
        cboPackage.BackColor = Color.LightBlue
    End Sub

    Private Sub cboPackage_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPackage.Leave
        cboPackage.BackColor = Color.White

    End Sub

    Private Sub txtYFYF_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtYFYF.Enter
        txtYFYF.BackColor = Color.LightBlue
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


    ''' <summary>
    ''' The fee is the declared value times CurrentBJV divided by 1000, passed through hjNumber with
    ''' 0. Blank or non-numeric input sends focus back without touching txtBJF.
    ''' </summary>
    Private Sub txtBJE_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBJE.Leave
        txtBJE.BackColor = Color.White
        If txtBJE.Text.Trim.Length > 0 Then
            If IsNumeric(txtBJE.Text.Trim) Then
                txtBJF.Text = hjNumber(Single.Parse(txtBJE.Text.Trim) * CurrentBJV / 1000, 0)
            Else
                MsgBox("保价额输入错误!", MsgBoxStyle.Information, "提示")
                txtBJE.Focus()
                Return
            End If
        Else
            MsgBox("请输入保价额!", MsgBoxStyle.Information, "提示")
            txtBJE.Focus()
            Return
        End If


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

    ''' <summary>
    ''' An open window is recognised only by its exact title, so the title built for a new window
    ''' must keep the same format as the comparison. Otherwise a second copy opens.
    ''' </summary>
    Private Sub tsbRiqing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbRiqing.Click
        '查询是否有日清,顺便调用日清菜单
        Dim i As Integer, mFm As Form
        For i = 0 To fMain.MdiChildren.Length - 1
            mFm = CType(fMain.MdiChildren.GetValue(i), Form)
            '判断是否已有子窗口
            If mFm.Text = "柜员日清" & "(" & CurrentUserNo & ")" Then
                mFm.Focus()
                mFm.Show()
                Return
            End If
        Next
        Dim fm As New frmRiqing
        fm.Text = "柜员日清" & "(" & CurrentUserNo & ")"
        fm.MdiParent = fMain
        fm.WindowState = FormWindowState.Maximized
        fm.Show()

    End Sub

    ''' <summary>
    ''' The next waybill number is fetched first because the attachment ID is built from it. The ID
    ''' is the last character of the user number, then the last CurrentLen characters (5 when
    ''' CurrentLen is 0 or less), then "-". User "U07" with "A0001234" and CurrentLen 4 gives
    ''' "71234-".
    ''' </summary>
    Private Sub tsbRefreshData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbRefreshData.Click
        Dim mDb As New DBClass
        Try
            lblYDNo.Text = mDb.getTopYDNo(CurrentLtdNo, CurrentUserNo)
            If CurrentLen > 0 Then
                txtAttachID.Text = Microsoft.VisualBasic.Right(CurrentUserNo, 1) + Microsoft.VisualBasic.Right(lblYDNo.Text.Trim, CurrentLen) & "-"
            Else : txtAttachID.Text = Microsoft.VisualBasic.Right(CurrentUserNo, 1) + Microsoft.VisualBasic.Right(lblYDNo.Text.Trim, 5) & "-"

            End If
            mDb.chPackages(cboPackage)
            mDb.chYFWay(CurrentLtdNo, CurrentVersion, cboYFWay)
            ' m_dtLines is assigned just before chLines is called, and m_dtGuests just before
            ' chGuests.
            m_dtLines = mDb.getLines(CurrentLtdNo)
            chLines()
            mDb.chhzGroups(CurrentLtdNo, cboEndLtd)
            m_dtGuests = mDb.getGuests(CurrentLtdNo)
            chGuests()

        Catch ex As Exception
            ' Any failure shows one load error and stops, so lists after the failing step keep
            ' their previous contents.
            MsgBox("加载数据错误!", MsgBoxStyle.Information, "提示")
            Return
        End Try
    End Sub
    Private Sub cboshUnit_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboshUnit.Enter
        cboshUnit.BackColor = Color.LightBlue
    End Sub

    Private Sub cboshUnit_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboshUnit.Leave
        cboshUnit.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' Runs on every keystroke. A positive amount selects code "011", which raises
    ''' cboYFWay_SelectedIndexChanged and locks txtTFYF at 0.0. Zero or a negative amount selects
    ''' the placeholder. Non-numeric text changes nothing.
    ''' </summary>
    Private Sub txtDSF_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDSF.TextChanged
        '如果代收运费不为零，则运费付款方式自动选择到付
        If txtDSF.Text.Trim.Length = 0 Then Return
        Try
            If IsNumeric(txtDSF.Text.Trim) Then
                If Single.Parse(txtDSF.Text.Trim) > 0 Then
                    cboYFWay.SelectedValue = "011"
                Else
                    cboYFWay.SelectedIndex = 0
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub tsmdelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmdelete.Click
        DeleteYD()
    End Sub

    ''' <summary>
    ''' Cell 0 of the current row is the waybill number and cell 1 is parsed as Int16. The grid is
    ''' rebound only when the edit dialog returns OK.
    ''' </summary>
    Private Sub tsmupdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmupdate.Click
        If dgView.Rows.Count = 0 Then Return
        Dim mRow As Int32 = -1
        mRow = dgView.CurrentCell.RowIndex
        If mRow < 0 Then
            MsgBox("请选择运单!", MsgBoxStyle.Information, "提示")
            Return
        End If
        Dim fm As New frmYDFModify0
        fm.mYDNo = dgView.Rows(mRow).Cells(0).Value.ToString.Trim
        fm.mLNo = Int16.Parse(dgView.Rows(mRow).Cells(1).Value.ToString.Trim)
        fm.StartPosition = FormStartPosition.CenterParent
        fm.ShowDialog()
        If fm.DialogResult = Windows.Forms.DialogResult.OK Then
            getDataBind()
        End If

    End Sub

    ''' <summary>
    ''' The goods list is reloaded only when the goods dialog returns OK.
    ''' </summary>
    Private Sub tsmGoodsName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmGoodsName.Click
        Dim fm As New frmGoodsName
        fm.StartPosition = FormStartPosition.CenterParent
        fm.ShowDialog()
        If fm.DialogResult = Windows.Forms.DialogResult.OK Then
            chGoodsName()
        End If
    End Sub

#Region "cboGoodsName"
    Private Sub cboGoodsName_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboGoodsName.Enter
        cboGoodsName.BackColor = Color.LightBlue
    End Sub

    Private Sub cboGoodsName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboGoodsName.Leave
        cboGoodsName.BackColor = Color.White
    End Sub

#End Region
    ''' <summary>
    ''' Keeps at most one goods-derived fragment in the note by removing the previous one before
    ''' appending the new one. "急件" plus "易碎" gives "急件易碎"; switching to "防潮" gives "急件防潮". Replace
    ''' removes every copy of the old fragment, including matching text the user typed.
    ''' </summary>
    Private Sub cboGoodsName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboGoodsName.SelectedIndexChanged
        If cboGoodsName.SelectedIndex = -1 Then Return
        If cboGoodsName.SelectedIndex = 0 Then Return
        Dim mNote As String = txtNote.Text.Trim
        Try
            If m_GNote.Length > 0 Then
                mNote = mNote.Replace(m_GNote, "")
            End If

            m_GNote = getGNote(cboGoodsName.SelectedValue.ToString)
            mNote += m_GNote
            txtNote.Text = mNote
        Catch ex As Exception
            MsgBox("错误:" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    ''' <summary>
    ''' Prints the selected row's waybill by number together with CurrentLtdNo.
    ''' </summary>
    Private Sub tsmPrintXP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmPrintXP.Click
        If dgView.Rows.Count = 0 Then Return
        Dim mRow As Int32 = -1
        mRow = dgView.CurrentCell.RowIndex
        If mRow < 0 Then
            MsgBox("请选择运单!", MsgBoxStyle.Information, "提示")
            Return
        End If
        PrintXP(dgView.Rows(mRow).Cells(0).Value.ToString.Trim, CurrentLtdNo)
    End Sub

    ''' <summary>
    ''' Enter is turned into Tab, so focus moves in tab order and the Leave validations above run
    ''' just as with a real Tab.
    ''' </summary>
    Private Sub txtAttachID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAttachID.KeyDown, txtCardNo.KeyDown, txtNote.KeyDown, chkZZ.KeyDown, txtHDContent.KeyDown, chkHD.KeyDown, txtBJF.KeyDown, txtBJE.KeyDown, chkBJ.KeyDown, cboZSFWay.KeyDown, txtZSF.KeyDown, chkZS.KeyDown, txtDSK.KeyDown, txtDSF.KeyDown, txtTFYF.KeyDown, cboYFWay.KeyDown, txtYFYF.KeyDown, txtJianshu.KeyDown, txtshTel.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{tab}")
        End If

    End Sub

    ''' <summary>
    ''' Combo boxes share the same Enter-to-Tab behaviour through this separate handler.
    ''' </summary>
    Private Sub cboDaozhan_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDaozhan.KeyDown, cboPackage.KeyDown, cboshUnit.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{tab}")
        End If
    End Sub

    ''' <summary>
    ''' Consignees are matched by GuestName, the value bound to this combo, rather than by a number
    ''' as with shippers.
    ''' </summary>
    Private Sub cboshUnit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboshUnit.SelectedIndexChanged
        If cboshUnit.SelectedIndex = -1 Then
            txtshTel.Text = ""
            Return
        End If
        If cboshUnit.SelectedIndex = 0 Then
            txtshTel.Text = ""
            Return
        End If
        Try
            Dim mDV As DataView
            Dim mSender As String = cboshUnit.SelectedValue.ToString.Trim
            mDV = New DataView(m_dtSHGuests)
            mDV.RowFilter = "GuestName='" & mSender.Replace("'", "''") & "'"
            If mDV.Count > 0 Then
                txtshTel.Text = mDV(0)("Telephone")
            Else
                txtshTel.Text = ""
            End If

        Catch ex As Exception
            MsgBox("错误:" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
    End Sub

#Region "txtshTel"
    ''' <summary>
    ''' Mirrors the shipper phone lookup. A match selects the consignee by name, which rewrites the
    ''' phone from the table. With no match, moving the index to 0 blanks the typed phone.
    ''' </summary>
    Private Sub txtshTel_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtshTel.Leave
        If txtshTel.Text.Trim.Length > 0 AndAlso cboshUnit.Text.Trim.Length = 0 Then
            Dim mDV As New DataView(m_dtSHGuests)
            mDV.RowFilter = "telephone='" & txtshTel.Text.Trim.Replace("'", "''") & "'"
            If mDV.Count > 0 Then
                cboshUnit.SelectedValue = mDV(0)("GuestName")
            Else
                cboshUnit.SelectedIndex = 0
                cboshUnit.Text = ""
            End If
        End If
        txtshTel.BackColor = Color.White


    End Sub
#End Region
End Class
