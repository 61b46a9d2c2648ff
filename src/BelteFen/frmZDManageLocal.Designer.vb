<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmZDManageLocal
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
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.tsbZcdView = New System.Windows.Forms.ToolStripButton
        Me.tsbAppendYD = New System.Windows.Forms.ToolStripButton
        Me.tsbPrintZcd = New System.Windows.Forms.ToolStripButton
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.dtpStart = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.dtpEnd = New System.Windows.Forms.DateTimePicker
        Me.btnSearch = New System.Windows.Forms.Button
        Me.dgView = New System.Windows.Forms.DataGridView
        Me.dgYD = New System.Windows.Forms.DataGridView
        Me.ZNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ZTime = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ZEndLtd = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ZTruck = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ZCYRen = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ZFee = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ZPiaoshu = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ZJianshu = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ZYFYF = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ZTFYF = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ZDSYF = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ZDSHK = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ZZSF = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ZBJF = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.YNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.YAttachID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.YShouli = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.YDaozhan = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.YtyUnit = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.YtyTel = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.YshUnit = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.YshTel = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.YGName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.YJianshu = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.YYFYF = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.YYFWay = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.YTFYF = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.YDSYF = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.YDSHK = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.YZSF = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.YBJF = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.YNote = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgYD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbZcdView, Me.tsbAppendYD, Me.tsbPrintZcd, Me.tsbClose})
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.TabIndex = 3
        '
        'tsbZcdView
        '
        Me.tsbZcdView.Name = "tsbZcdView"
        Me.tsbZcdView.Text = "查看运单"
        '
        'tsbAppendYD
        '
        Me.tsbAppendYD.Name = "tsbAppendYD"
        Me.tsbAppendYD.Text = "追加运单"
        '
        'tsbPrintZcd
        '
        Me.tsbPrintZcd.Name = "tsbPrintZcd"
        Me.tsbPrintZcd.Text = "打印清单"
        '
        'tsbClose
        '
        Me.tsbClose.Name = "tsbClose"
        Me.tsbClose.Text = "关闭"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.dtpStart)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.dtpEnd)
        Me.GroupBox1.Controls.Add(Me.btnSearch)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(900, 56)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "发车日期："
        '
        'dtpStart
        '
        Me.dtpStart.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpStart.Location = New System.Drawing.Point(90, 20)
        Me.dtpStart.Name = "dtpStart"
        Me.dtpStart.Size = New System.Drawing.Size(120, 23)
        Me.dtpStart.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(218, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "至"
        '
        'dtpEnd
        '
        Me.dtpEnd.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpEnd.Location = New System.Drawing.Point(244, 20)
        Me.dtpEnd.Name = "dtpEnd"
        Me.dtpEnd.Size = New System.Drawing.Size(120, 23)
        Me.dtpEnd.TabIndex = 1
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(380, 18)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(80, 28)
        Me.btnSearch.TabIndex = 2
        Me.btnSearch.Text = "查询"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'dgView
        '
        Me.dgView.AllowUserToAddRows = False
        Me.dgView.AllowUserToDeleteRows = False
        Me.dgView.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.dgView.ColumnHeadersHeight = 25
        Me.dgView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ZNo, Me.ZTime, Me.ZEndLtd, Me.ZTruck, Me.ZCYRen, Me.ZFee, Me.ZPiaoshu, Me.ZJianshu, Me.ZYFYF, Me.ZTFYF, Me.ZDSYF, Me.ZDSHK, Me.ZZSF, Me.ZBJF})
        Me.dgView.Dock = System.Windows.Forms.DockStyle.Top
        Me.dgView.Name = "dgView"
        Me.dgView.ReadOnly = True
        Me.dgView.RowHeadersWidth = 30
        Me.dgView.RowTemplate.Height = 23
        Me.dgView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgView.Size = New System.Drawing.Size(900, 220)
        Me.dgView.TabIndex = 1
        '
        'ZNo
        '
        Me.ZNo.HeaderText = "单据编号"
        Me.ZNo.Name = "ZNo"
        Me.ZNo.Width = 150
        '
        'ZTime
        '
        Me.ZTime.HeaderText = "发车时间"
        Me.ZTime.Name = "ZTime"
        Me.ZTime.Width = 120
        '
        'ZEndLtd
        '
        Me.ZEndLtd.HeaderText = "到达单位"
        Me.ZEndLtd.Name = "ZEndLtd"
        Me.ZEndLtd.Width = 90
        '
        'ZTruck
        '
        Me.ZTruck.HeaderText = "承运车辆"
        Me.ZTruck.Name = "ZTruck"
        Me.ZTruck.Width = 80
        '
        'ZCYRen
        '
        Me.ZCYRen.HeaderText = "承运人"
        Me.ZCYRen.Name = "ZCYRen"
        Me.ZCYRen.Width = 70
        '
        'ZFee
        '
        Me.ZFee.HeaderText = "整车费用"
        Me.ZFee.Name = "ZFee"
        Me.ZFee.Width = 70
        '
        'ZPiaoshu
        '
        Me.ZPiaoshu.HeaderText = "票数"
        Me.ZPiaoshu.Name = "ZPiaoshu"
        Me.ZPiaoshu.Width = 50
        '
        'ZJianshu
        '
        Me.ZJianshu.HeaderText = "件数"
        Me.ZJianshu.Name = "ZJianshu"
        Me.ZJianshu.Width = 50
        '
        'ZYFYF
        '
        Me.ZYFYF.HeaderText = "已付运费"
        Me.ZYFYF.Name = "ZYFYF"
        Me.ZYFYF.Width = 70
        '
        'ZTFYF
        '
        Me.ZTFYF.HeaderText = "提付运费"
        Me.ZTFYF.Name = "ZTFYF"
        Me.ZTFYF.Width = 70
        '
        'ZDSYF
        '
        Me.ZDSYF.HeaderText = "代收运费"
        Me.ZDSYF.Name = "ZDSYF"
        Me.ZDSYF.Width = 70
        '
        'ZDSHK
        '
        Me.ZDSHK.HeaderText = "代收货款"
        Me.ZDSHK.Name = "ZDSHK"
        Me.ZDSHK.Width = 70
        '
        'ZZSF
        '
        Me.ZZSF.HeaderText = "直送费"
        Me.ZZSF.Name = "ZZSF"
        Me.ZZSF.Width = 60
        '
        'ZBJF
        '
        Me.ZBJF.HeaderText = "保价费"
        Me.ZBJF.Name = "ZBJF"
        Me.ZBJF.Width = 60
        '
        'dgYD
        '
        Me.dgYD.AllowUserToAddRows = False
        Me.dgYD.AllowUserToDeleteRows = False
        Me.dgYD.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.dgYD.ColumnHeadersHeight = 25
        Me.dgYD.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.YNo, Me.YAttachID, Me.YShouli, Me.YDaozhan, Me.YtyUnit, Me.YtyTel, Me.YshUnit, Me.YshTel, Me.YGName, Me.YJianshu, Me.YYFYF, Me.YYFWay, Me.YTFYF, Me.YDSYF, Me.YDSHK, Me.YZSF, Me.YBJF, Me.YNote})
        Me.dgYD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgYD.Name = "dgYD"
        Me.dgYD.ReadOnly = True
        Me.dgYD.RowHeadersWidth = 30
        Me.dgYD.RowTemplate.Height = 23
        Me.dgYD.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgYD.TabIndex = 2
        '
        'YNo
        '
        Me.YNo.HeaderText = "运单号"
        Me.YNo.Name = "YNo"
        Me.YNo.Width = 100
        '
        'YAttachID
        '
        Me.YAttachID.HeaderText = "附件号"
        Me.YAttachID.Name = "YAttachID"
        Me.YAttachID.Width = 80
        '
        'YShouli
        '
        Me.YShouli.HeaderText = "受理日期"
        Me.YShouli.Name = "YShouli"
        Me.YShouli.Width = 80
        '
        'YDaozhan
        '
        Me.YDaozhan.HeaderText = "到站"
        Me.YDaozhan.Name = "YDaozhan"
        Me.YDaozhan.Width = 60
        '
        'YtyUnit
        '
        Me.YtyUnit.HeaderText = "发货人"
        Me.YtyUnit.Name = "YtyUnit"
        Me.YtyUnit.Width = 70
        '
        'YtyTel
        '
        Me.YtyTel.HeaderText = "发货电话"
        Me.YtyTel.Name = "YtyTel"
        Me.YtyTel.Width = 80
        '
        'YshUnit
        '
        Me.YshUnit.HeaderText = "收货人"
        Me.YshUnit.Name = "YshUnit"
        Me.YshUnit.Width = 70
        '
        'YshTel
        '
        Me.YshTel.HeaderText = "收货电话"
        Me.YshTel.Name = "YshTel"
        Me.YshTel.Width = 90
        '
        'YGName
        '
        Me.YGName.HeaderText = "货名"
        Me.YGName.Name = "YGName"
        Me.YGName.Width = 50
        '
        'YJianshu
        '
        Me.YJianshu.HeaderText = "件数"
        Me.YJianshu.Name = "YJianshu"
        Me.YJianshu.Width = 46
        '
        'YYFYF
        '
        Me.YYFYF.HeaderText = "已付运费"
        Me.YYFYF.Name = "YYFYF"
        Me.YYFYF.Width = 70
        '
        'YYFWay
        '
        Me.YYFWay.HeaderText = "付款方式"
        Me.YYFWay.Name = "YYFWay"
        Me.YYFWay.Width = 70
        '
        'YTFYF
        '
        Me.YTFYF.HeaderText = "提付运费"
        Me.YTFYF.Name = "YTFYF"
        Me.YTFYF.Width = 70
        '
        'YDSYF
        '
        Me.YDSYF.HeaderText = "代收运费"
        Me.YDSYF.Name = "YDSYF"
        Me.YDSYF.Width = 70
        '
        'YDSHK
        '
        Me.YDSHK.HeaderText = "代收货款"
        Me.YDSHK.Name = "YDSHK"
        Me.YDSHK.Width = 70
        '
        'YZSF
        '
        Me.YZSF.HeaderText = "直送费"
        Me.YZSF.Name = "YZSF"
        Me.YZSF.Width = 60
        '
        'YBJF
        '
        Me.YBJF.HeaderText = "保价费"
        Me.YBJF.Name = "YBJF"
        Me.YBJF.Width = 60
        '
        'YNote
        '
        Me.YNote.HeaderText = "备注"
        Me.YNote.Name = "YNote"
        Me.YNote.Width = 100
        '
        'frmZDManageLocal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 600)
        Me.Controls.Add(Me.dgYD)
        Me.Controls.Add(Me.dgView)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Name = "frmZDManageLocal"
        Me.Text = "清单管理"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgYD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbZcdView As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbAppendYD As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbPrintZcd As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtpEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents dgView As System.Windows.Forms.DataGridView
    Friend WithEvents dgYD As System.Windows.Forms.DataGridView
    Friend WithEvents ZNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ZTime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ZEndLtd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ZTruck As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ZCYRen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ZFee As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ZPiaoshu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ZJianshu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ZYFYF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ZTFYF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ZDSYF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ZDSHK As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ZZSF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ZBJF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents YNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents YAttachID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents YShouli As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents YDaozhan As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents YtyUnit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents YtyTel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents YshUnit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents YshTel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents YGName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents YJianshu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents YYFYF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents YYFWay As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents YTFYF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents YDSYF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents YDSHK As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents YZSF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents YBJF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents YNote As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
