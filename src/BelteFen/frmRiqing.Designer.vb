<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRiqing
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.tsbRefresh = New System.Windows.Forms.ToolStripButton
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.lblInfo = New System.Windows.Forms.Label
        Me.dgView = New System.Windows.Forms.DataGridView
        Me.ToolStrip1.SuspendLayout()
        CType(Me.dgView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbRefresh, Me.tsbClose})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.TabIndex = 100
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsbRefresh
        '
        Me.tsbRefresh.Name = "tsbRefresh"
        Me.tsbRefresh.Text = "刷新"
        '
        'tsbClose
        '
        Me.tsbClose.Name = "tsbClose"
        Me.tsbClose.Text = "关闭"
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.Location = New System.Drawing.Point(10, 32)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Text = "统计："
        '
        'dgView
        '
        Me.dgView.AllowUserToAddRows = False
        Me.dgView.AllowUserToDeleteRows = False
        Me.dgView.ReadOnly = True
        Me.dgView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgView.Location = New System.Drawing.Point(0, 55)
        Me.dgView.Name = "dgView"
        Me.dgView.RowHeadersWidth = 30
        Me.dgView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgView.Size = New System.Drawing.Size(800, 505)
        Me.dgView.TabIndex = 99
        Me.dgView.TabStop = False
        Me.dgView.Columns.Add("YDNo", "运单号")
        Me.dgView.Columns.Add("LNo", "序号")
        Me.dgView.Columns.Add("AttachID", "附件号")
        Me.dgView.Columns.Add("shoulitime", "受理日期")
        Me.dgView.Columns.Add("DZText", "到站")
        Me.dgView.Columns.Add("tyUnitName", "发货人")
        Me.dgView.Columns.Add("tyUnitTel", "发货电话")
        Me.dgView.Columns.Add("shUnitName", "收货人")
        Me.dgView.Columns.Add("shUnitTel", "收货电话")
        Me.dgView.Columns.Add("GoodsName", "货名")
        Me.dgView.Columns.Add("Jianshu", "件数")
        Me.dgView.Columns.Add("YFYF", "已付运费")
        Me.dgView.Columns.Add("YFWay", "付款方式")
        Me.dgView.Columns.Add("TFYF", "提付运费")
        Me.dgView.Columns.Add("DSYF", "代收运费")
        Me.dgView.Columns.Add("DaishouHK", "代收货款")
        Me.dgView.Columns.Add("ZSF", "直送费")
        Me.dgView.Columns.Add("BJF", "保价费")
        Me.dgView.Columns.Add("YDNote", "备注")
        '
        'frmRiqing
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 560)
        Me.Name = "frmRiqing"
        Me.Text = "柜员日清"
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.dgView)
        CType(Me.dgView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents dgView As System.Windows.Forms.DataGridView
End Class
