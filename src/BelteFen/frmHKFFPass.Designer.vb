<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHKFFPass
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
        Me.tsbSearch = New System.Windows.Forms.ToolStripButton
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnPass = New System.Windows.Forms.Button
        Me.dgView = New System.Windows.Forms.DataGridView
        Me.Dsek = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.GNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DLNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DAttachID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DShoutime = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DDZText = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DtyUnit = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DshUnit = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DDSHK = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DDSYF = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DIsZZ = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.Aquamarine
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSearch, Me.tsbClose})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(874, 25)
        Me.ToolStrip1.TabIndex = 0
        '
        'tsbSearch
        '
        Me.tsbSearch.Name = "tsbSearch"
        Me.tsbSearch.Text = "刷新"
        '
        'tsbClose
        '
        Me.tsbClose.Name = "tsbClose"
        Me.tsbClose.Text = "关闭"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnPass)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(0, 25)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(874, 60)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'btnPass
        '
        Me.btnPass.Location = New System.Drawing.Point(23, 15)
        Me.btnPass.Name = "btnPass"
        Me.btnPass.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnPass.Size = New System.Drawing.Size(104, 33)
        Me.btnPass.TabIndex = 2
        Me.btnPass.Text = "复核通过"
        Me.btnPass.UseVisualStyleBackColor = True
        '
        'dgView
        '
        Me.dgView.AllowUserToAddRows = False
        Me.dgView.AllowUserToDeleteRows = False
        Me.dgView.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.dgView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Dsek, Me.GNo, Me.DLNo, Me.DAttachID, Me.DShoutime, Me.DDZText, Me.DtyUnit, Me.DshUnit, Me.DDSHK, Me.DDSYF, Me.DIsZZ})
        Me.dgView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgView.Name = "dgView"
        Me.dgView.RowHeadersWidth = 30
        Me.dgView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgView.TabIndex = 20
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
        Me.GNo.Width = 100
        '
        'DLNo
        '
        Me.DLNo.HeaderText = "序号"
        Me.DLNo.Name = "DLNo"
        Me.DLNo.ReadOnly = True
        Me.DLNo.Width = 40
        '
        'DAttachID
        '
        Me.DAttachID.HeaderText = "附件号"
        Me.DAttachID.Name = "DAttachID"
        Me.DAttachID.ReadOnly = True
        Me.DAttachID.Width = 80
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
        Me.DtyUnit.Width = 90
        '
        'DshUnit
        '
        Me.DshUnit.HeaderText = "收货单位"
        Me.DshUnit.Name = "DshUnit"
        Me.DshUnit.ReadOnly = True
        Me.DshUnit.Width = 90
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
        'DIsZZ
        '
        Me.DIsZZ.HeaderText = "转帐"
        Me.DIsZZ.Name = "DIsZZ"
        Me.DIsZZ.ReadOnly = True
        Me.DIsZZ.Width = 50
        '
        'frmHKFFPass
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(874, 472)
        Me.Controls.Add(Me.dgView)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Name = "frmHKFFPass"
        Me.Text = "代收款发放复核"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbSearch As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnPass As System.Windows.Forms.Button
    Friend WithEvents dgView As System.Windows.Forms.DataGridView
    Friend WithEvents Dsek As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents GNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DLNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DAttachID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DShoutime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DDZText As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DtyUnit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DshUnit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DDSHK As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DDSYF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DIsZZ As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
