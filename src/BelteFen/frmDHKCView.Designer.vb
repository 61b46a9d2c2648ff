<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDHKCView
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
        Me.tsbRefresh = New System.Windows.Forms.ToolStripButton
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.dgView = New System.Windows.Forms.DataGridView
        Me.DYDNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DLNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DAttachID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DAddedDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DInNo = New System.Windows.Forms.DataGridViewTextBoxColumn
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
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtPiaoshu = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtJianshu = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtTFYF = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtDSYF = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtDSHK = New System.Windows.Forms.TextBox
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.Aquamarine
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbRefresh, Me.tsbClose})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(900, 25)
        Me.ToolStrip1.TabIndex = 0
        '
        'tsbRefresh
        '
        Me.tsbRefresh.Name = "tsbRefresh"
        Me.tsbRefresh.Text = "刷新数据"
        '
        'tsbClose
        '
        Me.tsbClose.Name = "tsbClose"
        Me.tsbClose.Text = "关闭"
        '
        'dgView
        '
        Me.dgView.AllowUserToAddRows = False
        Me.dgView.AllowUserToDeleteRows = False
        Me.dgView.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.dgView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DYDNo, Me.DLNo, Me.DAttachID, Me.DAddedDate, Me.DInNo, Me.DDZText, Me.DshUnitName, Me.DshUnitTel, Me.DGoodsName, Me.DJianshu, Me.DYFWay, Me.DTFYF, Me.DDSYF, Me.DDaishouHK, Me.DYDNote})
        Me.dgView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgView.MultiSelect = False
        Me.dgView.Name = "dgView"
        Me.dgView.ReadOnly = True
        Me.dgView.RowHeadersWidth = 30
        Me.dgView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgView.TabIndex = 2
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
        'DAddedDate
        '
        Me.DAddedDate.HeaderText = "到货日期"
        Me.DAddedDate.Name = "DAddedDate"
        Me.DAddedDate.Width = 90
        '
        'DInNo
        '
        Me.DInNo.HeaderText = "清单编号"
        Me.DInNo.Name = "DInNo"
        Me.DInNo.Width = 150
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
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.txtPiaoshu)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.txtJianshu)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.txtTFYF)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.txtDSYF)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.txtDSHK)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(900, 55)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "合计"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(15, 25)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "票数："
        '
        'txtPiaoshu
        '
        Me.txtPiaoshu.BackColor = System.Drawing.Color.White
        Me.txtPiaoshu.Location = New System.Drawing.Point(85, 21)
        Me.txtPiaoshu.Name = "txtPiaoshu"
        Me.txtPiaoshu.ReadOnly = True
        Me.txtPiaoshu.Size = New System.Drawing.Size(85, 21)
        Me.txtPiaoshu.TabStop = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(185, 25)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "件数："
        '
        'txtJianshu
        '
        Me.txtJianshu.BackColor = System.Drawing.Color.White
        Me.txtJianshu.Location = New System.Drawing.Point(255, 21)
        Me.txtJianshu.Name = "txtJianshu"
        Me.txtJianshu.ReadOnly = True
        Me.txtJianshu.Size = New System.Drawing.Size(85, 21)
        Me.txtJianshu.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(355, 25)
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "提付运费："
        '
        'txtTFYF
        '
        Me.txtTFYF.BackColor = System.Drawing.Color.White
        Me.txtTFYF.Location = New System.Drawing.Point(425, 21)
        Me.txtTFYF.Name = "txtTFYF"
        Me.txtTFYF.ReadOnly = True
        Me.txtTFYF.Size = New System.Drawing.Size(85, 21)
        Me.txtTFYF.TabStop = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(525, 25)
        Me.Label13.Name = "Label13"
        Me.Label13.Text = "代收运费："
        '
        'txtDSYF
        '
        Me.txtDSYF.BackColor = System.Drawing.Color.White
        Me.txtDSYF.Location = New System.Drawing.Point(595, 21)
        Me.txtDSYF.Name = "txtDSYF"
        Me.txtDSYF.ReadOnly = True
        Me.txtDSYF.Size = New System.Drawing.Size(85, 21)
        Me.txtDSYF.TabStop = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(695, 25)
        Me.Label14.Name = "Label14"
        Me.Label14.Text = "代收货款："
        '
        'txtDSHK
        '
        Me.txtDSHK.BackColor = System.Drawing.Color.White
        Me.txtDSHK.Location = New System.Drawing.Point(765, 21)
        Me.txtDSHK.Name = "txtDSHK"
        Me.txtDSHK.ReadOnly = True
        Me.txtDSHK.Size = New System.Drawing.Size(85, 21)
        Me.txtDSHK.TabStop = False
        '
        'frmDHKCView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(900, 560)
        Me.Controls.Add(Me.dgView)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "frmDHKCView"
        Me.Text = "到达货库存管理"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.dgView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents dgView As System.Windows.Forms.DataGridView
    Friend WithEvents DYDNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DLNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DAttachID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DAddedDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DInNo As System.Windows.Forms.DataGridViewTextBoxColumn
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
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtPiaoshu As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtJianshu As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtTFYF As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtDSYF As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtDSHK As System.Windows.Forms.TextBox
End Class
