<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmYDFFHYF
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
        Me.dgView = New System.Windows.Forms.DataGridView()
        Me.DSelect = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.GNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GLNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GAttachID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DShouli = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DDZText = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DtyUnitName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DshUnitName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DDSYF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DDSFType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DNote = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPiaoshu = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDSYF = New System.Windows.Forms.TextBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbClose = New System.Windows.Forms.ToolStripButton()
        CType(Me.dgView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgView
        '
        Me.dgView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgView.AllowUserToAddRows = False
        Me.dgView.AllowUserToDeleteRows = False
        Me.dgView.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.dgView.ColumnHeadersHeight = 25
        Me.dgView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DSelect, Me.GNo, Me.GLNo, Me.GAttachID, Me.DShouli, Me.DDZText, Me.DtyUnitName, Me.DshUnitName, Me.DDSYF, Me.DDSFType, Me.DNote})
        Me.dgView.Location = New System.Drawing.Point(0, 95)
        Me.dgView.Name = "dgView"
        Me.dgView.RowHeadersWidth = 30
        Me.dgView.RowTemplate.Height = 23
        Me.dgView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgView.Size = New System.Drawing.Size(900, 377)
        Me.dgView.TabIndex = 2
        '
        'DSelect
        '
        Me.DSelect.HeaderText = "选择"
        Me.DSelect.Name = "DSelect"
        Me.DSelect.Width = 40
        '
        'GNo
        '
        Me.GNo.HeaderText = "运单号"
        Me.GNo.Name = "GNo"
        Me.GNo.ReadOnly = True
        Me.GNo.Width = 100
        '
        'GLNo
        '
        Me.GLNo.HeaderText = "序号"
        Me.GLNo.Name = "GLNo"
        Me.GLNo.ReadOnly = True
        Me.GLNo.Width = 40
        '
        'GAttachID
        '
        Me.GAttachID.HeaderText = "附件号"
        Me.GAttachID.Name = "GAttachID"
        Me.GAttachID.ReadOnly = True
        Me.GAttachID.Width = 80
        '
        'DShouli
        '
        Me.DShouli.HeaderText = "受理日期"
        Me.DShouli.Name = "DShouli"
        Me.DShouli.ReadOnly = True
        Me.DShouli.Width = 90
        '
        'DDZText
        '
        Me.DDZText.HeaderText = "到达地点"
        Me.DDZText.Name = "DDZText"
        Me.DDZText.ReadOnly = True
        Me.DDZText.Width = 80
        '
        'DtyUnitName
        '
        Me.DtyUnitName.HeaderText = "托运单位"
        Me.DtyUnitName.Name = "DtyUnitName"
        Me.DtyUnitName.ReadOnly = True
        Me.DtyUnitName.Width = 100
        '
        'DshUnitName
        '
        Me.DshUnitName.HeaderText = "收货单位"
        Me.DshUnitName.Name = "DshUnitName"
        Me.DshUnitName.ReadOnly = True
        Me.DshUnitName.Width = 100
        '
        'DDSYF
        '
        Me.DDSYF.HeaderText = "代收运费"
        Me.DDSYF.Name = "DDSYF"
        Me.DDSYF.ReadOnly = True
        Me.DDSYF.Width = 70
        '
        'DDSFType
        '
        Me.DDSFType.HeaderText = "返还"
        Me.DDSFType.Name = "DDSFType"
        Me.DDSFType.ReadOnly = True
        Me.DDSFType.Width = 50
        '
        'DNote
        '
        Me.DNote.HeaderText = "备注"
        Me.DNote.Name = "DNote"
        Me.DNote.ReadOnly = True
        Me.DNote.Width = 120
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnSearch)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtPiaoshu)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtDSYF)
        Me.GroupBox1.Controls.Add(Me.btnSave)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(0, 25)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(900, 70)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'btnSearch
        '
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSearch.Location = New System.Drawing.Point(20, 20)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(91, 33)
        Me.btnSearch.TabIndex = 0
        Me.btnSearch.Text = "查询"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(140, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "票数："
        '
        'txtPiaoshu
        '
        Me.txtPiaoshu.Location = New System.Drawing.Point(190, 26)
        Me.txtPiaoshu.Name = "txtPiaoshu"
        Me.txtPiaoshu.Size = New System.Drawing.Size(60, 23)
        Me.txtPiaoshu.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(270, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "代收运费："
        '
        'txtDSYF
        '
        Me.txtDSYF.Location = New System.Drawing.Point(350, 26)
        Me.txtDSYF.Name = "txtDSYF"
        Me.txtDSYF.Size = New System.Drawing.Size(90, 23)
        Me.txtDSYF.TabIndex = 4
        '
        'btnSave
        '
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSave.Location = New System.Drawing.Point(470, 20)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(110, 33)
        Me.btnSave.TabIndex = 5
        Me.btnSave.Text = "结算"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.Aquamarine
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbClose})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(900, 25)
        Me.ToolStrip1.TabIndex = 0
        '
        'tsbClose
        '
        Me.tsbClose.Name = "tsbClose"
        Me.tsbClose.Size = New System.Drawing.Size(41, 22)
        Me.tsbClose.Text = "关闭"
        '
        'frmYDFFHYF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 472)
        Me.Controls.Add(Me.dgView)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Name = "frmYDFFHYF"
        Me.Text = "代收运费结算"
        CType(Me.dgView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgView As System.Windows.Forms.DataGridView
    Friend WithEvents DSelect As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents GNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GLNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GAttachID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DShouli As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DDZText As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DtyUnitName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DshUnitName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DDSYF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DDSFType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DNote As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPiaoshu As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDSYF As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
End Class
