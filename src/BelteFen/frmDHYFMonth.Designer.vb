<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDHYFMonth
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDHYFMonth))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbMonthYF = New System.Windows.Forms.ToolStripButton()
        Me.tsbClose = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cboState = New System.Windows.Forms.ComboBox()
        Me.cboEndLtd = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtptime12 = New System.Windows.Forms.DateTimePicker()
        Me.dtptime11 = New System.Windows.Forms.DateTimePicker()
        Me.chkZDTime = New System.Windows.Forms.CheckBox()
        Me.btnPrint1 = New System.Windows.Forms.Button()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dgView = New System.Windows.Forms.DataGridView()
        Me.GNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DZDTime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DOfficer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DTel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DTruckFee = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Telephone = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DDFJE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DXSJE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fax = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DXLNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DBJF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GNameAll = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DQS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgView, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.ToolStrip1.Size = New System.Drawing.Size(773, 25)
        Me.ToolStrip1.TabIndex = 3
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
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cboState)
        Me.GroupBox1.Controls.Add(Me.cboEndLtd)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.dtptime12)
        Me.GroupBox1.Controls.Add(Me.dtptime11)
        Me.GroupBox1.Controls.Add(Me.chkZDTime)
        Me.GroupBox1.Controls.Add(Me.btnPrint1)
        Me.GroupBox1.Controls.Add(Me.btnSearch)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(0, 25)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(773, 95)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        '
        'cboState
        '
        Me.cboState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboState.FormattingEnabled = True
        Me.cboState.Location = New System.Drawing.Point(387, 17)
        Me.cboState.Name = "cboState"
        Me.cboState.Size = New System.Drawing.Size(232, 22)
        Me.cboState.TabIndex = 21
        '
        'cboEndLtd
        '
        Me.cboEndLtd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEndLtd.FormattingEnabled = True
        Me.cboEndLtd.Location = New System.Drawing.Point(118, 17)
        Me.cboEndLtd.Name = "cboEndLtd"
        Me.cboEndLtd.Size = New System.Drawing.Size(170, 22)
        Me.cboEndLtd.TabIndex = 20
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(331, 54)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 14)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "至："
        '
        'dtptime12
        '
        Me.dtptime12.Location = New System.Drawing.Point(387, 50)
        Me.dtptime12.Name = "dtptime12"
        Me.dtptime12.Size = New System.Drawing.Size(232, 23)
        Me.dtptime12.TabIndex = 15
        '
        'dtptime11
        '
        Me.dtptime11.Location = New System.Drawing.Point(118, 50)
        Me.dtptime11.Name = "dtptime11"
        Me.dtptime11.Size = New System.Drawing.Size(170, 23)
        Me.dtptime11.TabIndex = 14
        '
        'chkZDTime
        '
        Me.chkZDTime.AutoSize = True
        Me.chkZDTime.Location = New System.Drawing.Point(23, 53)
        Me.chkZDTime.Name = "chkZDTime"
        Me.chkZDTime.Size = New System.Drawing.Size(96, 18)
        Me.chkZDTime.TabIndex = 12
        Me.chkZDTime.Text = "结算时间："
        Me.chkZDTime.UseVisualStyleBackColor = True
        '
        'btnPrint1
        '
        Me.btnPrint1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnPrint1.Location = New System.Drawing.Point(669, 49)
        Me.btnPrint1.Name = "btnPrint1"
        Me.btnPrint1.Size = New System.Drawing.Size(91, 36)
        Me.btnPrint1.TabIndex = 11
        Me.btnPrint1.Text = "打印"
        Me.btnPrint1.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSearch.Location = New System.Drawing.Point(669, 14)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(91, 33)
        Me.btnSearch.TabIndex = 10
        Me.btnSearch.Text = "查询"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(311, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 14)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "单据状态："
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(40, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 14)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "合作单位："
        '
        'dgView
        '
        Me.dgView.AllowUserToAddRows = False
        Me.dgView.AllowUserToDeleteRows = False
        Me.dgView.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgView.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.dgView.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgView.ColumnHeadersHeight = 25
        Me.dgView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.GNo, Me.DZDTime, Me.DOfficer, Me.DTel, Me.DTruckFee, Me.Telephone, Me.DDFJE, Me.DXSJE, Me.Fax, Me.DXLNo, Me.DBJF, Me.GNameAll, Me.DQS})
        Me.dgView.Location = New System.Drawing.Point(0, 126)
        Me.dgView.Name = "dgView"
        Me.dgView.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle2.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgView.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgView.RowHeadersWidth = 30
        Me.dgView.RowTemplate.Height = 23
        Me.dgView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgView.Size = New System.Drawing.Size(773, 345)
        Me.dgView.TabIndex = 12
        '
        'GNo
        '
        Me.GNo.HeaderText = "单据编号"
        Me.GNo.Name = "GNo"
        Me.GNo.ReadOnly = True
        Me.GNo.Width = 150
        '
        'DZDTime
        '
        Me.DZDTime.HeaderText = "制单时间"
        Me.DZDTime.Name = "DZDTime"
        Me.DZDTime.ReadOnly = True
        Me.DZDTime.Width = 80
        '
        'DOfficer
        '
        Me.DOfficer.HeaderText = "已付运费"
        Me.DOfficer.Name = "DOfficer"
        Me.DOfficer.ReadOnly = True
        Me.DOfficer.Width = 70
        '
        'DTel
        '
        Me.DTel.HeaderText = "提付运费"
        Me.DTel.Name = "DTel"
        Me.DTel.ReadOnly = True
        Me.DTel.Width = 70
        '
        'DTruckFee
        '
        Me.DTruckFee.HeaderText = "整车费用"
        Me.DTruckFee.Name = "DTruckFee"
        Me.DTruckFee.ReadOnly = True
        Me.DTruckFee.Width = 70
        '
        'Telephone
        '
        Me.Telephone.DataPropertyName = "Telephone"
        Me.Telephone.HeaderText = "转运费"
        Me.Telephone.Name = "Telephone"
        Me.Telephone.ReadOnly = True
        Me.Telephone.Width = 70
        '
        'DDFJE
        '
        Me.DDFJE.HeaderText = "垫付金额"
        Me.DDFJE.Name = "DDFJE"
        Me.DDFJE.ReadOnly = True
        Me.DDFJE.Width = 70
        '
        'DXSJE
        '
        Me.DXSJE.HeaderText = "现收金额"
        Me.DXSJE.Name = "DXSJE"
        Me.DXSJE.ReadOnly = True
        Me.DXSJE.Width = 70
        '
        'Fax
        '
        Me.Fax.HeaderText = "本地提成"
        Me.Fax.Name = "Fax"
        Me.Fax.ReadOnly = True
        Me.Fax.Width = 70
        '
        'DXLNo
        '
        Me.DXLNo.HeaderText = "应收金额"
        Me.DXLNo.Name = "DXLNo"
        Me.DXLNo.ReadOnly = True
        Me.DXLNo.Width = 70
        '
        'DBJF
        '
        Me.DBJF.HeaderText = "应付金额"
        Me.DBJF.Name = "DBJF"
        Me.DBJF.ReadOnly = True
        Me.DBJF.Width = 70
        '
        'GNameAll
        '
        Me.GNameAll.HeaderText = "结算时间"
        Me.GNameAll.Name = "GNameAll"
        Me.GNameAll.ReadOnly = True
        Me.GNameAll.Width = 80
        '
        'DQS
        '
        Me.DQS.HeaderText = "状态"
        Me.DQS.Name = "DQS"
        Me.DQS.ReadOnly = True
        Me.DQS.Width = 40
        '
        'frmDHYFMonth
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(773, 472)
        Me.Controls.Add(Me.dgView)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Name = "frmDHYFMonth"
        Me.Text = "到达货运费月结"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbMonthYF As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cboState As System.Windows.Forms.ComboBox
    Friend WithEvents cboEndLtd As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtptime12 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtptime11 As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkZDTime As System.Windows.Forms.CheckBox
    Friend WithEvents btnPrint1 As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dgView As System.Windows.Forms.DataGridView
    Friend WithEvents GNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DZDTime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DOfficer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DTel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DTruckFee As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Telephone As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DDFJE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DXSJE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fax As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DXLNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DBJF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GNameAll As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DQS As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
