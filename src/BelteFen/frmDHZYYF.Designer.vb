<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDHZYYF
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
        Me.GNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GLNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GAttachID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DShouli = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DDZText = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DshUnitName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DYFWay = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DTFYF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DDSYF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DZYF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DCE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboEndLtd = New System.Windows.Forms.ComboBox()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtPiaoshu = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDSYF = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtZYF = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtCE = New System.Windows.Forms.TextBox()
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
        Me.dgView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.GNo, Me.GLNo, Me.GAttachID, Me.DShouli, Me.DDZText, Me.DshUnitName, Me.DYFWay, Me.DTFYF, Me.DDSYF, Me.DZYF, Me.DCE})
        Me.dgView.Location = New System.Drawing.Point(0, 115)
        Me.dgView.Name = "dgView"
        Me.dgView.ReadOnly = True
        Me.dgView.RowHeadersWidth = 30
        Me.dgView.RowTemplate.Height = 23
        Me.dgView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgView.Size = New System.Drawing.Size(900, 357)
        Me.dgView.TabIndex = 2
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
        Me.DShouli.Width = 90
        '
        'DDZText
        '
        Me.DDZText.HeaderText = "到达地点"
        Me.DDZText.Name = "DDZText"
        Me.DDZText.Width = 80
        '
        'DshUnitName
        '
        Me.DshUnitName.HeaderText = "收货单位"
        Me.DshUnitName.Name = "DshUnitName"
        Me.DshUnitName.Width = 100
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
        'DZYF
        '
        Me.DZYF.HeaderText = "中转费"
        Me.DZYF.Name = "DZYF"
        Me.DZYF.Width = 70
        '
        'DCE
        '
        Me.DCE.HeaderText = "差额"
        Me.DCE.Name = "DCE"
        Me.DCE.Width = 70
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cboEndLtd)
        Me.GroupBox1.Controls.Add(Me.btnSearch)
        Me.GroupBox1.Controls.Add(Me.btnSave)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtPiaoshu)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtDSYF)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtZYF)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtCE)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(0, 25)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(900, 90)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "转运单位："
        '
        'cboEndLtd
        '
        Me.cboEndLtd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEndLtd.Location = New System.Drawing.Point(100, 18)
        Me.cboEndLtd.Name = "cboEndLtd"
        Me.cboEndLtd.Size = New System.Drawing.Size(170, 22)
        Me.cboEndLtd.TabIndex = 1
        '
        'btnSearch
        '
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSearch.Location = New System.Drawing.Point(290, 12)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(91, 33)
        Me.btnSearch.TabIndex = 2
        Me.btnSearch.Text = "查询"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSave.Location = New System.Drawing.Point(400, 12)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(110, 33)
        Me.btnSave.TabIndex = 3
        Me.btnSave.Text = "保存结算"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "票数："
        '
        'txtPiaoshu
        '
        Me.txtPiaoshu.Location = New System.Drawing.Point(70, 54)
        Me.txtPiaoshu.Name = "txtPiaoshu"
        Me.txtPiaoshu.Size = New System.Drawing.Size(60, 23)
        Me.txtPiaoshu.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(150, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "代收运费："
        '
        'txtDSYF
        '
        Me.txtDSYF.Location = New System.Drawing.Point(230, 54)
        Me.txtDSYF.Name = "txtDSYF"
        Me.txtDSYF.Size = New System.Drawing.Size(90, 23)
        Me.txtDSYF.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(340, 58)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "中转费："
        '
        'txtZYF
        '
        Me.txtZYF.Location = New System.Drawing.Point(405, 54)
        Me.txtZYF.Name = "txtZYF"
        Me.txtZYF.Size = New System.Drawing.Size(90, 23)
        Me.txtZYF.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(515, 58)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "差额："
        '
        'txtCE
        '
        Me.txtCE.Location = New System.Drawing.Point(565, 54)
        Me.txtCE.Name = "txtCE"
        Me.txtCE.Size = New System.Drawing.Size(90, 23)
        Me.txtCE.TabIndex = 11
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
        'frmDHZYYF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 472)
        Me.Controls.Add(Me.dgView)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Name = "frmDHZYYF"
        Me.Text = "到达货转运运费结算"
        CType(Me.dgView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgView As System.Windows.Forms.DataGridView
    Friend WithEvents GNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GLNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GAttachID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DShouli As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DDZText As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DshUnitName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DYFWay As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DTFYF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DDSYF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DZYF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DCE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboEndLtd As System.Windows.Forms.ComboBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPiaoshu As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtDSYF As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtZYF As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtCE As System.Windows.Forms.TextBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
End Class
