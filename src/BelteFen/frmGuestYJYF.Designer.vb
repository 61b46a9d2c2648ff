<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGuestYJYF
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
        Me.DJianshu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DYFWay = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DYFYF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DTFYF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboGuests = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtpMonth = New System.Windows.Forms.DateTimePicker()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtSumYF = New System.Windows.Forms.TextBox()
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
        Me.dgView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.GNo, Me.GLNo, Me.GAttachID, Me.DShouli, Me.DDZText, Me.DshUnitName, Me.DJianshu, Me.DYFWay, Me.DYFYF, Me.DTFYF})
        Me.dgView.Location = New System.Drawing.Point(0, 95)
        Me.dgView.Name = "dgView"
        Me.dgView.ReadOnly = True
        Me.dgView.RowHeadersWidth = 30
        Me.dgView.RowTemplate.Height = 23
        Me.dgView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgView.Size = New System.Drawing.Size(860, 377)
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
        Me.DshUnitName.Width = 120
        '
        'DJianshu
        '
        Me.DJianshu.HeaderText = "件数"
        Me.DJianshu.Name = "DJianshu"
        Me.DJianshu.Width = 60
        '
        'DYFWay
        '
        Me.DYFWay.HeaderText = "付款方式"
        Me.DYFWay.Name = "DYFWay"
        Me.DYFWay.Width = 80
        '
        'DYFYF
        '
        Me.DYFYF.HeaderText = "已付运费"
        Me.DYFYF.Name = "DYFYF"
        Me.DYFYF.Width = 80
        '
        'DTFYF
        '
        Me.DTFYF.HeaderText = "提付运费"
        Me.DTFYF.Name = "DTFYF"
        Me.DTFYF.Width = 80
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cboGuests)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.dtpMonth)
        Me.GroupBox1.Controls.Add(Me.btnSearch)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtSumYF)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(0, 25)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(860, 70)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "客户："
        '
        'cboGuests
        '
        Me.cboGuests.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGuests.Location = New System.Drawing.Point(70, 26)
        Me.cboGuests.Name = "cboGuests"
        Me.cboGuests.Size = New System.Drawing.Size(200, 22)
        Me.cboGuests.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(290, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "月份："
        '
        'dtpMonth
        '
        Me.dtpMonth.CustomFormat = "yyyy-MM"
        Me.dtpMonth.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpMonth.Location = New System.Drawing.Point(340, 26)
        Me.dtpMonth.Name = "dtpMonth"
        Me.dtpMonth.ShowUpDown = True
        Me.dtpMonth.Size = New System.Drawing.Size(110, 23)
        Me.dtpMonth.TabIndex = 3
        '
        'btnSearch
        '
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSearch.Location = New System.Drawing.Point(470, 20)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(91, 33)
        Me.btnSearch.TabIndex = 4
        Me.btnSearch.Text = "查询"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(590, 30)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "运费合计："
        '
        'txtSumYF
        '
        Me.txtSumYF.Location = New System.Drawing.Point(670, 26)
        Me.txtSumYF.Name = "txtSumYF"
        Me.txtSumYF.Size = New System.Drawing.Size(120, 23)
        Me.txtSumYF.TabIndex = 6
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.Aquamarine
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbClose})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(860, 25)
        Me.ToolStrip1.TabIndex = 0
        '
        'tsbClose
        '
        Me.tsbClose.Name = "tsbClose"
        Me.tsbClose.Size = New System.Drawing.Size(41, 22)
        Me.tsbClose.Text = "关闭"
        '
        'frmGuestYJYF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(860, 472)
        Me.Controls.Add(Me.dgView)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Name = "frmGuestYJYF"
        Me.Text = "大客户月结运费"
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
    Friend WithEvents DJianshu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DYFWay As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DYFYF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DTFYF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboGuests As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtpMonth As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtSumYF As System.Windows.Forms.TextBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
End Class
