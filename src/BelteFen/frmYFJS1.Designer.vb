<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmYFJS1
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
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbClose = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboEndLtd = New System.Windows.Forms.ComboBox()
        Me.btngetData = New System.Windows.Forms.Button()
        Me.dgZYData = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DZcdNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgView = New System.Windows.Forms.DataGridView()
        Me.GNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GLNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GAttachID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DShouli = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DDZText = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DshUnitName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DYFYF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DYFWay = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DTFYF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DZYL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DZYF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DNote = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtEndLtdName = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtZcdNo = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtTruckFee = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtYFYF = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtTFYF = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtZYF = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtTC = New System.Windows.Forms.TextBox()
        Me.lblJSWay = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtYSJE = New System.Windows.Forms.TextBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.dgZYData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cboEndLtd)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btngetData)
        Me.SplitContainer1.Panel1.Controls.Add(Me.dgZYData)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.dgView)
        Me.SplitContainer1.Panel2.Controls.Add(Me.GroupBox1)
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 25)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Size = New System.Drawing.Size(921, 520)
        Me.SplitContainer1.SplitterDistance = 234
        Me.SplitContainer1.TabIndex = 1
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.Aquamarine
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbClose})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(921, 25)
        Me.ToolStrip1.TabIndex = 0
        '
        'tsbClose
        '
        Me.tsbClose.Name = "tsbClose"
        Me.tsbClose.Size = New System.Drawing.Size(41, 22)
        Me.tsbClose.Text = "关闭"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "合作单位："
        '
        'cboEndLtd
        '
        Me.cboEndLtd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEndLtd.Location = New System.Drawing.Point(95, 13)
        Me.cboEndLtd.Name = "cboEndLtd"
        Me.cboEndLtd.Size = New System.Drawing.Size(133, 22)
        Me.cboEndLtd.TabIndex = 1
        '
        'btngetData
        '
        Me.btngetData.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btngetData.Location = New System.Drawing.Point(67, 48)
        Me.btngetData.Name = "btngetData"
        Me.btngetData.Size = New System.Drawing.Size(110, 36)
        Me.btngetData.TabIndex = 2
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
        Me.dgZYData.ColumnHeadersHeight = 25
        Me.dgZYData.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DZcdNo})
        Me.dgZYData.Location = New System.Drawing.Point(3, 95)
        Me.dgZYData.Name = "dgZYData"
        Me.dgZYData.ReadOnly = True
        Me.dgZYData.RowHeadersWidth = 30
        Me.dgZYData.RowTemplate.Height = 23
        Me.dgZYData.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgZYData.Size = New System.Drawing.Size(226, 420)
        Me.dgZYData.TabIndex = 3
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "状态"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 60
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "日期"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 80
        '
        'DZcdNo
        '
        Me.DZcdNo.HeaderText = "单号"
        Me.DZcdNo.Name = "DZcdNo"
        Me.DZcdNo.Width = 120
        '
        'dgView
        '
        Me.dgView.AllowUserToAddRows = False
        Me.dgView.AllowUserToDeleteRows = False
        Me.dgView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgView.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.dgView.ColumnHeadersHeight = 25
        Me.dgView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.GNo, Me.GLNo, Me.GAttachID, Me.DShouli, Me.DDZText, Me.DshUnitName, Me.DYFYF, Me.DYFWay, Me.DTFYF, Me.DZYL, Me.DZYF, Me.DNote})
        Me.dgView.Location = New System.Drawing.Point(0, 155)
        Me.dgView.Name = "dgView"
        Me.dgView.ReadOnly = True
        Me.dgView.RowHeadersWidth = 30
        Me.dgView.RowTemplate.Height = 23
        Me.dgView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgView.Size = New System.Drawing.Size(683, 360)
        Me.dgView.TabIndex = 1
        '
        'GNo
        '
        Me.GNo.HeaderText = "运单号"
        Me.GNo.Name = "GNo"
        Me.GNo.Width = 100
        '
        'GLNo
        '
        Me.GLNo.HeaderText = "序号"
        Me.GLNo.Name = "GLNo"
        Me.GLNo.Width = 40
        '
        'GAttachID
        '
        Me.GAttachID.HeaderText = "附件号"
        Me.GAttachID.Name = "GAttachID"
        Me.GAttachID.Width = 80
        '
        'DShouli
        '
        Me.DShouli.HeaderText = "受理日期"
        Me.DShouli.Name = "DShouli"
        Me.DShouli.Width = 80
        '
        'DDZText
        '
        Me.DDZText.HeaderText = "到达地点"
        Me.DDZText.Name = "DDZText"
        Me.DDZText.Width = 70
        '
        'DshUnitName
        '
        Me.DshUnitName.HeaderText = "收货单位"
        Me.DshUnitName.Name = "DshUnitName"
        Me.DshUnitName.Width = 80
        '
        'DYFYF
        '
        Me.DYFYF.HeaderText = "已付运费"
        Me.DYFYF.Name = "DYFYF"
        Me.DYFYF.Width = 70
        '
        'DYFWay
        '
        Me.DYFWay.HeaderText = "付款方式"
        Me.DYFWay.Name = "DYFWay"
        Me.DYFWay.Width = 70
        '
        'DTFYF
        '
        Me.DTFYF.HeaderText = "提付运费"
        Me.DTFYF.Name = "DTFYF"
        Me.DTFYF.Width = 70
        '
        'DZYL
        '
        Me.DZYL.HeaderText = "转运比率(%)"
        Me.DZYL.Name = "DZYL"
        Me.DZYL.Width = 80
        '
        'DZYF
        '
        Me.DZYF.HeaderText = "中转费"
        Me.DZYF.Name = "DZYF"
        Me.DZYF.Width = 60
        '
        'DNote
        '
        Me.DNote.HeaderText = "备注"
        Me.DNote.Name = "DNote"
        Me.DNote.Width = 120
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtEndLtdName)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtZcdNo)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtTruckFee)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtYFYF)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtTFYF)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtZYF)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtTC)
        Me.GroupBox1.Controls.Add(Me.lblJSWay)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtYSJE)
        Me.GroupBox1.Controls.Add(Me.btnSave)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(683, 149)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(26, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "合作单位："
        '
        'txtEndLtdName
        '
        Me.txtEndLtdName.Location = New System.Drawing.Point(105, 16)
        Me.txtEndLtdName.Name = "txtEndLtdName"
        Me.txtEndLtdName.Size = New System.Drawing.Size(119, 23)
        Me.txtEndLtdName.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(230, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "单据编号："
        '
        'txtZcdNo
        '
        Me.txtZcdNo.Location = New System.Drawing.Point(304, 16)
        Me.txtZcdNo.Name = "txtZcdNo"
        Me.txtZcdNo.Size = New System.Drawing.Size(119, 23)
        Me.txtZcdNo.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(435, 21)
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "整车费用："
        '
        'txtTruckFee
        '
        Me.txtTruckFee.Location = New System.Drawing.Point(518, 16)
        Me.txtTruckFee.Name = "txtTruckFee"
        Me.txtTruckFee.Size = New System.Drawing.Size(103, 23)
        Me.txtTruckFee.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(26, 49)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "已付运费："
        '
        'txtYFYF
        '
        Me.txtYFYF.Location = New System.Drawing.Point(105, 45)
        Me.txtYFYF.Name = "txtYFYF"
        Me.txtYFYF.Size = New System.Drawing.Size(119, 23)
        Me.txtYFYF.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(230, 49)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "提付运费："
        '
        'txtTFYF
        '
        Me.txtTFYF.Location = New System.Drawing.Point(304, 45)
        Me.txtTFYF.Name = "txtTFYF"
        Me.txtTFYF.Size = New System.Drawing.Size(119, 23)
        Me.txtTFYF.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(421, 49)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "协议中转费："
        '
        'txtZYF
        '
        Me.txtZYF.Location = New System.Drawing.Point(518, 45)
        Me.txtZYF.Name = "txtZYF"
        Me.txtZYF.Size = New System.Drawing.Size(103, 23)
        Me.txtZYF.TabIndex = 11
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(26, 80)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "本地提成："
        '
        'txtTC
        '
        Me.txtTC.Location = New System.Drawing.Point(105, 76)
        Me.txtTC.Name = "txtTC"
        Me.txtTC.Size = New System.Drawing.Size(119, 23)
        Me.txtTC.TabIndex = 13
        '
        'lblJSWay
        '
        Me.lblJSWay.AutoSize = True
        Me.lblJSWay.Location = New System.Drawing.Point(230, 81)
        Me.lblJSWay.Name = "lblJSWay"
        Me.lblJSWay.TabIndex = 14
        Me.lblJSWay.Text = "(已付+提付-车费-协议中转费)"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(435, 80)
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "应收金额："
        '
        'txtYSJE
        '
        Me.txtYSJE.Location = New System.Drawing.Point(518, 74)
        Me.txtYSJE.Name = "txtYSJE"
        Me.txtYSJE.Size = New System.Drawing.Size(103, 23)
        Me.txtYSJE.TabIndex = 16
        '
        'btnSave
        '
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSave.Location = New System.Drawing.Point(218, 107)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(110, 36)
        Me.btnSave.TabIndex = 17
        Me.btnSave.Text = "保存计算结果"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'frmYFJS1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(921, 545)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Name = "frmYFJS1"
        Me.Text = "运费结算-按协议结算"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.dgZYData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboEndLtd As System.Windows.Forms.ComboBox
    Friend WithEvents btngetData As System.Windows.Forms.Button
    Friend WithEvents dgZYData As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DZcdNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgView As System.Windows.Forms.DataGridView
    Friend WithEvents GNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GLNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GAttachID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DShouli As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DDZText As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DshUnitName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DYFYF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DYFWay As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DTFYF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DZYL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DZYF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DNote As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtEndLtdName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtZcdNo As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtTruckFee As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtYFYF As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtTFYF As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtZYF As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtTC As System.Windows.Forms.TextBox
    Friend WithEvents lblJSWay As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtYSJE As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
End Class
