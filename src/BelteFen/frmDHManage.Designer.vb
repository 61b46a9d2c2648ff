<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDHManage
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
        Me.tsbNewZcd = New System.Windows.Forms.ToolStripButton
        Me.tsbChangeAddr = New System.Windows.Forms.ToolStripButton
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.dtptime11 = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.dtptime12 = New System.Windows.Forms.DateTimePicker
        Me.btnSearch = New System.Windows.Forms.Button
        Me.dgZcd = New System.Windows.Forms.DataGridView
        Me.ZZcdNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ZSendLtd = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ZZDTime = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ZQstime = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ZTruckNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ZCYRen = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ZTruckFee = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ZQSNote = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgView = New System.Windows.Forms.DataGridView
        Me.DYDNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DLNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DAttachID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DDZText = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DshUnitName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DshUnitTel = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGoodsName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DJianshu = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DYFWay = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DTFYF = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DDSYF = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DDaishouHK = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DYDNote = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgZcd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.Aquamarine
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNewZcd, Me.tsbChangeAddr, Me.tsbClose})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(900, 25)
        Me.ToolStrip1.TabIndex = 0
        '
        'tsbNewZcd
        '
        Me.tsbNewZcd.Name = "tsbNewZcd"
        Me.tsbNewZcd.Text = "新建到货清单"
        '
        'tsbChangeAddr
        '
        Me.tsbChangeAddr.Name = "tsbChangeAddr"
        Me.tsbChangeAddr.Text = "修改提货地址"
        '
        'tsbClose
        '
        Me.tsbClose.Name = "tsbClose"
        Me.tsbClose.Text = "关闭"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.dtptime11)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.dtptime12)
        Me.GroupBox1.Controls.Add(Me.btnSearch)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(900, 60)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "到货清单查询"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "到货时间："
        '
        'dtptime11
        '
        Me.dtptime11.Location = New System.Drawing.Point(100, 23)
        Me.dtptime11.Name = "dtptime11"
        Me.dtptime11.Size = New System.Drawing.Size(150, 21)
        Me.dtptime11.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(260, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "至："
        '
        'dtptime12
        '
        Me.dtptime12.Location = New System.Drawing.Point(300, 23)
        Me.dtptime12.Name = "dtptime12"
        Me.dtptime12.Size = New System.Drawing.Size(150, 21)
        Me.dtptime12.TabIndex = 2
        '
        'btnSearch
        '
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSearch.Location = New System.Drawing.Point(480, 18)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(100, 30)
        Me.btnSearch.TabIndex = 3
        Me.btnSearch.Text = "查询"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'dgZcd
        '
        Me.dgZcd.AllowUserToAddRows = False
        Me.dgZcd.AllowUserToDeleteRows = False
        Me.dgZcd.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.dgZcd.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ZZcdNo, Me.ZSendLtd, Me.ZZDTime, Me.ZQstime, Me.ZTruckNo, Me.ZCYRen, Me.ZTruckFee, Me.ZQSNote})
        Me.dgZcd.Dock = System.Windows.Forms.DockStyle.Top
        Me.dgZcd.MultiSelect = False
        Me.dgZcd.Name = "dgZcd"
        Me.dgZcd.ReadOnly = True
        Me.dgZcd.RowHeadersWidth = 30
        Me.dgZcd.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgZcd.Size = New System.Drawing.Size(900, 180)
        Me.dgZcd.TabIndex = 2
        '
        'ZZcdNo
        '
        Me.ZZcdNo.HeaderText = "清单编号"
        Me.ZZcdNo.Name = "ZZcdNo"
        Me.ZZcdNo.Width = 150
        '
        'ZSendLtd
        '
        Me.ZSendLtd.HeaderText = "来源单位"
        Me.ZSendLtd.Name = "ZSendLtd"
        '
        'ZZDTime
        '
        Me.ZZDTime.HeaderText = "发车日期"
        Me.ZZDTime.Name = "ZZDTime"
        Me.ZZDTime.Width = 90
        '
        'ZQstime
        '
        Me.ZQstime.HeaderText = "到货日期"
        Me.ZQstime.Name = "ZQstime"
        Me.ZQstime.Width = 90
        '
        'ZTruckNo
        '
        Me.ZTruckNo.HeaderText = "承运车辆"
        Me.ZTruckNo.Name = "ZTruckNo"
        '
        'ZCYRen
        '
        Me.ZCYRen.HeaderText = "司机"
        Me.ZCYRen.Name = "ZCYRen"
        Me.ZCYRen.Width = 80
        '
        'ZTruckFee
        '
        Me.ZTruckFee.HeaderText = "整车费用"
        Me.ZTruckFee.Name = "ZTruckFee"
        Me.ZTruckFee.Width = 80
        '
        'ZQSNote
        '
        Me.ZQSNote.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ZQSNote.HeaderText = "备注"
        Me.ZQSNote.Name = "ZQSNote"
        '
        'dgView
        '
        Me.dgView.AllowUserToAddRows = False
        Me.dgView.AllowUserToDeleteRows = False
        Me.dgView.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.dgView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DYDNo, Me.DLNo, Me.DAttachID, Me.DDZText, Me.DshUnitName, Me.DshUnitTel, Me.DGoodsName, Me.DJianshu, Me.DYFWay, Me.DTFYF, Me.DDSYF, Me.DDaishouHK, Me.DYDNote})
        Me.dgView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgView.MultiSelect = False
        Me.dgView.Name = "dgView"
        Me.dgView.ReadOnly = True
        Me.dgView.RowHeadersWidth = 30
        Me.dgView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgView.TabIndex = 3
        '
        'DYDNo
        '
        Me.DYDNo.HeaderText = "运单号"
        Me.DYDNo.Name = "DYDNo"
        '
        'DLNo
        '
        Me.DLNo.HeaderText = "序号"
        Me.DLNo.Name = "DLNo"
        Me.DLNo.Width = 40
        '
        'DAttachID
        '
        Me.DAttachID.HeaderText = "货号"
        Me.DAttachID.Name = "DAttachID"
        '
        'DDZText
        '
        Me.DDZText.HeaderText = "到站"
        Me.DDZText.Name = "DDZText"
        Me.DDZText.Width = 80
        '
        'DshUnitName
        '
        Me.DshUnitName.HeaderText = "收货人"
        Me.DshUnitName.Name = "DshUnitName"
        Me.DshUnitName.Width = 80
        '
        'DshUnitTel
        '
        Me.DshUnitTel.HeaderText = "收货电话"
        Me.DshUnitTel.Name = "DshUnitTel"
        Me.DshUnitTel.Width = 90
        '
        'DGoodsName
        '
        Me.DGoodsName.HeaderText = "货物名称"
        Me.DGoodsName.Name = "DGoodsName"
        Me.DGoodsName.Width = 80
        '
        'DJianshu
        '
        Me.DJianshu.HeaderText = "件数"
        Me.DJianshu.Name = "DJianshu"
        Me.DJianshu.Width = 50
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
        'DDSYF
        '
        Me.DDSYF.HeaderText = "代收运费"
        Me.DDSYF.Name = "DDSYF"
        Me.DDSYF.Width = 70
        '
        'DDaishouHK
        '
        Me.DDaishouHK.HeaderText = "代收货款"
        Me.DDaishouHK.Name = "DDaishouHK"
        Me.DDaishouHK.Width = 70
        '
        'DYDNote
        '
        Me.DYDNote.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DYDNote.HeaderText = "备注"
        Me.DYDNote.Name = "DYDNote"
        '
        'frmDHManage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(900, 560)
        Me.Controls.Add(Me.dgView)
        Me.Controls.Add(Me.dgZcd)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "frmDHManage"
        Me.Text = "到达货管理"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgZcd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbNewZcd As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbChangeAddr As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtptime11 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtptime12 As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents dgZcd As System.Windows.Forms.DataGridView
    Friend WithEvents ZZcdNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ZSendLtd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ZZDTime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ZQstime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ZTruckNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ZCYRen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ZTruckFee As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ZQSNote As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgView As System.Windows.Forms.DataGridView
    Friend WithEvents DYDNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DLNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DAttachID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DDZText As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DshUnitName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DshUnitTel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGoodsName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DJianshu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DYFWay As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DTFYF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DDSYF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DDaishouHK As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DYDNote As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
