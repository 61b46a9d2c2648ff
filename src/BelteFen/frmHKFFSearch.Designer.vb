<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHKFFSearch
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
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.dtptime1 = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.dtptime2 = New System.Windows.Forms.DateTimePicker
        Me.btnSearch = New System.Windows.Forms.Button
        Me.dgView = New System.Windows.Forms.DataGridView
        Me.GNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DLKRen = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DZJHM = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DPiaoshu = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DDSHK = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DDSYF = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DKFYF = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DFee = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DYFJE = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DUserNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DNote = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.Aquamarine
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbClose})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(874, 25)
        Me.ToolStrip1.TabIndex = 0
        '
        'tsbClose
        '
        Me.tsbClose.Name = "tsbClose"
        Me.tsbClose.Size = New System.Drawing.Size(39, 22)
        Me.tsbClose.Text = "关闭"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.dtptime1)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.dtptime2)
        Me.GroupBox1.Controls.Add(Me.btnSearch)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(0, 25)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(874, 60)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(23, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 14)
        Me.Label2.Text = "发放日期："
        '
        'dtptime1
        '
        Me.dtptime1.Location = New System.Drawing.Point(106, 21)
        Me.dtptime1.Name = "dtptime1"
        Me.dtptime1.Size = New System.Drawing.Size(232, 23)
        Me.dtptime1.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(348, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 14)
        Me.Label1.Text = "至："
        '
        'dtptime2
        '
        Me.dtptime2.Location = New System.Drawing.Point(388, 21)
        Me.dtptime2.Name = "dtptime2"
        Me.dtptime2.Size = New System.Drawing.Size(232, 23)
        Me.dtptime2.TabIndex = 3
        '
        'btnSearch
        '
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSearch.Location = New System.Drawing.Point(640, 15)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(91, 33)
        Me.btnSearch.TabIndex = 4
        Me.btnSearch.Text = "查询"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'dgView
        '
        Me.dgView.AllowUserToAddRows = False
        Me.dgView.AllowUserToDeleteRows = False
        Me.dgView.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.dgView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.GNo, Me.DDate, Me.DLKRen, Me.DZJHM, Me.DPiaoshu, Me.DDSHK, Me.DDSYF, Me.DKFYF, Me.DFee, Me.DYFJE, Me.DUserNo, Me.DNote})
        Me.dgView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgView.Name = "dgView"
        Me.dgView.ReadOnly = True
        Me.dgView.RowHeadersWidth = 30
        Me.dgView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgView.TabIndex = 5
        '
        'GNo
        '
        Me.GNo.HeaderText = "单据编号"
        Me.GNo.Name = "GNo"
        Me.GNo.Width = 120
        '
        'DDate
        '
        Me.DDate.HeaderText = "发放日期"
        Me.DDate.Name = "DDate"
        Me.DDate.Width = 80
        '
        'DLKRen
        '
        Me.DLKRen.HeaderText = "领款人"
        Me.DLKRen.Name = "DLKRen"
        Me.DLKRen.Width = 90
        '
        'DZJHM
        '
        Me.DZJHM.HeaderText = "证件号码"
        Me.DZJHM.Name = "DZJHM"
        Me.DZJHM.Width = 120
        '
        'DPiaoshu
        '
        Me.DPiaoshu.HeaderText = "票数"
        Me.DPiaoshu.Name = "DPiaoshu"
        Me.DPiaoshu.Width = 50
        '
        'DDSHK
        '
        Me.DDSHK.HeaderText = "代收货款"
        Me.DDSHK.Name = "DDSHK"
        Me.DDSHK.Width = 80
        '
        'DDSYF
        '
        Me.DDSYF.HeaderText = "代收运费"
        Me.DDSYF.Name = "DDSYF"
        Me.DDSYF.Width = 70
        '
        'DKFYF
        '
        Me.DKFYF.HeaderText = "扣付运费"
        Me.DKFYF.Name = "DKFYF"
        Me.DKFYF.Width = 70
        '
        'DFee
        '
        Me.DFee.HeaderText = "手续费"
        Me.DFee.Name = "DFee"
        Me.DFee.Width = 60
        '
        'DYFJE
        '
        Me.DYFJE.HeaderText = "应付金额"
        Me.DYFJE.Name = "DYFJE"
        Me.DYFJE.Width = 80
        '
        'DUserNo
        '
        Me.DUserNo.HeaderText = "操作员"
        Me.DUserNo.Name = "DUserNo"
        Me.DUserNo.Width = 60
        '
        'DNote
        '
        Me.DNote.HeaderText = "其他说明"
        Me.DNote.Name = "DNote"
        Me.DNote.Width = 150
        '
        'frmHKFFSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(874, 472)
        Me.Controls.Add(Me.dgView)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Name = "frmHKFFSearch"
        Me.Text = "代收款转帐记录查询"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtptime1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtptime2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents dgView As System.Windows.Forms.DataGridView
    Friend WithEvents GNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DLKRen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DZJHM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DPiaoshu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DDSHK As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DDSYF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DKFYF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DFee As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DYFJE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DUserNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DNote As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
