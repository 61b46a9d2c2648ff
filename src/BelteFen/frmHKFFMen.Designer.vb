<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHKFFMen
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
        Me.tsbHKFFSearch = New System.Windows.Forms.ToolStripButton
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtGuest = New System.Windows.Forms.TextBox
        Me.btnSearch = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.dtpDate = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtLKRen = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtZJHM = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtNote = New System.Windows.Forms.TextBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.lblHJ = New System.Windows.Forms.Label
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
        Me.DKFYF = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DFee = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DYFJE = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DtyUnitNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.Aquamarine
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbHKFFSearch, Me.tsbClose})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(874, 25)
        Me.ToolStrip1.TabIndex = 0
        '
        'tsbHKFFSearch
        '
        Me.tsbHKFFSearch.Name = "tsbHKFFSearch"
        Me.tsbHKFFSearch.Text = "发放记录查询"
        '
        'tsbClose
        '
        Me.tsbClose.Name = "tsbClose"
        Me.tsbClose.Text = "关闭"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtGuest)
        Me.GroupBox1.Controls.Add(Me.btnSearch)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.dtpDate)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtLKRen)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtZJHM)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtNote)
        Me.GroupBox1.Controls.Add(Me.btnOK)
        Me.GroupBox1.Controls.Add(Me.lblHJ)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(0, 25)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(874, 135)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(23, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "发货单位："
        '
        'txtGuest
        '
        Me.txtGuest.Location = New System.Drawing.Point(106, 20)
        Me.txtGuest.Name = "txtGuest"
        Me.txtGuest.Size = New System.Drawing.Size(150, 23)
        Me.txtGuest.TabIndex = 2
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(270, 15)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSearch.Size = New System.Drawing.Size(91, 33)
        Me.btnSearch.TabIndex = 3
        Me.btnSearch.Text = "查询"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(400, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "提款日期："
        '
        'dtpDate
        '
        Me.dtpDate.Location = New System.Drawing.Point(483, 20)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(232, 23)
        Me.dtpDate.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(23, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "领款人："
        '
        'txtLKRen
        '
        Me.txtLKRen.Location = New System.Drawing.Point(106, 54)
        Me.txtLKRen.Name = "txtLKRen"
        Me.txtLKRen.Size = New System.Drawing.Size(150, 23)
        Me.txtLKRen.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(270, 58)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "证件号码："
        '
        'txtZJHM
        '
        Me.txtZJHM.Location = New System.Drawing.Point(353, 54)
        Me.txtZJHM.Name = "txtZJHM"
        Me.txtZJHM.Size = New System.Drawing.Size(180, 23)
        Me.txtZJHM.TabIndex = 6
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(23, 92)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "其他说明："
        '
        'txtNote
        '
        Me.txtNote.Location = New System.Drawing.Point(106, 88)
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Size = New System.Drawing.Size(427, 23)
        Me.txtNote.TabIndex = 7
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(560, 82)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnOK.Size = New System.Drawing.Size(104, 33)
        Me.btnOK.TabIndex = 8
        Me.btnOK.Text = "确认发放"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'lblHJ
        '
        Me.lblHJ.AutoSize = True
        Me.lblHJ.Location = New System.Drawing.Point(23, 114)
        Me.lblHJ.Name = "lblHJ"
        '
        'dgView
        '
        Me.dgView.AllowUserToAddRows = False
        Me.dgView.AllowUserToDeleteRows = False
        Me.dgView.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.dgView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Dsek, Me.GNo, Me.DLNo, Me.DAttachID, Me.DShoutime, Me.DDZText, Me.DtyUnit, Me.DshUnit, Me.DDSHK, Me.DDSYF, Me.DKFYF, Me.DFee, Me.DYFJE, Me.DtyUnitNo})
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
        'DKFYF
        '
        Me.DKFYF.HeaderText = "扣付运费"
        Me.DKFYF.Name = "DKFYF"
        Me.DKFYF.ReadOnly = True
        Me.DKFYF.Width = 70
        '
        'DFee
        '
        Me.DFee.HeaderText = "手续费"
        Me.DFee.Name = "DFee"
        Me.DFee.ReadOnly = True
        Me.DFee.Width = 60
        '
        'DYFJE
        '
        Me.DYFJE.HeaderText = "应付金额"
        Me.DYFJE.Name = "DYFJE"
        Me.DYFJE.ReadOnly = True
        Me.DYFJE.Width = 80
        '
        'DtyUnitNo
        '
        Me.DtyUnitNo.HeaderText = ""
        Me.DtyUnitNo.Name = "DtyUnitNo"
        Me.DtyUnitNo.ReadOnly = True
        Me.DtyUnitNo.Visible = False
        '
        'frmHKFFMen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(874, 472)
        Me.Controls.Add(Me.dgView)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Name = "frmHKFFMen"
        Me.Text = "代收款手工发放"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbHKFFSearch As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtGuest As System.Windows.Forms.TextBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtLKRen As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtZJHM As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtNote As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblHJ As System.Windows.Forms.Label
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
    Friend WithEvents DKFYF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DFee As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DYFJE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DtyUnitNo As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
