<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHKFFBank
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHKFFBank))
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.tsbZZManage = New System.Windows.Forms.ToolStripButton
        Me.tsbHKFFSearch = New System.Windows.Forms.ToolStripButton
        Me.tsbNoZZYD = New System.Windows.Forms.ToolStripButton
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblNo = New System.Windows.Forms.Label
        Me.cboGuests = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtDay = New System.Windows.Forms.TextBox
        Me.txtMonth = New System.Windows.Forms.TextBox
        Me.txtYear = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.lblYFJE = New System.Windows.Forms.Label
        Me.txtdsFee = New System.Windows.Forms.TextBox
        Me.txtKFYF = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.btnAppend = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.txtYFJE = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtNote = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtDSHK = New System.Windows.Forms.TextBox
        Me.txtDSYF = New System.Windows.Forms.TextBox
        Me.txtPiaoshu = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.dgView = New System.Windows.Forms.DataGridView
        Me.Dsek = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.GNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DSourceName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GNameAll = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DShoutime = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DDZText = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DtyUnit = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DYFYF = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DTFYF = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DDSHK = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DDSYF = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DKFYF = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DFee = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DUserNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.Aquamarine
        Me.ToolStrip1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbZZManage, Me.tsbHKFFSearch, Me.tsbNoZZYD, Me.tsbClose})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(874, 25)
        Me.ToolStrip1.TabIndex = 5
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsbZZManage
        '
        Me.tsbZZManage.Image = CType(resources.GetObject("tsbZZManage.Image"), System.Drawing.Image)
        Me.tsbZZManage.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbZZManage.Name = "tsbZZManage"
        Me.tsbZZManage.Size = New System.Drawing.Size(111, 22)
        Me.tsbZZManage.Text = "转账清单管理"
        '
        'tsbHKFFSearch
        '
        Me.tsbHKFFSearch.Image = CType(resources.GetObject("tsbHKFFSearch.Image"), System.Drawing.Image)
        Me.tsbHKFFSearch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbHKFFSearch.Name = "tsbHKFFSearch"
        Me.tsbHKFFSearch.Size = New System.Drawing.Size(111, 22)
        Me.tsbHKFFSearch.Text = "转帐记录查询"
        '
        'tsbNoZZYD
        '
        Me.tsbNoZZYD.Image = CType(resources.GetObject("tsbNoZZYD.Image"), System.Drawing.Image)
        Me.tsbNoZZYD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNoZZYD.Name = "tsbNoZZYD"
        Me.tsbNoZZYD.Size = New System.Drawing.Size(125, 22)
        Me.tsbNoZZYD.Text = "未转帐清单查询"
        '
        'tsbClose
        '
        Me.tsbClose.Image = CType(resources.GetObject("tsbClose.Image"), System.Drawing.Image)
        Me.tsbClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbClose.Name = "tsbClose"
        Me.tsbClose.Size = New System.Drawing.Size(55, 22)
        Me.tsbClose.Text = "关闭"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblNo)
        Me.GroupBox1.Controls.Add(Me.cboGuests)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.txtDay)
        Me.GroupBox1.Controls.Add(Me.txtMonth)
        Me.GroupBox1.Controls.Add(Me.txtYear)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.lblYFJE)
        Me.GroupBox1.Controls.Add(Me.txtdsFee)
        Me.GroupBox1.Controls.Add(Me.txtKFYF)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.btnAppend)
        Me.GroupBox1.Controls.Add(Me.btnOK)
        Me.GroupBox1.Controls.Add(Me.txtYFJE)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtNote)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtDSHK)
        Me.GroupBox1.Controls.Add(Me.txtDSYF)
        Me.GroupBox1.Controls.Add(Me.txtPiaoshu)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(0, 25)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(874, 199)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        '
        'lblNo
        '
        Me.lblNo.AutoSize = True
        Me.lblNo.Location = New System.Drawing.Point(328, 26)
        Me.lblNo.Name = "lblNo"
        Me.lblNo.Size = New System.Drawing.Size(84, 14)
        Me.lblNo.TabIndex = 3
        Me.lblNo.Text = "00001-00002"
        '
        'cboGuests
        '
        Me.cboGuests.FormattingEnabled = True
        Me.cboGuests.Location = New System.Drawing.Point(105, 21)
        Me.cboGuests.Name = "cboGuests"
        Me.cboGuests.Size = New System.Drawing.Size(121, 22)
        Me.cboGuests.TabIndex = 59
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(23, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 14)
        Me.Label1.TabIndex = 58
        Me.Label1.Text = "客户名称："
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(764, 26)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(21, 14)
        Me.Label27.TabIndex = 57
        Me.Label27.Text = "日"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(695, 26)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(21, 14)
        Me.Label26.TabIndex = 56
        Me.Label26.Text = "月"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(628, 26)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(21, 14)
        Me.Label25.TabIndex = 55
        Me.Label25.Text = "年"
        '
        'txtDay
        '
        Me.txtDay.Location = New System.Drawing.Point(722, 21)
        Me.txtDay.Name = "txtDay"
        Me.txtDay.Size = New System.Drawing.Size(34, 23)
        Me.txtDay.TabIndex = 53
        Me.txtDay.TabStop = False
        '
        'txtMonth
        '
        Me.txtMonth.Location = New System.Drawing.Point(658, 23)
        Me.txtMonth.Name = "txtMonth"
        Me.txtMonth.Size = New System.Drawing.Size(31, 23)
        Me.txtMonth.TabIndex = 52
        Me.txtMonth.TabStop = False
        '
        'txtYear
        '
        Me.txtYear.Location = New System.Drawing.Point(569, 21)
        Me.txtYear.Name = "txtYear"
        Me.txtYear.Size = New System.Drawing.Size(51, 23)
        Me.txtYear.TabIndex = 51
        Me.txtYear.TabStop = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(487, 26)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(77, 14)
        Me.Label24.TabIndex = 54
        Me.Label24.Text = "提款日期："
        '
        'lblYFJE
        '
        Me.lblYFJE.Font = New System.Drawing.Font("宋体", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblYFJE.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblYFJE.Location = New System.Drawing.Point(623, 75)
        Me.lblYFJE.Name = "lblYFJE"
        Me.lblYFJE.Size = New System.Drawing.Size(242, 82)
        Me.lblYFJE.TabIndex = 50
        Me.lblYFJE.Text = "123456.0"
        '
        'txtdsFee
        '
        Me.txtdsFee.Location = New System.Drawing.Point(301, 86)
        Me.txtdsFee.Name = "txtdsFee"
        Me.txtdsFee.Size = New System.Drawing.Size(119, 23)
        Me.txtdsFee.TabIndex = 49
        Me.txtdsFee.TabStop = False
        '
        'txtKFYF
        '
        Me.txtKFYF.Location = New System.Drawing.Point(106, 84)
        Me.txtKFYF.Name = "txtKFYF"
        Me.txtKFYF.Size = New System.Drawing.Size(105, 23)
        Me.txtKFYF.TabIndex = 48
        Me.txtKFYF.TabStop = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(232, 91)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(63, 14)
        Me.Label10.TabIndex = 47
        Me.Label10.Text = "手续费："
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(23, 91)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(77, 14)
        Me.Label9.TabIndex = 46
        Me.Label9.Text = "扣付运费："
        '
        'btnAppend
        '
        Me.btnAppend.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAppend.Location = New System.Drawing.Point(363, 146)
        Me.btnAppend.Name = "btnAppend"
        Me.btnAppend.Size = New System.Drawing.Size(104, 38)
        Me.btnAppend.TabIndex = 4
        Me.btnAppend.Text = "重新制单"
        Me.btnAppend.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnOK.Location = New System.Drawing.Point(254, 146)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(93, 38)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "保存清单"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'txtYFJE
        '
        Me.txtYFJE.Location = New System.Drawing.Point(509, 86)
        Me.txtYFJE.Name = "txtYFJE"
        Me.txtYFJE.Size = New System.Drawing.Size(103, 23)
        Me.txtYFJE.TabIndex = 29
        Me.txtYFJE.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(426, 91)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 14)
        Me.Label3.TabIndex = 28
        Me.Label3.Text = "应付金额："
        '
        'txtNote
        '
        Me.txtNote.Location = New System.Drawing.Point(106, 115)
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Size = New System.Drawing.Size(506, 23)
        Me.txtNote.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(23, 119)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(77, 14)
        Me.Label8.TabIndex = 26
        Me.Label8.Text = "其他说明："
        '
        'txtDSHK
        '
        Me.txtDSHK.Location = New System.Drawing.Point(302, 54)
        Me.txtDSHK.Name = "txtDSHK"
        Me.txtDSHK.Size = New System.Drawing.Size(118, 23)
        Me.txtDSHK.TabIndex = 25
        Me.txtDSHK.TabStop = False
        '
        'txtDSYF
        '
        Me.txtDSYF.Location = New System.Drawing.Point(509, 55)
        Me.txtDSYF.Name = "txtDSYF"
        Me.txtDSYF.Size = New System.Drawing.Size(103, 23)
        Me.txtDSYF.TabIndex = 24
        Me.txtDSYF.TabStop = False
        '
        'txtPiaoshu
        '
        Me.txtPiaoshu.Location = New System.Drawing.Point(106, 52)
        Me.txtPiaoshu.Name = "txtPiaoshu"
        Me.txtPiaoshu.Size = New System.Drawing.Size(105, 23)
        Me.txtPiaoshu.TabIndex = 23
        Me.txtPiaoshu.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(219, 57)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(77, 14)
        Me.Label7.TabIndex = 22
        Me.Label7.Text = "代收货款："
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(426, 61)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(77, 14)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "代收运费："
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(23, 55)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 14)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "合计票数："
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(251, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 14)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "单据编号："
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
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle19.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle19
        Me.dgView.ColumnHeadersHeight = 25
        Me.dgView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Dsek, Me.GNo, Me.DSourceName, Me.GNameAll, Me.DShoutime, Me.DDZText, Me.DtyUnit, Me.DYFYF, Me.DTFYF, Me.DDSHK, Me.DDSYF, Me.DKFYF, Me.DFee, Me.DUserNo})
        Me.dgView.Location = New System.Drawing.Point(0, 230)
        Me.dgView.Name = "dgView"
        Me.dgView.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle20.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgView.RowHeadersDefaultCellStyle = DataGridViewCellStyle20
        Me.dgView.RowHeadersWidth = 30
        Me.dgView.RowTemplate.Height = 23
        Me.dgView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgView.Size = New System.Drawing.Size(874, 243)
        Me.dgView.TabIndex = 30
        '
        'Dsek
        '
        Me.Dsek.HeaderText = "选择"
        Me.Dsek.Name = "Dsek"
        Me.Dsek.Width = 40
        '
        'GNo
        '
        Me.GNo.HeaderText = "运单号"
        Me.GNo.Name = "GNo"
        Me.GNo.ReadOnly = True
        '
        'DSourceName
        '
        Me.DSourceName.HeaderText = "序号"
        Me.DSourceName.Name = "DSourceName"
        Me.DSourceName.ReadOnly = True
        Me.DSourceName.Width = 40
        '
        'GNameAll
        '
        Me.GNameAll.HeaderText = "附件号"
        Me.GNameAll.Name = "GNameAll"
        Me.GNameAll.ReadOnly = True
        Me.GNameAll.Width = 80
        '
        'DShoutime
        '
        Me.DShoutime.HeaderText = "受理日期"
        Me.DShoutime.Name = "DShoutime"
        Me.DShoutime.ReadOnly = True
        Me.DShoutime.Width = 80
        '
        'DDZText
        '
        Me.DDZText.HeaderText = "到达城市"
        Me.DDZText.Name = "DDZText"
        Me.DDZText.ReadOnly = True
        Me.DDZText.Width = 70
        '
        'DtyUnit
        '
        Me.DtyUnit.HeaderText = "发货单位"
        Me.DtyUnit.Name = "DtyUnit"
        Me.DtyUnit.ReadOnly = True
        Me.DtyUnit.Width = 70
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
        '
        'DDSHK
        '
        Me.DDSHK.HeaderText = "代收货款"
        Me.DDSHK.Name = "DDSHK"
        Me.DDSHK.ReadOnly = True
        Me.DDSHK.Width = 80
        '
        'DDSYF
        '
        Me.DDSYF.HeaderText = "代收运费"
        Me.DDSYF.Name = "DDSYF"
        Me.DDSYF.ReadOnly = True
        Me.DDSYF.Width = 70
        '
        'DKFYF
        '
        Me.DKFYF.HeaderText = "扣付运费"
        Me.DKFYF.Name = "DKFYF"
        Me.DKFYF.ReadOnly = True
        Me.DKFYF.Width = 70
        '
        'DFee
        '
        Me.DFee.HeaderText = "手续费"
        Me.DFee.Name = "DFee"
        Me.DFee.ReadOnly = True
        Me.DFee.Width = 60
        '
        'DUserNo
        '
        Me.DUserNo.HeaderText = "应付金额"
        Me.DUserNo.Name = "DUserNo"
        Me.DUserNo.ReadOnly = True
        Me.DUserNo.Width = 80
        '
        'frmHKFFBank
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(874, 472)
        Me.Controls.Add(Me.dgView)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Name = "frmHKFFBank"
        Me.Text = "代收款银行转帐"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbHKFFSearch As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtDay As System.Windows.Forms.TextBox
    Friend WithEvents txtMonth As System.Windows.Forms.TextBox
    Friend WithEvents txtYear As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents lblYFJE As System.Windows.Forms.Label
    Friend WithEvents btnAppend As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents txtNote As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtDSHK As System.Windows.Forms.TextBox
    Friend WithEvents txtDSYF As System.Windows.Forms.TextBox
    Friend WithEvents txtPiaoshu As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblNo As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboGuests As System.Windows.Forms.ComboBox
    Friend WithEvents dgView As System.Windows.Forms.DataGridView
    Friend WithEvents tsbNoZZYD As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtdsFee As System.Windows.Forms.TextBox
    Friend WithEvents txtKFYF As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtYFJE As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tsbZZManage As System.Windows.Forms.ToolStripButton
    Friend WithEvents Dsek As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents GNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DSourceName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GNameAll As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DShoutime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DDZText As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DtyUnit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DYFYF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DTFYF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DDSHK As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DDSYF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DKFYF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DFee As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DUserNo As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
