<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGetYD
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
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboZcdNo = New System.Windows.Forms.ComboBox
        Me.btnNewZcd = New System.Windows.Forms.Button
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.dgView = New System.Windows.Forms.DataGridView
        Me.DXZ = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.DYDNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DLNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DAttachID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DShouli = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DDZText = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DtyUnitName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DshUnitName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DshUnitTel = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGoodsName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DJianshu = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DYFWay = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DTFYF = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DDSYF = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DDSHK = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DoutNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Panel1.SuspendLayout()
        CType(Me.dgView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.cboZcdNo)
        Me.Panel1.Controls.Add(Me.btnNewZcd)
        Me.Panel1.Controls.Add(Me.btnRefresh)
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(900, 45)
        Me.Panel1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "到货清单："
        '
        'cboZcdNo
        '
        Me.cboZcdNo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboZcdNo.FormattingEnabled = True
        Me.cboZcdNo.Location = New System.Drawing.Point(80, 12)
        Me.cboZcdNo.Name = "cboZcdNo"
        Me.cboZcdNo.Size = New System.Drawing.Size(180, 20)
        Me.cboZcdNo.TabIndex = 1
        '
        'btnNewZcd
        '
        Me.btnNewZcd.Location = New System.Drawing.Point(270, 10)
        Me.btnNewZcd.Name = "btnNewZcd"
        Me.btnNewZcd.Size = New System.Drawing.Size(75, 25)
        Me.btnNewZcd.TabIndex = 2
        Me.btnNewZcd.Text = "新建清单"
        Me.btnNewZcd.UseVisualStyleBackColor = True
        '
        'btnRefresh
        '
        Me.btnRefresh.Location = New System.Drawing.Point(355, 10)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(75, 25)
        Me.btnRefresh.TabIndex = 3
        Me.btnRefresh.Text = "刷新"
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(440, 10)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 25)
        Me.btnSave.TabIndex = 4
        Me.btnSave.Text = "确认签收"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(525, 10)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 25)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "关闭"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'dgView
        '
        Me.dgView.AllowUserToAddRows = False
        Me.dgView.AllowUserToDeleteRows = False
        Me.dgView.BackgroundColor = System.Drawing.SystemColors.Info
        Me.dgView.ColumnHeadersHeight = 25
        Me.dgView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DXZ, Me.DYDNo, Me.DLNo, Me.DAttachID, Me.DShouli, Me.DDZText, Me.DtyUnitName, Me.DshUnitName, Me.DshUnitTel, Me.DGoodsName, Me.DJianshu, Me.DYFWay, Me.DTFYF, Me.DDSYF, Me.DDSHK, Me.DoutNo})
        Me.dgView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgView.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgView.Location = New System.Drawing.Point(0, 45)
        Me.dgView.Name = "dgView"
        Me.dgView.RowHeadersWidth = 30
        Me.dgView.RowTemplate.Height = 23
        Me.dgView.Size = New System.Drawing.Size(900, 455)
        Me.dgView.TabIndex = 6
        '
        'DXZ
        '
        Me.DXZ.HeaderText = "选择"
        Me.DXZ.Name = "DXZ"
        Me.DXZ.Width = 40
        '
        'DYDNo
        '
        Me.DYDNo.HeaderText = "运单号"
        Me.DYDNo.Name = "DYDNo"
        Me.DYDNo.ReadOnly = True
        Me.DYDNo.Width = 90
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
        Me.DAttachID.HeaderText = "货号"
        Me.DAttachID.Name = "DAttachID"
        Me.DAttachID.ReadOnly = True
        Me.DAttachID.Width = 70
        '
        'DShouli
        '
        Me.DShouli.HeaderText = "受理日期"
        Me.DShouli.Name = "DShouli"
        Me.DShouli.ReadOnly = True
        Me.DShouli.Width = 80
        '
        'DDZText
        '
        Me.DDZText.HeaderText = "到站"
        Me.DDZText.Name = "DDZText"
        Me.DDZText.ReadOnly = True
        Me.DDZText.Width = 60
        '
        'DtyUnitName
        '
        Me.DtyUnitName.HeaderText = "托运人"
        Me.DtyUnitName.Name = "DtyUnitName"
        Me.DtyUnitName.ReadOnly = True
        Me.DtyUnitName.Width = 80
        '
        'DshUnitName
        '
        Me.DshUnitName.HeaderText = "收货人"
        Me.DshUnitName.Name = "DshUnitName"
        Me.DshUnitName.ReadOnly = True
        Me.DshUnitName.Width = 80
        '
        'DshUnitTel
        '
        Me.DshUnitTel.HeaderText = "收货电话"
        Me.DshUnitTel.Name = "DshUnitTel"
        Me.DshUnitTel.ReadOnly = True
        Me.DshUnitTel.Width = 80
        '
        'DGoodsName
        '
        Me.DGoodsName.HeaderText = "货物名称"
        Me.DGoodsName.Name = "DGoodsName"
        Me.DGoodsName.ReadOnly = True
        Me.DGoodsName.Width = 70
        '
        'DJianshu
        '
        Me.DJianshu.HeaderText = "件数"
        Me.DJianshu.Name = "DJianshu"
        Me.DJianshu.ReadOnly = True
        Me.DJianshu.Width = 40
        '
        'DYFWay
        '
        Me.DYFWay.HeaderText = "付款方式"
        Me.DYFWay.Name = "DYFWay"
        Me.DYFWay.ReadOnly = True
        Me.DYFWay.Width = 60
        '
        'DTFYF
        '
        Me.DTFYF.HeaderText = "提付运费"
        Me.DTFYF.Name = "DTFYF"
        Me.DTFYF.ReadOnly = True
        Me.DTFYF.Width = 60
        '
        'DDSYF
        '
        Me.DDSYF.HeaderText = "代收运费"
        Me.DDSYF.Name = "DDSYF"
        Me.DDSYF.ReadOnly = True
        Me.DDSYF.Width = 60
        '
        'DDSHK
        '
        Me.DDSHK.HeaderText = "代收货款"
        Me.DDSHK.Name = "DDSHK"
        Me.DDSHK.ReadOnly = True
        Me.DDSHK.Width = 60
        '
        'DoutNo
        '
        Me.DoutNo.HeaderText = "发车清单"
        Me.DoutNo.Name = "DoutNo"
        Me.DoutNo.ReadOnly = True
        Me.DoutNo.Width = 120
        '
        'frmGetYD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 500)
        Me.Controls.Add(Me.dgView)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmGetYD"
        Me.Text = "运单联网签收"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.dgView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboZcdNo As System.Windows.Forms.ComboBox
    Friend WithEvents btnNewZcd As System.Windows.Forms.Button
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents dgView As System.Windows.Forms.DataGridView
    Friend WithEvents DXZ As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DYDNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DLNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DAttachID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DShouli As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DDZText As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DtyUnitName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DshUnitName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DshUnitTel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGoodsName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DJianshu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DYFWay As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DTFYF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DDSYF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DDSHK As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DoutNo As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
