<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmYFMonth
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
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dgView = New System.Windows.Forms.DataGridView()
        Me.GNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DZDTime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DYFYF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DTFYF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DTruckFee = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DZYF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DTC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DYSJE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DYFJE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DJSDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DState = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.Aquamarine
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbMonthYF, Me.tsbClose})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(860, 25)
        Me.ToolStrip1.TabIndex = 3
        '
        'tsbMonthYF
        '
        Me.tsbMonthYF.Name = "tsbMonthYF"
        Me.tsbMonthYF.Size = New System.Drawing.Size(69, 22)
        Me.tsbMonthYF.Text = "运费结清"
        '
        'tsbClose
        '
        Me.tsbClose.Name = "tsbClose"
        Me.tsbClose.Size = New System.Drawing.Size(41, 22)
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
        Me.GroupBox1.Controls.Add(Me.btnSearch)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(0, 25)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(860, 85)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(40, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "合作单位："
        '
        'cboEndLtd
        '
        Me.cboEndLtd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEndLtd.Location = New System.Drawing.Point(118, 17)
        Me.cboEndLtd.Name = "cboEndLtd"
        Me.cboEndLtd.Size = New System.Drawing.Size(170, 22)
        Me.cboEndLtd.TabIndex = 20
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(311, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "单据状态："
        '
        'cboState
        '
        Me.cboState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboState.Location = New System.Drawing.Point(387, 17)
        Me.cboState.Name = "cboState"
        Me.cboState.Size = New System.Drawing.Size(232, 22)
        Me.cboState.TabIndex = 21
        '
        'chkZDTime
        '
        Me.chkZDTime.AutoSize = True
        Me.chkZDTime.Location = New System.Drawing.Point(23, 53)
        Me.chkZDTime.Name = "chkZDTime"
        Me.chkZDTime.TabIndex = 12
        Me.chkZDTime.Text = "结算时间："
        Me.chkZDTime.UseVisualStyleBackColor = True
        '
        'dtptime11
        '
        Me.dtptime11.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtptime11.Location = New System.Drawing.Point(118, 50)
        Me.dtptime11.Name = "dtptime11"
        Me.dtptime11.Size = New System.Drawing.Size(170, 23)
        Me.dtptime11.TabIndex = 14
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(331, 54)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "至："
        '
        'dtptime12
        '
        Me.dtptime12.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtptime12.Location = New System.Drawing.Point(387, 50)
        Me.dtptime12.Name = "dtptime12"
        Me.dtptime12.Size = New System.Drawing.Size(232, 23)
        Me.dtptime12.TabIndex = 15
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
        'dgView
        '
        Me.dgView.AllowUserToAddRows = False
        Me.dgView.AllowUserToDeleteRows = False
        Me.dgView.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.dgView.ColumnHeadersHeight = 25
        Me.dgView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.GNo, Me.DZDTime, Me.DYFYF, Me.DTFYF, Me.DTruckFee, Me.DZYF, Me.DTC, Me.DYSJE, Me.DYFJE, Me.DJSDate, Me.DState})
        Me.dgView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgView.Location = New System.Drawing.Point(0, 110)
        Me.dgView.Name = "dgView"
        Me.dgView.ReadOnly = True
        Me.dgView.RowHeadersWidth = 30
        Me.dgView.RowTemplate.Height = 23
        Me.dgView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgView.Size = New System.Drawing.Size(860, 362)
        Me.dgView.TabIndex = 12
        '
        'GNo
        '
        Me.GNo.HeaderText = "单据编号"
        Me.GNo.Name = "GNo"
        Me.GNo.Width = 150
        '
        'DZDTime
        '
        Me.DZDTime.HeaderText = "制单时间"
        Me.DZDTime.Name = "DZDTime"
        Me.DZDTime.Width = 90
        '
        'DYFYF
        '
        Me.DYFYF.HeaderText = "已付运费"
        Me.DYFYF.Name = "DYFYF"
        Me.DYFYF.Width = 70
        '
        'DTFYF
        '
        Me.DTFYF.HeaderText = "提付运费"
        Me.DTFYF.Name = "DTFYF"
        Me.DTFYF.Width = 70
        '
        'DTruckFee
        '
        Me.DTruckFee.HeaderText = "整车费用"
        Me.DTruckFee.Name = "DTruckFee"
        Me.DTruckFee.Width = 70
        '
        'DZYF
        '
        Me.DZYF.HeaderText = "中转费"
        Me.DZYF.Name = "DZYF"
        Me.DZYF.Width = 70
        '
        'DTC
        '
        Me.DTC.HeaderText = "本地提成"
        Me.DTC.Name = "DTC"
        Me.DTC.Width = 70
        '
        'DYSJE
        '
        Me.DYSJE.HeaderText = "应收金额"
        Me.DYSJE.Name = "DYSJE"
        Me.DYSJE.Width = 70
        '
        'DYFJE
        '
        Me.DYFJE.HeaderText = "应付金额"
        Me.DYFJE.Name = "DYFJE"
        Me.DYFJE.Width = 70
        '
        'DJSDate
        '
        Me.DJSDate.HeaderText = "结算时间"
        Me.DJSDate.Name = "DJSDate"
        Me.DJSDate.Width = 90
        '
        'DState
        '
        Me.DState.HeaderText = "状态"
        Me.DState.Name = "DState"
        Me.DState.Width = 60
        '
        'frmYFMonth
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(860, 472)
        Me.Controls.Add(Me.dgView)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Name = "frmYFMonth"
        Me.Text = "运费月结"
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
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dgView As System.Windows.Forms.DataGridView
    Friend WithEvents GNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DZDTime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DYFYF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DTFYF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DTruckFee As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DZYF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DTC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DYSJE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DYFJE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DJSDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DState As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
