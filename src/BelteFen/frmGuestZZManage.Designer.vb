<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGuestZZManage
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
        Me.tsbSave = New System.Windows.Forms.ToolStripButton
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.dgView = New System.Windows.Forms.DataGridView
        Me.GNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DTel = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DIsZZ = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.DCardNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToolStrip1.SuspendLayout()
        CType(Me.dgView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.Aquamarine
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSave, Me.tsbClose})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(874, 25)
        Me.ToolStrip1.TabIndex = 0
        '
        'tsbSave
        '
        Me.tsbSave.Name = "tsbSave"
        Me.tsbSave.Text = "保存"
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
        Me.dgView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.GNo, Me.GName, Me.DTel, Me.DIsZZ, Me.DCardNo})
        Me.dgView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgView.Name = "dgView"
        Me.dgView.RowHeadersWidth = 30
        Me.dgView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgView.TabIndex = 20
        '
        'GNo
        '
        Me.GNo.HeaderText = "客户编号"
        Me.GNo.Name = "GNo"
        Me.GNo.ReadOnly = True
        Me.GNo.Width = 80
        '
        'GName
        '
        Me.GName.HeaderText = "客户名称"
        Me.GName.Name = "GName"
        Me.GName.ReadOnly = True
        Me.GName.Width = 150
        '
        'DTel
        '
        Me.DTel.HeaderText = "电话"
        Me.DTel.Name = "DTel"
        Me.DTel.ReadOnly = True
        Me.DTel.Width = 110
        '
        'DIsZZ
        '
        Me.DIsZZ.HeaderText = "转帐"
        Me.DIsZZ.Name = "DIsZZ"
        Me.DIsZZ.Width = 50
        '
        'DCardNo
        '
        Me.DCardNo.HeaderText = "银行帐号"
        Me.DCardNo.Name = "DCardNo"
        Me.DCardNo.Width = 200
        '
        'frmGuestZZManage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(874, 472)
        Me.Controls.Add(Me.dgView)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Name = "frmGuestZZManage"
        Me.Text = "大客户转帐清单管理"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.dgView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents dgView As System.Windows.Forms.DataGridView
    Friend WithEvents GNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DTel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DIsZZ As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DCardNo As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
