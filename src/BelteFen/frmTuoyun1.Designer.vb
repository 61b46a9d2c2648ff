<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTuoyun1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.tsbNewYD = New System.Windows.Forms.ToolStripButton
        Me.tsbGuests = New System.Windows.Forms.ToolStripButton
        Me.tsbRiqing = New System.Windows.Forms.ToolStripButton
        Me.tsbRefreshData = New System.Windows.Forms.ToolStripButton
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblYDNo = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtAttachID = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cboDaozhan = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cboEndLtd = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cbotyUnit = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txttyUnitTel = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.cboshUnit = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtshTel = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtGoodsName = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtJianshu = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.cboPackage = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.cboPackageState = New System.Windows.Forms.ComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.cboYFWay0 = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtYFYF = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.cboYFWay = New System.Windows.Forms.ComboBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtTFYF = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtDSF = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.cboDSFType = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.cboYFDaozhan = New System.Windows.Forms.ComboBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtDSK = New System.Windows.Forms.TextBox
        Me.chkZS = New System.Windows.Forms.CheckBox
        Me.txtZSF = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.cboZSFWay = New System.Windows.Forms.ComboBox
        Me.chkBJ = New System.Windows.Forms.CheckBox
        Me.txtBJE = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtBJF = New System.Windows.Forms.TextBox
        Me.chkHD = New System.Windows.Forms.CheckBox
        Me.txtHDContent = New System.Windows.Forms.TextBox
        Me.chkZZ = New System.Windows.Forms.CheckBox
        Me.txtCardNo = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtNote = New System.Windows.Forms.TextBox
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.dgView = New System.Windows.Forms.DataGridView
        Me.ToolStrip1.SuspendLayout()
        CType(Me.dgView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNewYD, Me.tsbGuests, Me.tsbRiqing, Me.tsbRefreshData, Me.tsbClose})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.TabIndex = 100
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsbNewYD
        '
        Me.tsbNewYD.Name = "tsbNewYD"
        Me.tsbNewYD.Text = "最新运单"
        '
        'tsbGuests
        '
        Me.tsbGuests.Name = "tsbGuests"
        Me.tsbGuests.Text = "客户列表"
        '
        'tsbRiqing
        '
        Me.tsbRiqing.Name = "tsbRiqing"
        Me.tsbRiqing.Text = "柜员日清"
        '
        'tsbRefreshData
        '
        Me.tsbRefreshData.Name = "tsbRefreshData"
        Me.tsbRefreshData.Text = "刷新数据"
        '
        'tsbClose
        '
        Me.tsbClose.Name = "tsbClose"
        Me.tsbClose.Text = "关闭"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "运单号："
        '
        'lblYDNo
        '
        Me.lblYDNo.AutoSize = True
        Me.lblYDNo.Location = New System.Drawing.Point(85, 38)
        Me.lblYDNo.Name = "lblYDNo"
        Me.lblYDNo.Text = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(235, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "附件号："
        '
        'txtAttachID
        '
        Me.txtAttachID.Location = New System.Drawing.Point(305, 35)
        Me.txtAttachID.Name = "txtAttachID"
        Me.txtAttachID.Size = New System.Drawing.Size(140, 21)
        Me.txtAttachID.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(455, 38)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "到  站："
        '
        'cboDaozhan
        '
        Me.cboDaozhan.Location = New System.Drawing.Point(525, 35)
        Me.cboDaozhan.Name = "cboDaozhan"
        Me.cboDaozhan.Size = New System.Drawing.Size(140, 21)
        Me.cboDaozhan.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(675, 38)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "接收单位："
        '
        'cboEndLtd
        '
        Me.cboEndLtd.Location = New System.Drawing.Point(745, 35)
        Me.cboEndLtd.Name = "cboEndLtd"
        Me.cboEndLtd.Size = New System.Drawing.Size(140, 21)
        Me.cboEndLtd.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(15, 68)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "发货人："
        '
        'cbotyUnit
        '
        Me.cbotyUnit.Location = New System.Drawing.Point(85, 65)
        Me.cbotyUnit.Name = "cbotyUnit"
        Me.cbotyUnit.Size = New System.Drawing.Size(140, 21)
        Me.cbotyUnit.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(235, 68)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "发货电话："
        '
        'txttyUnitTel
        '
        Me.txttyUnitTel.Location = New System.Drawing.Point(305, 65)
        Me.txttyUnitTel.Name = "txttyUnitTel"
        Me.txttyUnitTel.Size = New System.Drawing.Size(140, 21)
        Me.txttyUnitTel.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(455, 68)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "收货人："
        '
        'cboshUnit
        '
        Me.cboshUnit.Location = New System.Drawing.Point(525, 65)
        Me.cboshUnit.Name = "cboshUnit"
        Me.cboshUnit.Size = New System.Drawing.Size(140, 21)
        Me.cboshUnit.TabIndex = 6
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(675, 68)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "收货电话："
        '
        'txtshTel
        '
        Me.txtshTel.Location = New System.Drawing.Point(745, 65)
        Me.txtshTel.Name = "txtshTel"
        Me.txtshTel.Size = New System.Drawing.Size(140, 21)
        Me.txtshTel.TabIndex = 7
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(15, 98)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "货  名："
        '
        'txtGoodsName
        '
        Me.txtGoodsName.Location = New System.Drawing.Point(85, 95)
        Me.txtGoodsName.Name = "txtGoodsName"
        Me.txtGoodsName.Size = New System.Drawing.Size(140, 21)
        Me.txtGoodsName.TabIndex = 8
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(235, 98)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "件  数："
        '
        'txtJianshu
        '
        Me.txtJianshu.Location = New System.Drawing.Point(305, 95)
        Me.txtJianshu.Name = "txtJianshu"
        Me.txtJianshu.Size = New System.Drawing.Size(140, 21)
        Me.txtJianshu.TabIndex = 9
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(455, 98)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "包  装："
        '
        'cboPackage
        '
        Me.cboPackage.Location = New System.Drawing.Point(525, 95)
        Me.cboPackage.Name = "cboPackage"
        Me.cboPackage.Size = New System.Drawing.Size(140, 21)
        Me.cboPackage.TabIndex = 10
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(675, 98)
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "包装状态："
        '
        'cboPackageState
        '
        Me.cboPackageState.Location = New System.Drawing.Point(745, 95)
        Me.cboPackageState.Name = "cboPackageState"
        Me.cboPackageState.Size = New System.Drawing.Size(140, 21)
        Me.cboPackageState.TabIndex = 11
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(15, 128)
        Me.Label13.Name = "Label13"
        Me.Label13.Text = "付款方："
        '
        'cboYFWay0
        '
        Me.cboYFWay0.Location = New System.Drawing.Point(85, 125)
        Me.cboYFWay0.Name = "cboYFWay0"
        Me.cboYFWay0.Size = New System.Drawing.Size(140, 21)
        Me.cboYFWay0.TabIndex = 12
        Me.cboYFWay0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(235, 128)
        Me.Label14.Name = "Label14"
        Me.Label14.Text = "已付运费："
        '
        'txtYFYF
        '
        Me.txtYFYF.Location = New System.Drawing.Point(305, 125)
        Me.txtYFYF.Name = "txtYFYF"
        Me.txtYFYF.Size = New System.Drawing.Size(140, 21)
        Me.txtYFYF.TabIndex = 13
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(455, 128)
        Me.Label15.Name = "Label15"
        Me.Label15.Text = "付款方式："
        '
        'cboYFWay
        '
        Me.cboYFWay.Location = New System.Drawing.Point(525, 125)
        Me.cboYFWay.Name = "cboYFWay"
        Me.cboYFWay.Size = New System.Drawing.Size(140, 21)
        Me.cboYFWay.TabIndex = 14
        Me.cboYFWay.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(675, 128)
        Me.Label16.Name = "Label16"
        Me.Label16.Text = "提付运费："
        '
        'txtTFYF
        '
        Me.txtTFYF.Location = New System.Drawing.Point(745, 125)
        Me.txtTFYF.Name = "txtTFYF"
        Me.txtTFYF.Size = New System.Drawing.Size(140, 21)
        Me.txtTFYF.TabIndex = 15
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(15, 158)
        Me.Label17.Name = "Label17"
        Me.Label17.Text = "代收运费："
        '
        'txtDSF
        '
        Me.txtDSF.Location = New System.Drawing.Point(85, 155)
        Me.txtDSF.Name = "txtDSF"
        Me.txtDSF.Size = New System.Drawing.Size(140, 21)
        Me.txtDSF.TabIndex = 16
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(235, 158)
        Me.Label18.Name = "Label18"
        Me.Label18.Text = "返款状态："
        '
        'cboDSFType
        '
        Me.cboDSFType.Location = New System.Drawing.Point(305, 155)
        Me.cboDSFType.Name = "cboDSFType"
        Me.cboDSFType.Size = New System.Drawing.Size(140, 21)
        Me.cboDSFType.TabIndex = 17
        Me.cboDSFType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(455, 158)
        Me.Label19.Name = "Label19"
        Me.Label19.Text = "运费到站："
        '
        'cboYFDaozhan
        '
        Me.cboYFDaozhan.Location = New System.Drawing.Point(525, 155)
        Me.cboYFDaozhan.Name = "cboYFDaozhan"
        Me.cboYFDaozhan.Size = New System.Drawing.Size(140, 21)
        Me.cboYFDaozhan.TabIndex = 18
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(675, 158)
        Me.Label20.Name = "Label20"
        Me.Label20.Text = "代收货款："
        '
        'txtDSK
        '
        Me.txtDSK.Location = New System.Drawing.Point(745, 155)
        Me.txtDSK.Name = "txtDSK"
        Me.txtDSK.Size = New System.Drawing.Size(140, 21)
        Me.txtDSK.TabIndex = 19
        '
        'chkZS
        '
        Me.chkZS.AutoSize = True
        Me.chkZS.Location = New System.Drawing.Point(15, 187)
        Me.chkZS.Name = "chkZS"
        Me.chkZS.TabIndex = 20
        Me.chkZS.Text = "直送费："
        Me.chkZS.UseVisualStyleBackColor = True
        '
        'txtZSF
        '
        Me.txtZSF.Location = New System.Drawing.Point(85, 185)
        Me.txtZSF.Name = "txtZSF"
        Me.txtZSF.Size = New System.Drawing.Size(140, 21)
        Me.txtZSF.TabIndex = 21
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(235, 188)
        Me.Label21.Name = "Label21"
        Me.Label21.Text = "直送付款："
        '
        'cboZSFWay
        '
        Me.cboZSFWay.Location = New System.Drawing.Point(305, 185)
        Me.cboZSFWay.Name = "cboZSFWay"
        Me.cboZSFWay.Size = New System.Drawing.Size(140, 21)
        Me.cboZSFWay.TabIndex = 22
        Me.cboZSFWay.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'chkBJ
        '
        Me.chkBJ.AutoSize = True
        Me.chkBJ.Location = New System.Drawing.Point(455, 187)
        Me.chkBJ.Name = "chkBJ"
        Me.chkBJ.TabIndex = 23
        Me.chkBJ.Text = "保价额："
        Me.chkBJ.UseVisualStyleBackColor = True
        '
        'txtBJE
        '
        Me.txtBJE.Location = New System.Drawing.Point(525, 185)
        Me.txtBJE.Name = "txtBJE"
        Me.txtBJE.Size = New System.Drawing.Size(140, 21)
        Me.txtBJE.TabIndex = 24
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(675, 188)
        Me.Label22.Name = "Label22"
        Me.Label22.Text = "保价费："
        '
        'txtBJF
        '
        Me.txtBJF.Location = New System.Drawing.Point(745, 185)
        Me.txtBJF.Name = "txtBJF"
        Me.txtBJF.Size = New System.Drawing.Size(140, 21)
        Me.txtBJF.TabIndex = 25
        '
        'chkHD
        '
        Me.chkHD.AutoSize = True
        Me.chkHD.Location = New System.Drawing.Point(15, 217)
        Me.chkHD.Name = "chkHD"
        Me.chkHD.TabIndex = 26
        Me.chkHD.Text = "回  单："
        Me.chkHD.UseVisualStyleBackColor = True
        '
        'txtHDContent
        '
        Me.txtHDContent.Location = New System.Drawing.Point(85, 215)
        Me.txtHDContent.Name = "txtHDContent"
        Me.txtHDContent.Size = New System.Drawing.Size(360, 21)
        Me.txtHDContent.TabIndex = 27
        '
        'chkZZ
        '
        Me.chkZZ.AutoSize = True
        Me.chkZZ.Location = New System.Drawing.Point(455, 217)
        Me.chkZZ.Name = "chkZZ"
        Me.chkZZ.TabIndex = 28
        Me.chkZZ.Text = "转帐卡号："
        Me.chkZZ.UseVisualStyleBackColor = True
        '
        'txtCardNo
        '
        Me.txtCardNo.Location = New System.Drawing.Point(545, 215)
        Me.txtCardNo.Name = "txtCardNo"
        Me.txtCardNo.Size = New System.Drawing.Size(340, 21)
        Me.txtCardNo.TabIndex = 29
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(15, 248)
        Me.Label23.Name = "Label23"
        Me.Label23.Text = "其他说明："
        '
        'txtNote
        '
        Me.txtNote.Location = New System.Drawing.Point(85, 245)
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Size = New System.Drawing.Size(800, 21)
        Me.txtNote.TabIndex = 30
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(330, 280)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(90, 25)
        Me.btnSave.TabIndex = 31
        Me.btnSave.Text = "确定保存"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(460, 280)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 25)
        Me.btnCancel.TabIndex = 32
        Me.btnCancel.Text = "撤消运单"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'dgView
        '
        Me.dgView.AllowUserToAddRows = False
        Me.dgView.AllowUserToDeleteRows = False
        Me.dgView.ReadOnly = True
        Me.dgView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgView.Location = New System.Drawing.Point(0, 315)
        Me.dgView.Name = "dgView"
        Me.dgView.RowHeadersWidth = 30
        Me.dgView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgView.Size = New System.Drawing.Size(900, 305)
        Me.dgView.TabIndex = 99
        Me.dgView.TabStop = False
        Me.dgView.Columns.Add("YDNo", "提单号")
        Me.dgView.Columns.Add("Flag", "标记")
        Me.dgView.Columns.Add("AttachID", "附件ID")
        Me.dgView.Columns.Add("ShouliTime", "受理时间")
        Me.dgView.Columns.Add("DDText", "多地托运单号")
        Me.dgView.Columns.Add("tyUnit", "托运单位")
        Me.dgView.Columns.Add("tyTel", "托运单位电话")
        Me.dgView.Columns.Add("shUnit", "收货单位")
        Me.dgView.Columns.Add("shTel", "收货单位电话")
        Me.dgView.Columns.Add("GoodsName", "货物名称")
        Me.dgView.Columns.Add("Jianshu", "件数")
        Me.dgView.Columns.Add("YFYF", "送货运费")
        Me.dgView.Columns.Add("YFWay", "送货运费支付方式")
        Me.dgView.Columns.Add("TFYF", "托付运费支付方式")
        Me.dgView.Columns.Add("DaishouYF", "代收货款运费")
        Me.dgView.Columns.Add("DaishouHK", "代收货款")
        Me.dgView.Columns.Add("ZSF", "装卸费")
        Me.dgView.Columns.Add("BJF", "报价费")
        Me.dgView.Columns.Add("Note", "备注")
        '
        'frmTuoyun1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 620)
        Me.Name = "frmTuoyun1"
        Me.Text = "托运业务受理"
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblYDNo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtAttachID)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cboDaozhan)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cboEndLtd)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cbotyUnit)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txttyUnitTel)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cboshUnit)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtshTel)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtGoodsName)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtJianshu)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.cboPackage)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.cboPackageState)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.cboYFWay0)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtYFYF)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.cboYFWay)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.txtTFYF)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.txtDSF)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.cboDSFType)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.cboYFDaozhan)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.txtDSK)
        Me.Controls.Add(Me.chkZS)
        Me.Controls.Add(Me.txtZSF)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.cboZSFWay)
        Me.Controls.Add(Me.chkBJ)
        Me.Controls.Add(Me.txtBJE)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.txtBJF)
        Me.Controls.Add(Me.chkHD)
        Me.Controls.Add(Me.txtHDContent)
        Me.Controls.Add(Me.chkZZ)
        Me.Controls.Add(Me.txtCardNo)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.txtNote)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.dgView)
        CType(Me.dgView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbNewYD As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbGuests As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbRiqing As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbRefreshData As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
