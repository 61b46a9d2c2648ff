Imports System.Data.SqlClient
Imports BelteFen.Data




Partial Public Class frmTuoyun1
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblYDNo As System.Windows.Forms.Label
    Friend WithEvents dgView As System.Windows.Forms.DataGridView


#Region " 窗体级函数定义 "
    ''' <summary>
    ''' Every row added here takes the bill number currently shown in lblYDNo, trimmed, and its flag
    ''' column always starts as "0".
    ''' </summary>
    Private Sub AppendDgview(ByVal uAttachID As String, ByVal uShouliTime As String, ByVal uDDText As String, _
                             ByVal utyUnit As String, ByVal utyTel As String, ByVal ushUnit As String, _
                             ByVal ushTel As String, ByVal uGoodsName As String, ByVal uJianshu As Integer, _
                             ByVal uYFYF As String, ByVal uYFWay As String, _
                             ByVal uTFYF As String, ByVal uDaishouYF As String, ByVal uDaishouHK As String, _
                             ByVal uZSF As String, ByVal uBJF As String, ByVal uNote As String)
        ' Values bind by position, so this order must match the grid's column order listed below;
        ' adding or moving a column means changing this call too.
        dgView.Rows.Add(lblYDNo.Text.Trim(), "0", uAttachID, uShouliTime, uDDText, _
            utyUnit, utyTel, ushUnit, ushTel, uGoodsName, uJianshu, uYFYF, uYFWay, _
            uTFYF, uDaishouYF, uDaishouHK, uZSF, uBJF, uNote)
        '"提单号", "标记", "附件ID", _
        '"受理时间", "多地托运单号", _
        '"托运单位", "托运单位电话", "收货单位", "收货单位电话", "货物名称", "件数", "送货运费", "送货运费支付方式",
        '"托付运费支付方式", "代收货款运费", "代收货款", "装卸费", "报价费", _
        '"备注"
    End Sub

    Private Sub InitFrm()
        cboYFWay0.Items.AddRange(New String() {"", "发货人", "收货人", "发货人+收货人"})
        cboDSFType.Items.AddRange(New String() {"未返", "已返"})
        cboZSFWay.Items.AddRange(New String() {"", "现付", "提付"})
        ' Both arguments are ignored by the refresh handler, so it is called directly to load the
        ' bill number, the default attachment ID and the data-backed lists once the fixed lists
        ' above exist.
        tsbRefreshData_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' The entry as a new waybill starts: no parties or goods, no payer, the extras off.
    ''' </summary>
    Private Sub InitControl()
        cbotyUnit.Text = "" : txttyUnitTel.Text = ""
        cboshUnit.Text = "" : txtshTel.Text = ""
        txtGoodsName.Text = "" : txtJianshu.Text = ""
        txtDSK.Text = "0.0" : txtNote.Text = ""
        cboDSFType.SelectedIndex = 0
        ' Setting SelectedIndex or Checked to a value the control already holds raises no change
        ' event. Each handler is therefore called directly, so the lock, tab and "0.0" state is
        ' always applied. When the value did change, the handler runs twice, which gives the same
        ' result.
        cboYFWay0.SelectedIndex = 0 : cboYFWay0_SelectedIndexChanged(Nothing, Nothing)
        chkZS.Checked = False : chkZS_CheckedChanged(Nothing, Nothing)
        chkBJ.Checked = False : chkBJ_CheckedChanged(Nothing, Nothing)
        chkHD.Checked = False : chkHD_CheckedChanged(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Next number and fresh lists (tsbRefreshData), then an empty entry.
    ''' </summary>
    Private Sub ResetControl()
        ' The refresh runs first and sets the next bill number and default attachment ID.
        ' InitControl does not touch txtAttachID, so that default survives the clearing that
        ' follows.
        tsbRefreshData_Click(Nothing, Nothing)
        InitControl()
    End Sub

    ''' <summary>
    ''' cbotyUnit is keyed by GuestNo, the column its selection handler filters on. cboshUnit uses
    ''' GuestName as both value and text, and save reads only its Text.
    ''' </summary>
    Private Sub chGuests()
        frmTuoyun0.chCombo(cbotyUnit, m_dtGuests, "GuestNo", "GuestName")
        frmTuoyun0.chCombo(cboshUnit, m_dtGuests, "GuestName", "GuestName")
    End Sub

    ''' <summary>
    ''' The lines as destinations; a non-empty uPY keeps those whose PY (助记拼音) starts with it.
    ''' </summary>
    Private Sub chLines(ByVal uPY As String)
        Dim mDV As New DataView(m_dtLines)
        ' Single quotes are doubled so they cannot end the filter string early. For example,
        ' "ab'c" gives "PY Like 'ab''c%'". An empty uPY, as passed by the refresh, applies no
        ' filter and lists every line.
        If uPY.Length > 0 Then mDV.RowFilter = "PY Like '" & uPY.Replace("'", "''") & "%'"
        frmTuoyun0.chCombo(cboDaozhan, mDV.ToTable, "LineCode", "LineName")
    End Sub

    Private Sub chPackageState()
        cboPackageState.Items.Clear()
        cboPackageState.Items.AddRange(New String() {"完好", "破损"})
        cboPackageState.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Where the collect freight is paid: the destination uDaozhan itself or a partner serving its
    ''' line uLineNo (YDT_Group_Lines).
    ''' </summary>
    Private Sub chYFDaozhan(ByVal uDaozhan As String, ByVal uLineNo As String)
        ' A Nothing company number is sent as an empty string. Only rows with IsStop=0 are
        ' returned, ordered by LtdNo.
        Dim mDT As DataTable = New DBClass().getTable("Select H.LtdShortName From dbo.YDT_Group_Lines G Join dbo.YDT_hzGroups H On H.sLtdNo=G.sLtdNo And H.LtdNo=G.LtdNo" & _
            " Where G.sLtdNo=@sLtdNo And G.LineCode=@LineCode And G.IsStop=0 Order By H.LtdNo", _
            New SqlParameter("@sLtdNo", If(NetModule.CurrentLtdNo, "")), New SqlParameter("@LineCode", uLineNo))
        cboYFDaozhan.Items.Clear()
        ' The destination itself is added first and then selected, so it is the default; the
        ' partners follow in query order.
        cboYFDaozhan.Items.Add(uDaozhan)
        For Each mRow As DataRow In mDT.Rows
            cboYFDaozhan.Items.Add(mRow(0).ToString)
        Next
        cboYFDaozhan.SelectedIndex = 0
    End Sub



#End Region

#Region " 窗体按钮处理函数定义 "
    '关闭并返回窗体
    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves the waybill as frmTuoyun0 does (frmTuoyun0.InsertYD) and lists it. The payer decides
    ''' YFWay0; with only the consignee paying, the way is "03" (提付).
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim mYD As New YDDetail
        ' Index 0 counts as no destination, the same as -1, matching the other combo checks in
        ' this form.
        If cboDaozhan.SelectedIndex < 1 Then
            MsgBox("请选择到站!", MsgBoxStyle.Information, "提示")
            cboDaozhan.Focus() : Exit Sub
        End If
        ' This applies the same cleaning and empty check as txtAttachID_Leave, so the saved value
        ' never depends on that handler having run.
        mYD.AttachID = YDTCommon.CleanInput(txtAttachID.Text.Trim)
        If mYD.AttachID.Length = 0 Then
            MsgBox("请输入附件号!", MsgBoxStyle.Information, "提示")
            txtAttachID.Focus() : Exit Sub
        End If
        If cboshUnit.Text.Trim.Length = 0 Then
            MsgBox("请输入收货人!", MsgBoxStyle.Information, "提示")
            cboshUnit.Focus() : Exit Sub
        End If
        ' The piece count must pass the integer check here, because CInt below converts it without
        ' a guard.
        If Not frmTuoyun0.ValBox(txtJianshu, "件数", AddressOf NetModule.ValTboxInt) Then Exit Sub
        If cboYFWay0.SelectedIndex < 1 Then
            MsgBox("请选择运费付款方!", MsgBoxStyle.Information, "提示")
            cboYFWay0.Focus() : Exit Sub
        End If
        ' A disabled method is not checked; payer index 2 locks it at index 0.
        If cboYFWay.Enabled AndAlso cboYFWay.SelectedIndex < 1 Then
            MsgBox("请选择运费付款方式!", MsgBoxStyle.Information, "提示")
            cboYFWay.Focus() : Exit Sub
        End If
        ' A read-only amount is skipped; it holds the "0.0" set by the payer or checkbox handlers.
        ' AndAlso stops at the first failing box, so only one message is shown. The Single.Parse
        ' calls below rely on every box passing or holding "0.0".
        If Not ((txtYFYF.ReadOnly OrElse frmTuoyun0.ValBox(txtYFYF, "已付运费", Sub(t) NetModule.ValTboxSng(t, False))) AndAlso _
                (txtTFYF.ReadOnly OrElse frmTuoyun0.ValBox(txtTFYF, "提付运费", Sub(t) NetModule.ValTboxSng(t, False))) AndAlso _
                (txtDSF.ReadOnly OrElse frmTuoyun0.ValBox(txtDSF, "代收运费", AddressOf NetModule.ValTboxSng)) AndAlso _
                frmTuoyun0.ValBox(txtDSK, "代收货款", AddressOf NetModule.ValTboxSng) AndAlso frmTuoyun0.ValBox(txtZSF, "直送费", AddressOf NetModule.ValTboxSng) AndAlso _
                frmTuoyun0.ValBox(txtBJE, "保价额", AddressOf NetModule.ValTboxSng) AndAlso frmTuoyun0.ValBox(txtBJF, "保价费", AddressOf NetModule.ValTboxSng)) Then Exit Sub

        mYD.YDNo = lblYDNo.Text.Trim
        ' The receipt time and the added date share one timestamp.
        mYD.ShouliTime = Now
        mYD.AddedDate = mYD.ShouliTime
        mYD.SourceLtdNo = NetModule.CurrentLtdNo
        mYD.QyCity = NetModule.CurrentCity
        mYD.DZCode = cboDaozhan.SelectedValue.ToString
        mYD.DZText = cboDaozhan.Text.Trim
        mYD.DDCity = mYD.DZText
        ' "0" stands for no end company; it is kept when the combo is at index 0 or has no
        ' selection.
        mYD.EndLtdNo = "0"
        If cboEndLtd.SelectedIndex > 0 Then mYD.EndLtdNo = cboEndLtd.SelectedValue.ToString
        mYD.tyUnitNo = "0"
        If cbotyUnit.SelectedIndex > 0 Then mYD.tyUnitNo = cbotyUnit.SelectedValue.ToString
        mYD.tyUnitName = cbotyUnit.Text.Trim
        mYD.tyUnitTel = txttyUnitTel.Text.Trim
        mYD.shUnitName = cboshUnit.Text.Trim
        mYD.shUnitTel = txtshTel.Text.Trim
        mYD.GoodsName = txtGoodsName.Text.Trim
        mYD.Jianshu = CInt(txtJianshu.Text)
        mYD.Package = cboPackage.Text.Trim
        mYD.PackageState = cboPackageState.Text.Trim
        ' Payer indexes 1 to 3 are saved as 0 to 2. For example, "收货人" at index 2 is saved as 1.
        mYD.YFWay0 = cboYFWay0.SelectedIndex - 1
        ' "03" is kept whenever the method sits at index 0. That is always the case for payer
        ' index 2, because its handler locks the method there.
        mYD.YFWay = "03"
        If cboYFWay.SelectedIndex > 0 Then mYD.YFWay = cboYFWay.SelectedValue.ToString
        mYD.YFYF = Single.Parse(txtYFYF.Text)
        mYD.TFYF = Single.Parse(txtTFYF.Text)
        mYD.DSYF = Single.Parse(txtDSF.Text)
        ' The index is stored as is: 0 for "未返", 1 for "已返".
        mYD.DSFType = cboDSFType.SelectedIndex
        mYD.YFDaozhan = cboYFDaozhan.Text.Trim
        mYD.DaishouHK = Single.Parse(txtDSK.Text)
        mYD.IsZS = If(chkZS.Checked, 1, 0)
        mYD.ZSF = Single.Parse(txtZSF.Text)
        ' The index is stored as is: 0 for blank, 1 for "现付", 2 for "提付".
        mYD.ZSFWay = cboZSFWay.SelectedIndex
        mYD.IsBJ = If(chkBJ.Checked, 1, 0)
        mYD.BJE = Single.Parse(txtBJE.Text)
        mYD.BJF = Single.Parse(txtBJF.Text)
        mYD.IsBack = If(chkHD.Checked, 1, 0)
        mYD.BackContent = txtHDContent.Text.Trim
        mYD.IsZZ = If(chkZZ.Checked, 1, 0)
        mYD.CardNo = txtCardNo.Text.Trim
        ' This is the phone recorded by the last destination selection, or the current phone if no
        ' line row matched.
        mYD.Tel = m_tel
        mYD.UserNo = NetModule.CurrentUserNo
        mYD.YDNote = txtNote.Text.Trim
        Try
            ' Any result other than 1 is treated as failure. The function returns early with the
            ' form untouched, so the user can retry.
            If frmTuoyun0.InsertYD(mYD) <> 1 Then
                MsgBox("保存失败!", MsgBoxStyle.Information, "提示")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("保存失败:" & ex.Message, MsgBoxStyle.Information, "提示")
            Exit Sub
        End Try
        ' A row is added only after a successful insert. Amounts go through strNumber and the way
        ' code through strYFWay before display.
        AppendDgview(mYD.AttachID, YDTCommon.ToShortDate(mYD.ShouliTime), mYD.DZText, mYD.tyUnitName, mYD.tyUnitTel, mYD.shUnitName, mYD.shUnitTel, _
            mYD.GoodsName, mYD.Jianshu, strNumber(mYD.YFYF), strYFWay(mYD.YFWay), strNumber(mYD.TFYF), strNumber(mYD.DSYF), _
            strNumber(mYD.DaishouHK), strNumber(mYD.ZSF), strNumber(mYD.BJF), mYD.YDNote)
        ' The reset loads the next bill number, and focus returns to the attachment box, ready for
        ' the next waybill.
        ResetControl()
        txtAttachID.Focus()
    End Sub

#End Region

    



#Region " 窗体事件处理函数定义 "
    ''' <summary>
    ''' InitFrm must run first. InitControl sets SelectedIndex 0 on cboYFWay0 and cboDSFType, which
    ''' needs their item lists to be filled already.
    ''' </summary>
    Private Sub frmTuoyun1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitFrm()
        InitControl()
    End Sub

#End Region
  
End Class
