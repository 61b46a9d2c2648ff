<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTuoyunLocal
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTuoyunLocal))
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.tsbNewYD = New System.Windows.Forms.ToolStripButton
        Me.tsbGuests = New System.Windows.Forms.ToolStripButton
        Me.tsmGoodsName = New System.Windows.Forms.ToolStripButton
        Me.tsbRefreshData = New System.Windows.Forms.ToolStripButton
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.pnlBox = New System.Windows.Forms.Panel
        Me.dgView = New System.Windows.Forms.DataGridView
        Me.GNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GNameAll = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Telephone = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Fax = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Address = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DCardNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DYFYF = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DTFYF = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DDSKQCJE = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DJianshu = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DDSKYFJE = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DDSKSFJE = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DDSKYE = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DDSYF = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DDSHK = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DZSF = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DBJF = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DYDNote = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tlmModify = New System.Windows.Forms.ToolStripMenuItem
        Me.tlmDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.tlmPrint = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtshTel = New System.Windows.Forms.TextBox
        Me.cbotyUnit = New System.Windows.Forms.ComboBox
        Me.cboshUnit = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txttyUnitTel = New System.Windows.Forms.TextBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.txtCardNo = New System.Windows.Forms.TextBox
        Me.txtNote = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.chkZZ = New System.Windows.Forms.CheckBox
        Me.txtHDContent = New System.Windows.Forms.TextBox
        Me.chkHD = New System.Windows.Forms.CheckBox
        Me.txtBJF = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtBJE = New System.Windows.Forms.TextBox
        Me.chkBJ = New System.Windows.Forms.CheckBox
        Me.cboZSFWay = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtZSF = New System.Windows.Forms.TextBox
        Me.chkZS = New System.Windows.Forms.CheckBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.cboGoodsName = New System.Windows.Forms.ComboBox
        Me.cboDSFWay = New System.Windows.Forms.ComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtDSK = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtDSF = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtTFYF = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.cboYFWay = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtYFYF = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.cboPackage = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtJianshu = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cboSourceLtd = New System.Windows.Forms.ComboBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtDay = New System.Windows.Forms.TextBox
        Me.txtMonth = New System.Windows.Forms.TextBox
        Me.txtYear = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.cboEndLtd = New System.Windows.Forms.ComboBox
        Me.lblYDNo = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtAttachID = New System.Windows.Forms.TextBox
        Me.cboDaozhan = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.ToolStrip1.SuspendLayout()
        Me.pnlBox.SuspendLayout()
        CType(Me.dgView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.Aquamarine
        Me.ToolStrip1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNewYD, Me.tsbGuests, Me.tsmGoodsName, Me.tsbRefreshData, Me.tsbClose})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(798, 25)
        Me.ToolStrip1.TabIndex = 2
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsbNewYD
        '
        Me.tsbNewYD.Image = CType(resources.GetObject("tsbNewYD.Image"), System.Drawing.Image)
        Me.tsbNewYD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNewYD.Name = "tsbNewYD"
        Me.tsbNewYD.Size = New System.Drawing.Size(83, 22)
        Me.tsbNewYD.Text = "最新运单"
        '
        'tsbGuests
        '
        Me.tsbGuests.Image = CType(resources.GetObject("tsbGuests.Image"), System.Drawing.Image)
        Me.tsbGuests.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbGuests.Name = "tsbGuests"
        Me.tsbGuests.Size = New System.Drawing.Size(69, 22)
        Me.tsbGuests.Text = "大客户"
        '
        'tsmGoodsName
        '
        Me.tsmGoodsName.Image = CType(resources.GetObject("tsmGoodsName.Image"), System.Drawing.Image)
        Me.tsmGoodsName.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsmGoodsName.Name = "tsmGoodsName"
        Me.tsmGoodsName.Size = New System.Drawing.Size(83, 22)
        Me.tsmGoodsName.Text = "货物名称"
        '
        'tsbRefreshData
        '
        Me.tsbRefreshData.Image = CType(resources.GetObject("tsbRefreshData.Image"), System.Drawing.Image)
        Me.tsbRefreshData.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbRefreshData.Name = "tsbRefreshData"
        Me.tsbRefreshData.Size = New System.Drawing.Size(83, 22)
        Me.tsbRefreshData.Text = "刷新数据"
        '
        'tsbClose
        '
        Me.tsbClose.Image = CType(resources.GetObject("tsbClose.Image"), System.Drawing.Image)
        Me.tsbClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbClose.Name = "tsbClose"
        Me.tsbClose.Size = New System.Drawing.Size(55, 22)
        Me.tsbClose.Text = "关闭"
        '
        'pnlBox
        '
        Me.pnlBox.Controls.Add(Me.dgView)
        Me.pnlBox.Controls.Add(Me.GroupBox1)
        Me.pnlBox.Controls.Add(Me.btnCancel)
        Me.pnlBox.Controls.Add(Me.btnSave)
        Me.pnlBox.Controls.Add(Me.GroupBox5)
        Me.pnlBox.Controls.Add(Me.GroupBox4)
        Me.pnlBox.Controls.Add(Me.GroupBox2)
        Me.pnlBox.Location = New System.Drawing.Point(0, 25)
        Me.pnlBox.Name = "pnlBox"
        Me.pnlBox.Size = New System.Drawing.Size(795, 648)
        Me.pnlBox.TabIndex = 3
        '
        'dgView
        '
        Me.dgView.AllowUserToAddRows = False
        Me.dgView.AllowUserToDeleteRows = False
        Me.dgView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgView.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.dgView.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle3.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgView.ColumnHeadersHeight = 25
        Me.dgView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.GNo, Me.GNameAll, Me.Telephone, Me.Fax, Me.Address, Me.DCardNo, Me.DYFYF, Me.DTFYF, Me.DDSKQCJE, Me.DJianshu, Me.DDSKYFJE, Me.DDSKSFJE, Me.DDSKYE, Me.DDSYF, Me.DDSHK, Me.DZSF, Me.DBJF, Me.DYDNote})
        Me.dgView.ContextMenuStrip = Me.ContextMenuStrip1
        Me.dgView.Location = New System.Drawing.Point(2, 420)
        Me.dgView.Name = "dgView"
        Me.dgView.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle4.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgView.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgView.RowHeadersWidth = 30
        Me.dgView.RowTemplate.Height = 23
        Me.dgView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgView.Size = New System.Drawing.Size(792, 228)
        Me.dgView.TabIndex = 44
        Me.dgView.TabStop = False
        '
        'GNo
        '
        Me.GNo.HeaderText = "运单号"
        Me.GNo.Name = "GNo"
        Me.GNo.ReadOnly = True
        '
        'GNameAll
        '
        Me.GNameAll.HeaderText = "附件号"
        Me.GNameAll.Name = "GNameAll"
        Me.GNameAll.ReadOnly = True
        Me.GNameAll.Width = 80
        '
        'Telephone
        '
        Me.Telephone.DataPropertyName = "Telephone"
        Me.Telephone.HeaderText = "受理日期"
        Me.Telephone.Name = "Telephone"
        Me.Telephone.ReadOnly = True
        Me.Telephone.Width = 80
        '
        'Fax
        '
        Me.Fax.HeaderText = "到站"
        Me.Fax.Name = "Fax"
        Me.Fax.ReadOnly = True
        Me.Fax.Width = 60
        '
        'Address
        '
        Me.Address.DataPropertyName = "Address"
        Me.Address.HeaderText = "发货人"
        Me.Address.Name = "Address"
        Me.Address.ReadOnly = True
        Me.Address.Width = 70
        '
        'DCardNo
        '
        Me.DCardNo.HeaderText = "发货电话"
        Me.DCardNo.Name = "DCardNo"
        Me.DCardNo.ReadOnly = True
        Me.DCardNo.Width = 80
        '
        'DYFYF
        '
        Me.DYFYF.HeaderText = "收货人"
        Me.DYFYF.Name = "DYFYF"
        Me.DYFYF.ReadOnly = True
        Me.DYFYF.Width = 70
        '
        'DTFYF
        '
        Me.DTFYF.HeaderText = "收货电话"
        Me.DTFYF.Name = "DTFYF"
        Me.DTFYF.ReadOnly = True
        Me.DTFYF.Width = 90
        '
        'DDSKQCJE
        '
        Me.DDSKQCJE.HeaderText = "货名"
        Me.DDSKQCJE.Name = "DDSKQCJE"
        Me.DDSKQCJE.ReadOnly = True
        Me.DDSKQCJE.Width = 50
        '
        'DJianshu
        '
        Me.DJianshu.HeaderText = "件数"
        Me.DJianshu.Name = "DJianshu"
        Me.DJianshu.ReadOnly = True
        Me.DJianshu.Width = 46
        '
        'DDSKYFJE
        '
        Me.DDSKYFJE.HeaderText = "已付运费"
        Me.DDSKYFJE.Name = "DDSKYFJE"
        Me.DDSKYFJE.ReadOnly = True
        Me.DDSKYFJE.Width = 70
        '
        'DDSKSFJE
        '
        Me.DDSKSFJE.HeaderText = "付款方式"
        Me.DDSKSFJE.Name = "DDSKSFJE"
        Me.DDSKSFJE.ReadOnly = True
        Me.DDSKSFJE.Width = 70
        '
        'DDSKYE
        '
        Me.DDSKYE.HeaderText = "提付运费"
        Me.DDSKYE.Name = "DDSKYE"
        Me.DDSKYE.ReadOnly = True
        Me.DDSKYE.Width = 70
        '
        'DDSYF
        '
        Me.DDSYF.HeaderText = "代收运费"
        Me.DDSYF.Name = "DDSYF"
        Me.DDSYF.ReadOnly = True
        Me.DDSYF.Width = 70
        '
        'DDSHK
        '
        Me.DDSHK.HeaderText = "代收货款"
        Me.DDSHK.Name = "DDSHK"
        Me.DDSHK.ReadOnly = True
        Me.DDSHK.Width = 70
        '
        'DZSF
        '
        Me.DZSF.HeaderText = "直送费"
        Me.DZSF.Name = "DZSF"
        Me.DZSF.ReadOnly = True
        Me.DZSF.Width = 60
        '
        'DBJF
        '
        Me.DBJF.HeaderText = "保价费"
        Me.DBJF.Name = "DBJF"
        Me.DBJF.ReadOnly = True
        Me.DBJF.Width = 60
        '
        'DYDNote
        '
        Me.DYDNote.HeaderText = "备注"
        Me.DYDNote.Name = "DYDNote"
        Me.DYDNote.ReadOnly = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tlmModify, Me.tlmDelete, Me.tlmPrint})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(99, 70)
        '
        'tlmModify
        '
        Me.tlmModify.Name = "tlmModify"
        Me.tlmModify.Size = New System.Drawing.Size(98, 22)
        Me.tlmModify.Text = "修改"
        '
        'tlmDelete
        '
        Me.tlmDelete.Name = "tlmDelete"
        Me.tlmDelete.Size = New System.Drawing.Size(98, 22)
        Me.tlmDelete.Text = "删除"
        '
        'tlmPrint
        '
        Me.tlmPrint.Name = "tlmPrint"
        Me.tlmPrint.Size = New System.Drawing.Size(98, 22)
        Me.tlmPrint.Text = "打印"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtshTel)
        Me.GroupBox1.Controls.Add(Me.cbotyUnit)
        Me.GroupBox1.Controls.Add(Me.cboshUnit)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txttyUnitTel)
        Me.GroupBox1.Location = New System.Drawing.Point(1, 92)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(794, 89)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'txtshTel
        '
        Me.txtshTel.Location = New System.Drawing.Point(473, 49)
        Me.txtshTel.MaxLength = 50
        Me.txtshTel.Name = "txtshTel"
        Me.txtshTel.Size = New System.Drawing.Size(242, 23)
        Me.txtshTel.TabIndex = 7
        '
        'cbotyUnit
        '
        Me.cbotyUnit.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cbotyUnit.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbotyUnit.FormattingEnabled = True
        Me.cbotyUnit.Location = New System.Drawing.Point(89, 18)
        Me.cbotyUnit.Name = "cbotyUnit"
        Me.cbotyUnit.Size = New System.Drawing.Size(287, 22)
        Me.cbotyUnit.TabIndex = 4
        '
        'cboshUnit
        '
        Me.cboshUnit.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboshUnit.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboshUnit.FormattingEnabled = True
        Me.cboshUnit.Location = New System.Drawing.Point(90, 49)
        Me.cboshUnit.Name = "cboshUnit"
        Me.cboshUnit.Size = New System.Drawing.Size(287, 22)
        Me.cboshUnit.TabIndex = 6
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(22, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(63, 14)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "发货人："
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(390, 55)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(77, 14)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "收货电话："
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(389, 21)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(77, 14)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "发货电话："
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(23, 51)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(63, 14)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "收货人："
        '
        'txttyUnitTel
        '
        Me.txttyUnitTel.Location = New System.Drawing.Point(472, 17)
        Me.txttyUnitTel.MaxLength = 50
        Me.txttyUnitTel.Name = "txttyUnitTel"
        Me.txttyUnitTel.Size = New System.Drawing.Size(242, 23)
        Me.txttyUnitTel.TabIndex = 5
        '
        'btnCancel
        '
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCancel.Location = New System.Drawing.Point(426, 379)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(92, 32)
        Me.btnCancel.TabIndex = 42
        Me.btnCancel.Text = "撤销运单"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSave.Location = New System.Drawing.Point(282, 378)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(103, 32)
        Me.btnSave.TabIndex = 28
        Me.btnSave.Text = "确定保存"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.txtCardNo)
        Me.GroupBox5.Controls.Add(Me.txtNote)
        Me.GroupBox5.Controls.Add(Me.Label23)
        Me.GroupBox5.Controls.Add(Me.chkZZ)
        Me.GroupBox5.Controls.Add(Me.txtHDContent)
        Me.GroupBox5.Controls.Add(Me.chkHD)
        Me.GroupBox5.Controls.Add(Me.txtBJF)
        Me.GroupBox5.Controls.Add(Me.Label22)
        Me.GroupBox5.Controls.Add(Me.txtBJE)
        Me.GroupBox5.Controls.Add(Me.chkBJ)
        Me.GroupBox5.Controls.Add(Me.cboZSFWay)
        Me.GroupBox5.Controls.Add(Me.Label11)
        Me.GroupBox5.Controls.Add(Me.txtZSF)
        Me.GroupBox5.Controls.Add(Me.chkZS)
        Me.GroupBox5.Location = New System.Drawing.Point(409, 184)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(386, 184)
        Me.GroupBox5.TabIndex = 3
        Me.GroupBox5.TabStop = False
        '
        'txtCardNo
        '
        Me.txtCardNo.Location = New System.Drawing.Point(179, 106)
        Me.txtCardNo.MaxLength = 50
        Me.txtCardNo.Name = "txtCardNo"
        Me.txtCardNo.Size = New System.Drawing.Size(128, 23)
        Me.txtCardNo.TabIndex = 26
        '
        'txtNote
        '
        Me.txtNote.Location = New System.Drawing.Point(84, 135)
        Me.txtNote.MaxLength = 255
        Me.txtNote.Multiline = True
        Me.txtNote.Name = "txtNote"
        Me.txtNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNote.Size = New System.Drawing.Size(223, 36)
        Me.txtNote.TabIndex = 27
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(14, 135)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(77, 14)
        Me.Label23.TabIndex = 36
        Me.Label23.Text = "其他说明："
        '
        'chkZZ
        '
        Me.chkZZ.AutoSize = True
        Me.chkZZ.Location = New System.Drawing.Point(10, 108)
        Me.chkZZ.Name = "chkZZ"
        Me.chkZZ.Size = New System.Drawing.Size(173, 18)
        Me.chkZZ.TabIndex = 25
        Me.chkZZ.Text = "代收款银行转帐 卡号："
        Me.chkZZ.UseVisualStyleBackColor = True
        '
        'txtHDContent
        '
        Me.txtHDContent.Location = New System.Drawing.Point(92, 77)
        Me.txtHDContent.MaxLength = 255
        Me.txtHDContent.Name = "txtHDContent"
        Me.txtHDContent.Size = New System.Drawing.Size(215, 23)
        Me.txtHDContent.TabIndex = 24
        '
        'chkHD
        '
        Me.chkHD.AutoSize = True
        Me.chkHD.Location = New System.Drawing.Point(10, 80)
        Me.chkHD.Name = "chkHD"
        Me.chkHD.Size = New System.Drawing.Size(82, 18)
        Me.chkHD.TabIndex = 23
        Me.chkHD.Text = "回  单："
        Me.chkHD.UseVisualStyleBackColor = True
        '
        'txtBJF
        '
        Me.txtBJF.Location = New System.Drawing.Point(233, 46)
        Me.txtBJF.MaxLength = 10
        Me.txtBJF.Name = "txtBJF"
        Me.txtBJF.Size = New System.Drawing.Size(74, 23)
        Me.txtBJF.TabIndex = 22
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(158, 51)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(77, 14)
        Me.Label22.TabIndex = 35
        Me.Label22.Text = "保 价 费："
        '
        'txtBJE
        '
        Me.txtBJE.Location = New System.Drawing.Point(92, 48)
        Me.txtBJE.MaxLength = 20
        Me.txtBJE.Name = "txtBJE"
        Me.txtBJE.Size = New System.Drawing.Size(60, 23)
        Me.txtBJE.TabIndex = 21
        '
        'chkBJ
        '
        Me.chkBJ.AutoSize = True
        Me.chkBJ.Location = New System.Drawing.Point(10, 51)
        Me.chkBJ.Name = "chkBJ"
        Me.chkBJ.Size = New System.Drawing.Size(82, 18)
        Me.chkBJ.TabIndex = 20
        Me.chkBJ.Text = "保价额："
        Me.chkBJ.UseVisualStyleBackColor = True
        '
        'cboZSFWay
        '
        Me.cboZSFWay.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboZSFWay.FormattingEnabled = True
        Me.cboZSFWay.Location = New System.Drawing.Point(233, 19)
        Me.cboZSFWay.Name = "cboZSFWay"
        Me.cboZSFWay.Size = New System.Drawing.Size(74, 22)
        Me.cboZSFWay.TabIndex = 19
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(158, 24)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(77, 14)
        Me.Label11.TabIndex = 34
        Me.Label11.Text = "付款方式："
        '
        'txtZSF
        '
        Me.txtZSF.Location = New System.Drawing.Point(92, 20)
        Me.txtZSF.MaxLength = 10
        Me.txtZSF.Name = "txtZSF"
        Me.txtZSF.Size = New System.Drawing.Size(60, 23)
        Me.txtZSF.TabIndex = 18
        '
        'chkZS
        '
        Me.chkZS.AutoSize = True
        Me.chkZS.Location = New System.Drawing.Point(10, 22)
        Me.chkZS.Name = "chkZS"
        Me.chkZS.Size = New System.Drawing.Size(82, 18)
        Me.chkZS.TabIndex = 17
        Me.chkZS.Text = "直送费："
        Me.chkZS.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.cboGoodsName)
        Me.GroupBox4.Controls.Add(Me.cboDSFWay)
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Controls.Add(Me.txtDSK)
        Me.GroupBox4.Controls.Add(Me.Label20)
        Me.GroupBox4.Controls.Add(Me.txtDSF)
        Me.GroupBox4.Controls.Add(Me.Label17)
        Me.GroupBox4.Controls.Add(Me.txtTFYF)
        Me.GroupBox4.Controls.Add(Me.Label16)
        Me.GroupBox4.Controls.Add(Me.cboYFWay)
        Me.GroupBox4.Controls.Add(Me.Label15)
        Me.GroupBox4.Controls.Add(Me.txtYFYF)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.cboPackage)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.txtJianshu)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.Label18)
        Me.GroupBox4.Location = New System.Drawing.Point(1, 183)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(402, 185)
        Me.GroupBox4.TabIndex = 2
        Me.GroupBox4.TabStop = False
        '
        'cboGoodsName
        '
        Me.cboGoodsName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboGoodsName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboGoodsName.FormattingEnabled = True
        Me.cboGoodsName.Location = New System.Drawing.Point(87, 21)
        Me.cboGoodsName.Name = "cboGoodsName"
        Me.cboGoodsName.Size = New System.Drawing.Size(65, 22)
        Me.cboGoodsName.TabIndex = 8
        '
        'cboDSFWay
        '
        Me.cboDSFWay.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDSFWay.FormattingEnabled = True
        Me.cboDSFWay.Location = New System.Drawing.Point(85, 90)
        Me.cboDSFWay.Name = "cboDSFWay"
        Me.cboDSFWay.Size = New System.Drawing.Size(102, 22)
        Me.cboDSFWay.TabIndex = 13
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(13, 96)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(77, 14)
        Me.Label13.TabIndex = 51
        Me.Label13.Text = "返款状态："
        '
        'txtDSK
        '
        Me.txtDSK.Location = New System.Drawing.Point(281, 93)
        Me.txtDSK.MaxLength = 20
        Me.txtDSK.Name = "txtDSK"
        Me.txtDSK.Size = New System.Drawing.Size(100, 23)
        Me.txtDSK.TabIndex = 14
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(206, 95)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(77, 14)
        Me.Label20.TabIndex = 50
        Me.Label20.Text = "代收货款："
        '
        'txtDSF
        '
        Me.txtDSF.Location = New System.Drawing.Point(281, 59)
        Me.txtDSF.MaxLength = 20
        Me.txtDSF.Name = "txtDSF"
        Me.txtDSF.Size = New System.Drawing.Size(100, 23)
        Me.txtDSF.TabIndex = 12
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(206, 64)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(77, 14)
        Me.Label17.TabIndex = 49
        Me.Label17.Text = "代收运费："
        '
        'txtTFYF
        '
        Me.txtTFYF.Location = New System.Drawing.Point(281, 125)
        Me.txtTFYF.MaxLength = 20
        Me.txtTFYF.Name = "txtTFYF"
        Me.txtTFYF.Size = New System.Drawing.Size(100, 23)
        Me.txtTFYF.TabIndex = 16
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(207, 131)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(77, 14)
        Me.Label16.TabIndex = 48
        Me.Label16.Text = "提付运费："
        '
        'cboYFWay
        '
        Me.cboYFWay.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboYFWay.FormattingEnabled = True
        Me.cboYFWay.Location = New System.Drawing.Point(85, 124)
        Me.cboYFWay.Name = "cboYFWay"
        Me.cboYFWay.Size = New System.Drawing.Size(102, 22)
        Me.cboYFWay.TabIndex = 15
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(11, 127)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(77, 14)
        Me.Label15.TabIndex = 45
        Me.Label15.Text = "付款方式："
        '
        'txtYFYF
        '
        Me.txtYFYF.Location = New System.Drawing.Point(87, 56)
        Me.txtYFYF.MaxLength = 20
        Me.txtYFYF.Name = "txtYFYF"
        Me.txtYFYF.Size = New System.Drawing.Size(100, 23)
        Me.txtYFYF.TabIndex = 11
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(28, 61)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(63, 14)
        Me.Label14.TabIndex = 42
        Me.Label14.Text = "运  费："
        '
        'cboPackage
        '
        Me.cboPackage.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboPackage.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboPackage.FormattingEnabled = True
        Me.cboPackage.Location = New System.Drawing.Point(213, 21)
        Me.cboPackage.Name = "cboPackage"
        Me.cboPackage.Size = New System.Drawing.Size(68, 22)
        Me.cboPackage.TabIndex = 9
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(158, 25)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(63, 14)
        Me.Label9.TabIndex = 35
        Me.Label9.Text = "包  装："
        '
        'txtJianshu
        '
        Me.txtJianshu.Location = New System.Drawing.Point(336, 22)
        Me.txtJianshu.MaxLength = 10
        Me.txtJianshu.Name = "txtJianshu"
        Me.txtJianshu.Size = New System.Drawing.Size(48, 23)
        Me.txtJianshu.TabIndex = 10
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(289, 26)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(49, 14)
        Me.Label10.TabIndex = 33
        Me.Label10.Text = "件数："
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(27, 24)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(63, 14)
        Me.Label18.TabIndex = 32
        Me.Label18.Text = "货  名："
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cboSourceLtd)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.Label27)
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox2.Controls.Add(Me.txtDay)
        Me.GroupBox2.Controls.Add(Me.txtMonth)
        Me.GroupBox2.Controls.Add(Me.txtYear)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.cboEndLtd)
        Me.GroupBox2.Controls.Add(Me.lblYDNo)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.txtAttachID)
        Me.GroupBox2.Controls.Add(Me.cboDaozhan)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(795, 90)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        '
        'cboSourceLtd
        '
        Me.cboSourceLtd.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboSourceLtd.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboSourceLtd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSourceLtd.FormattingEnabled = True
        Me.cboSourceLtd.Location = New System.Drawing.Point(99, 18)
        Me.cboSourceLtd.Name = "cboSourceLtd"
        Me.cboSourceLtd.Size = New System.Drawing.Size(141, 22)
        Me.cboSourceLtd.TabIndex = 2
        Me.cboSourceLtd.TabStop = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(31, 21)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(63, 14)
        Me.Label21.TabIndex = 16
        Me.Label21.Text = "来  源："
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(756, 21)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(21, 14)
        Me.Label27.TabIndex = 15
        Me.Label27.Text = "日"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(684, 21)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(21, 14)
        Me.Label26.TabIndex = 14
        Me.Label26.Text = "月"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(616, 21)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(21, 14)
        Me.Label25.TabIndex = 13
        Me.Label25.Text = "年"
        '
        'txtDay
        '
        Me.txtDay.Location = New System.Drawing.Point(711, 18)
        Me.txtDay.Name = "txtDay"
        Me.txtDay.Size = New System.Drawing.Size(39, 23)
        Me.txtDay.TabIndex = 4
        Me.txtDay.TabStop = False
        '
        'txtMonth
        '
        Me.txtMonth.Location = New System.Drawing.Point(643, 18)
        Me.txtMonth.Name = "txtMonth"
        Me.txtMonth.Size = New System.Drawing.Size(35, 23)
        Me.txtMonth.TabIndex = 3
        Me.txtMonth.TabStop = False
        '
        'txtYear
        '
        Me.txtYear.Location = New System.Drawing.Point(564, 18)
        Me.txtYear.Name = "txtYear"
        Me.txtYear.Size = New System.Drawing.Size(46, 23)
        Me.txtYear.TabIndex = 2
        Me.txtYear.TabStop = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(490, 23)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(77, 14)
        Me.Label24.TabIndex = 9
        Me.Label24.Text = "受理日期："
        '
        'cboEndLtd
        '
        Me.cboEndLtd.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboEndLtd.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboEndLtd.FormattingEnabled = True
        Me.cboEndLtd.Location = New System.Drawing.Point(564, 53)
        Me.cboEndLtd.Name = "cboEndLtd"
        Me.cboEndLtd.Size = New System.Drawing.Size(168, 22)
        Me.cboEndLtd.TabIndex = 3
        '
        'lblYDNo
        '
        Me.lblYDNo.AutoSize = True
        Me.lblYDNo.Location = New System.Drawing.Point(341, 23)
        Me.lblYDNo.Name = "lblYDNo"
        Me.lblYDNo.Size = New System.Drawing.Size(84, 14)
        Me.lblYDNo.TabIndex = 8
        Me.lblYDNo.Text = "10010000007"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(277, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "运单号："
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(31, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 14)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "货  号："
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(490, 54)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 14)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "接收单位："
        '
        'txtAttachID
        '
        Me.txtAttachID.Location = New System.Drawing.Point(99, 51)
        Me.txtAttachID.MaxLength = 46
        Me.txtAttachID.Name = "txtAttachID"
        Me.txtAttachID.Size = New System.Drawing.Size(141, 23)
        Me.txtAttachID.TabIndex = 1
        '
        'cboDaozhan
        '
        Me.cboDaozhan.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboDaozhan.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboDaozhan.FormattingEnabled = True
        Me.cboDaozhan.Location = New System.Drawing.Point(338, 52)
        Me.cboDaozhan.Name = "cboDaozhan"
        Me.cboDaozhan.Size = New System.Drawing.Size(141, 22)
        Me.cboDaozhan.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(277, 54)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 14)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "到  站："
        '
        'frmTuoyunLocal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(798, 701)
        Me.Controls.Add(Me.pnlBox)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmTuoyunLocal"
        Me.Text = "本地收货业务"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.pnlBox.ResumeLayout(False)
        CType(Me.dgView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbNewYD As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbGuests As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsmGoodsName As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbRefreshData As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents pnlBox As System.Windows.Forms.Panel
    Friend WithEvents GNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GNameAll As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Telephone As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fax As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Address As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DCardNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DYFYF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DTFYF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DDSKQCJE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DJianshu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DDSKYFJE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DDSKSFJE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DDSKYE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DDSYF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DDSHK As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DZSF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DBJF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DYDNote As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tlmModify As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tlmDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tlmPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cbotyUnit As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txttyUnitTel As System.Windows.Forms.TextBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents txtCardNo As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents chkZZ As System.Windows.Forms.CheckBox
    Friend WithEvents txtHDContent As System.Windows.Forms.TextBox
    Friend WithEvents chkHD As System.Windows.Forms.CheckBox
    Friend WithEvents txtBJF As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtBJE As System.Windows.Forms.TextBox
    Friend WithEvents chkBJ As System.Windows.Forms.CheckBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents cboGoodsName As System.Windows.Forms.ComboBox
    Friend WithEvents cboDSFWay As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtDSK As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtDSF As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtYFYF As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cboPackage As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtJianshu As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cboSourceLtd As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtDay As System.Windows.Forms.TextBox
    Friend WithEvents txtMonth As System.Windows.Forms.TextBox
    Friend WithEvents txtYear As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents cboEndLtd As System.Windows.Forms.ComboBox
    Friend WithEvents lblYDNo As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtAttachID As System.Windows.Forms.TextBox
    Friend WithEvents cboDaozhan As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
