<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDHYFJS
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDHYFJS))
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbMonthYF = New System.Windows.Forms.ToolStripButton()
        Me.tsbClose = New System.Windows.Forms.ToolStripButton()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.cboEndLtd = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btngetData = New System.Windows.Forms.Button()
        Me.dgZYData = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DsumJianshu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgView = New System.Windows.Forms.DataGridView()
        Me.GNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GNameAll = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Telephone = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fax = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DYFYF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DTFYF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DDSKYFJE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DDSKSFJE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DDSKYE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DZYF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DDianfu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DXFS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DFWState = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtTruckFee = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btnReJS = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtYSJE = New System.Windows.Forms.TextBox()
        Me.lblJSWay = New System.Windows.Forms.Label()
        Me.txtTC = New System.Windows.Forms.TextBox()
        Me.txtZYF = New System.Windows.Forms.TextBox()
        Me.txtTFYF = New System.Windows.Forms.TextBox()
        Me.txtYFYF = New System.Windows.Forms.TextBox()
        Me.txtZcdNo = New System.Windows.Forms.TextBox()
        Me.txtEndLtdName = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtXSJE = New System.Windows.Forms.TextBox()
        Me.txtDFJE = New System.Windows.Forms.TextBox()
        Me.ToolStrip1.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.dgZYData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.Aquamarine
        Me.ToolStrip1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbMonthYF, Me.tsbClose})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(854, 25)
        Me.ToolStrip1.TabIndex = 2
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsbMonthYF
        '
        Me.tsbMonthYF.Image = CType(resources.GetObject("tsbMonthYF.Image"), System.Drawing.Image)
        Me.tsbMonthYF.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbMonthYF.Name = "tsbMonthYF"
        Me.tsbMonthYF.Size = New System.Drawing.Size(83, 22)
        Me.tsbMonthYF.Text = "运费结清"
        '
        'tsbClose
        '
        Me.tsbClose.Image = CType(resources.GetObject("tsbClose.Image"), System.Drawing.Image)
        Me.tsbClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbClose.Name = "tsbClose"
        Me.tsbClose.Size = New System.Drawing.Size(55, 22)
        Me.tsbClose.Text = "关闭"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 25)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.cboEndLtd)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btngetData)
        Me.SplitContainer1.Panel1.Controls.Add(Me.dgZYData)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.dgView)
        Me.SplitContainer1.Panel2.Controls.Add(Me.GroupBox1)
        Me.SplitContainer1.Size = New System.Drawing.Size(854, 466)
        Me.SplitContainer1.SplitterDistance = 216
        Me.SplitContainer1.SplitterWidth = 2
        Me.SplitContainer1.TabIndex = 3
        '
        'cboEndLtd
        '
        Me.cboEndLtd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEndLtd.FormattingEnabled = True
        Me.cboEndLtd.Location = New System.Drawing.Point(95, 13)
        Me.cboEndLtd.Name = "cboEndLtd"
        Me.cboEndLtd.Size = New System.Drawing.Size(133, 22)
        Me.cboEndLtd.TabIndex = 29
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 14)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "合作单位："
        '
        'btngetData
        '
        Me.btngetData.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btngetData.Location = New System.Drawing.Point(67, 71)
        Me.btngetData.Name = "btngetData"
        Me.btngetData.Size = New System.Drawing.Size(110, 36)
        Me.btngetData.TabIndex = 27
        Me.btngetData.Text = "查询"
        Me.btngetData.UseVisualStyleBackColor = True
        '
        'dgZYData
        '
        Me.dgZYData.AllowUserToAddRows = False
        Me.dgZYData.AllowUserToDeleteRows = False
        Me.dgZYData.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgZYData.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.dgZYData.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle7.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgZYData.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dgZYData.ColumnHeadersHeight = 25
        Me.dgZYData.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DsumJianshu})
        Me.dgZYData.Location = New System.Drawing.Point(3, 132)
        Me.dgZYData.Name = "dgZYData"
        Me.dgZYData.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgZYData.RowHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgZYData.RowHeadersWidth = 20
        Me.dgZYData.RowTemplate.Height = 23
        Me.dgZYData.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgZYData.Size = New System.Drawing.Size(208, 329)
        Me.dgZYData.TabIndex = 26
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "状态"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 60
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "日期"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 80
        '
        'DsumJianshu
        '
        Me.DsumJianshu.HeaderText = "单号"
        Me.DsumJianshu.Name = "DsumJianshu"
        Me.DsumJianshu.ReadOnly = True
        Me.DsumJianshu.Width = 90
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
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle2.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgView.ColumnHeadersHeight = 25
        Me.dgView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.GNo, Me.GName, Me.GNameAll, Me.Telephone, Me.Fax, Me.DYFYF, Me.DTFYF, Me.DDSKYFJE, Me.DDSKSFJE, Me.DDSKYE, Me.DZYF, Me.DDianfu, Me.DXFS, Me.DFWState})
        Me.dgView.Location = New System.Drawing.Point(0, 186)
        Me.dgView.Name = "dgView"
        Me.dgView.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle3.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgView.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgView.RowHeadersWidth = 30
        Me.dgView.RowTemplate.Height = 23
        Me.dgView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgView.Size = New System.Drawing.Size(634, 275)
        Me.dgView.TabIndex = 15
        '
        'GNo
        '
        Me.GNo.HeaderText = "运单号"
        Me.GNo.Name = "GNo"
        Me.GNo.ReadOnly = True
        '
        'GName
        '
        Me.GName.HeaderText = "序号"
        Me.GName.Name = "GName"
        Me.GName.ReadOnly = True
        Me.GName.Width = 40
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
        Me.Fax.HeaderText = "到达地点"
        Me.Fax.Name = "Fax"
        Me.Fax.ReadOnly = True
        Me.Fax.Width = 70
        '
        'DYFYF
        '
        Me.DYFYF.HeaderText = "收货单位"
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
        'DZYF
        '
        Me.DZYF.HeaderText = "转运费"
        Me.DZYF.Name = "DZYF"
        Me.DZYF.ReadOnly = True
        Me.DZYF.Width = 60
        '
        'DDianfu
        '
        Me.DDianfu.HeaderText = "垫付"
        Me.DDianfu.Name = "DDianfu"
        Me.DDianfu.ReadOnly = True
        Me.DDianfu.Width = 70
        '
        'DXFS
        '
        Me.DXFS.HeaderText = "现收"
        Me.DXFS.Name = "DXFS"
        Me.DXFS.ReadOnly = True
        Me.DXFS.Width = 70
        '
        'DFWState
        '
        Me.DFWState.HeaderText = "备注"
        Me.DFWState.Name = "DFWState"
        Me.DFWState.ReadOnly = True
        Me.DFWState.Width = 120
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtDFJE)
        Me.GroupBox1.Controls.Add(Me.txtXSJE)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.txtTruckFee)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.btnReJS)
        Me.GroupBox1.Controls.Add(Me.btnSave)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtYSJE)
        Me.GroupBox1.Controls.Add(Me.lblJSWay)
        Me.GroupBox1.Controls.Add(Me.txtTC)
        Me.GroupBox1.Controls.Add(Me.txtZYF)
        Me.GroupBox1.Controls.Add(Me.txtTFYF)
        Me.GroupBox1.Controls.Add(Me.txtYFYF)
        Me.GroupBox1.Controls.Add(Me.txtZcdNo)
        Me.GroupBox1.Controls.Add(Me.txtEndLtdName)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(634, 180)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'txtTruckFee
        '
        Me.txtTruckFee.Location = New System.Drawing.Point(518, 15)
        Me.txtTruckFee.Name = "txtTruckFee"
        Me.txtTruckFee.Size = New System.Drawing.Size(103, 23)
        Me.txtTruckFee.TabIndex = 31
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(435, 21)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(77, 14)
        Me.Label8.TabIndex = 30
        Me.Label8.Text = "整车费用："
        '
        'btnReJS
        '
        Me.btnReJS.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnReJS.Location = New System.Drawing.Point(347, 136)
        Me.btnReJS.Name = "btnReJS"
        Me.btnReJS.Size = New System.Drawing.Size(110, 36)
        Me.btnReJS.TabIndex = 29
        Me.btnReJS.Text = "重新计算"
        Me.btnReJS.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSave.Location = New System.Drawing.Point(218, 137)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(110, 36)
        Me.btnSave.TabIndex = 28
        Me.btnSave.Text = "保存计算结果"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(435, 106)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(77, 14)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "应收金额："
        '
        'txtYSJE
        '
        Me.txtYSJE.Location = New System.Drawing.Point(518, 100)
        Me.txtYSJE.Name = "txtYSJE"
        Me.txtYSJE.Size = New System.Drawing.Size(103, 23)
        Me.txtYSJE.TabIndex = 13
        '
        'lblJSWay
        '
        Me.lblJSWay.AutoSize = True
        Me.lblJSWay.Location = New System.Drawing.Point(230, 81)
        Me.lblJSWay.Name = "lblJSWay"
        Me.lblJSWay.Size = New System.Drawing.Size(147, 14)
        Me.lblJSWay.TabIndex = 12
        Me.lblJSWay.Text = "(已付＋提付－中转费)"
        '
        'txtTC
        '
        Me.txtTC.Location = New System.Drawing.Point(105, 76)
        Me.txtTC.Name = "txtTC"
        Me.txtTC.Size = New System.Drawing.Size(119, 23)
        Me.txtTC.TabIndex = 11
        '
        'txtZYF
        '
        Me.txtZYF.Location = New System.Drawing.Point(518, 45)
        Me.txtZYF.Name = "txtZYF"
        Me.txtZYF.Size = New System.Drawing.Size(103, 23)
        Me.txtZYF.TabIndex = 10
        '
        'txtTFYF
        '
        Me.txtTFYF.Location = New System.Drawing.Point(304, 45)
        Me.txtTFYF.Name = "txtTFYF"
        Me.txtTFYF.Size = New System.Drawing.Size(119, 23)
        Me.txtTFYF.TabIndex = 9
        '
        'txtYFYF
        '
        Me.txtYFYF.Location = New System.Drawing.Point(105, 45)
        Me.txtYFYF.Name = "txtYFYF"
        Me.txtYFYF.Size = New System.Drawing.Size(119, 23)
        Me.txtYFYF.TabIndex = 8
        '
        'txtZcdNo
        '
        Me.txtZcdNo.Location = New System.Drawing.Point(304, 16)
        Me.txtZcdNo.Name = "txtZcdNo"
        Me.txtZcdNo.Size = New System.Drawing.Size(119, 23)
        Me.txtZcdNo.TabIndex = 7
        '
        'txtEndLtdName
        '
        Me.txtEndLtdName.Location = New System.Drawing.Point(105, 16)
        Me.txtEndLtdName.Name = "txtEndLtdName"
        Me.txtEndLtdName.Size = New System.Drawing.Size(119, 23)
        Me.txtEndLtdName.TabIndex = 6
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(26, 80)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(77, 14)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "本地提成："
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(449, 49)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(63, 14)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "中转费："
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(230, 49)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 14)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "提付运费："
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(26, 49)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 14)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "已付运费："
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(230, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 14)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "单据编号："
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(26, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 14)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "合作单位："
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(26, 112)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(77, 14)
        Me.Label10.TabIndex = 32
        Me.Label10.Text = "现收金额："
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(231, 112)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(77, 14)
        Me.Label11.TabIndex = 33
        Me.Label11.Text = "垫付金额："
        '
        'txtXSJE
        '
        Me.txtXSJE.Location = New System.Drawing.Point(105, 106)
        Me.txtXSJE.Name = "txtXSJE"
        Me.txtXSJE.Size = New System.Drawing.Size(119, 23)
        Me.txtXSJE.TabIndex = 34
        '
        'txtDFJE
        '
        Me.txtDFJE.Location = New System.Drawing.Point(304, 103)
        Me.txtDFJE.Name = "txtDFJE"
        Me.txtDFJE.Size = New System.Drawing.Size(119, 23)
        Me.txtDFJE.TabIndex = 35
        '
        'frmDHYFJS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(854, 491)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Name = "frmDHYFJS"
        Me.Text = "到达货运费结算"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.dgZYData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbMonthYF As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents cboEndLtd As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btngetData As System.Windows.Forms.Button
    Friend WithEvents dgZYData As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DsumJianshu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgView As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtTruckFee As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnReJS As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtYSJE As System.Windows.Forms.TextBox
    Friend WithEvents lblJSWay As System.Windows.Forms.Label
    Friend WithEvents txtTC As System.Windows.Forms.TextBox
    Friend WithEvents txtZYF As System.Windows.Forms.TextBox
    Friend WithEvents txtTFYF As System.Windows.Forms.TextBox
    Friend WithEvents txtYFYF As System.Windows.Forms.TextBox
    Friend WithEvents txtZcdNo As System.Windows.Forms.TextBox
    Friend WithEvents txtEndLtdName As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GNameAll As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Telephone As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fax As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DYFYF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DTFYF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DDSKYFJE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DDSKSFJE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DDSKYE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DZYF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DDianfu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DXFS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DFWState As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtXSJE As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtDFJE As System.Windows.Forms.TextBox
End Class
