<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGetYDMen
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
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtYDNo = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtAttachID = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtDZText = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtGoodsName = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtTyUnitName = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtShUnitName = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtShTel = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtJianshu = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.cboYFWay = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtYFYF = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtTFYF = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtDSYF = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtDSHK = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtNote = New System.Windows.Forms.TextBox
        Me.dgView = New System.Windows.Forms.DataGridView
        Me.DYDNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DAttachID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DDZText = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DtyUnitName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DshUnitName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DshUnitTel = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGoodsName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DJianshu = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DTFYF = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DDSYF = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DDSHK = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Panel1.SuspendLayout()
        CType(Me.dgView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.cboZcdNo)
        Me.Panel1.Controls.Add(Me.btnNewZcd)
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.txtYDNo)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.txtAttachID)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.txtDZText)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.txtGoodsName)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.txtTyUnitName)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.txtShUnitName)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.txtShTel)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.txtJianshu)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.cboYFWay)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.txtYFYF)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.txtTFYF)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.txtDSYF)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.txtDSHK)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.txtNote)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(900, 170)
        Me.Panel1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "到货清单："
        '
        'cboZcdNo
        '
        Me.cboZcdNo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboZcdNo.FormattingEnabled = True
        Me.cboZcdNo.Location = New System.Drawing.Point(80, 12)
        Me.cboZcdNo.Name = "cboZcdNo"
        Me.cboZcdNo.Size = New System.Drawing.Size(180, 20)
        Me.cboZcdNo.TabIndex = 2
        '
        'btnNewZcd
        '
        Me.btnNewZcd.Location = New System.Drawing.Point(270, 10)
        Me.btnNewZcd.Name = "btnNewZcd"
        Me.btnNewZcd.Size = New System.Drawing.Size(75, 25)
        Me.btnNewZcd.TabIndex = 3
        Me.btnNewZcd.Text = "新建清单"
        Me.btnNewZcd.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(355, 10)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 25)
        Me.btnSave.TabIndex = 4
        Me.btnSave.Text = "保存"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(440, 10)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 25)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "关闭"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 12)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "运单号："
        '
        'txtYDNo
        '
        Me.txtYDNo.Location = New System.Drawing.Point(80, 48)
        Me.txtYDNo.Name = "txtYDNo"
        Me.txtYDNo.Size = New System.Drawing.Size(120, 21)
        Me.txtYDNo.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(222, 52)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 12)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "货号："
        '
        'txtAttachID
        '
        Me.txtAttachID.Location = New System.Drawing.Point(290, 48)
        Me.txtAttachID.Name = "txtAttachID"
        Me.txtAttachID.Size = New System.Drawing.Size(120, 21)
        Me.txtAttachID.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(432, 52)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 12)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "到站："
        '
        'txtDZText
        '
        Me.txtDZText.Location = New System.Drawing.Point(500, 48)
        Me.txtDZText.Name = "txtDZText"
        Me.txtDZText.Size = New System.Drawing.Size(120, 21)
        Me.txtDZText.TabIndex = 11
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(642, 52)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 12)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "货物名称："
        '
        'txtGoodsName
        '
        Me.txtGoodsName.Location = New System.Drawing.Point(710, 48)
        Me.txtGoodsName.Name = "txtGoodsName"
        Me.txtGoodsName.Size = New System.Drawing.Size(120, 21)
        Me.txtGoodsName.TabIndex = 13
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 82)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 12)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "托运人："
        '
        'txtTyUnitName
        '
        Me.txtTyUnitName.Location = New System.Drawing.Point(80, 78)
        Me.txtTyUnitName.Name = "txtTyUnitName"
        Me.txtTyUnitName.Size = New System.Drawing.Size(120, 21)
        Me.txtTyUnitName.TabIndex = 15
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(222, 82)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 12)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "收货人："
        '
        'txtShUnitName
        '
        Me.txtShUnitName.Location = New System.Drawing.Point(290, 78)
        Me.txtShUnitName.Name = "txtShUnitName"
        Me.txtShUnitName.Size = New System.Drawing.Size(120, 21)
        Me.txtShUnitName.TabIndex = 17
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(432, 82)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(65, 12)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "收货电话："
        '
        'txtShTel
        '
        Me.txtShTel.Location = New System.Drawing.Point(500, 78)
        Me.txtShTel.Name = "txtShTel"
        Me.txtShTel.Size = New System.Drawing.Size(120, 21)
        Me.txtShTel.TabIndex = 19
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(642, 82)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(41, 12)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "件数："
        '
        'txtJianshu
        '
        Me.txtJianshu.Location = New System.Drawing.Point(710, 78)
        Me.txtJianshu.Name = "txtJianshu"
        Me.txtJianshu.Size = New System.Drawing.Size(120, 21)
        Me.txtJianshu.TabIndex = 21
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(12, 112)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(65, 12)
        Me.Label10.TabIndex = 22
        Me.Label10.Text = "付款方式："
        '
        'cboYFWay
        '
        Me.cboYFWay.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboYFWay.FormattingEnabled = True
        Me.cboYFWay.Location = New System.Drawing.Point(80, 108)
        Me.cboYFWay.Name = "cboYFWay"
        Me.cboYFWay.Size = New System.Drawing.Size(120, 20)
        Me.cboYFWay.TabIndex = 23
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(222, 112)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(65, 12)
        Me.Label11.TabIndex = 24
        Me.Label11.Text = "已付运费："
        '
        'txtYFYF
        '
        Me.txtYFYF.Location = New System.Drawing.Point(290, 108)
        Me.txtYFYF.Name = "txtYFYF"
        Me.txtYFYF.Size = New System.Drawing.Size(120, 21)
        Me.txtYFYF.TabIndex = 25
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(432, 112)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(65, 12)
        Me.Label12.TabIndex = 26
        Me.Label12.Text = "提付运费："
        '
        'txtTFYF
        '
        Me.txtTFYF.Location = New System.Drawing.Point(500, 108)
        Me.txtTFYF.Name = "txtTFYF"
        Me.txtTFYF.Size = New System.Drawing.Size(120, 21)
        Me.txtTFYF.TabIndex = 27
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(642, 112)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(65, 12)
        Me.Label13.TabIndex = 28
        Me.Label13.Text = "代收运费："
        '
        'txtDSYF
        '
        Me.txtDSYF.Location = New System.Drawing.Point(710, 108)
        Me.txtDSYF.Name = "txtDSYF"
        Me.txtDSYF.Size = New System.Drawing.Size(120, 21)
        Me.txtDSYF.TabIndex = 29
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(12, 142)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(65, 12)
        Me.Label14.TabIndex = 30
        Me.Label14.Text = "代收货款："
        '
        'txtDSHK
        '
        Me.txtDSHK.Location = New System.Drawing.Point(80, 138)
        Me.txtDSHK.Name = "txtDSHK"
        Me.txtDSHK.Size = New System.Drawing.Size(120, 21)
        Me.txtDSHK.TabIndex = 31
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(222, 142)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(41, 12)
        Me.Label15.TabIndex = 32
        Me.Label15.Text = "备注："
        '
        'txtNote
        '
        Me.txtNote.Location = New System.Drawing.Point(290, 138)
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Size = New System.Drawing.Size(320, 21)
        Me.txtNote.TabIndex = 33
        '
        'dgView
        '
        Me.dgView.AllowUserToAddRows = False
        Me.dgView.AllowUserToDeleteRows = False
        Me.dgView.BackgroundColor = System.Drawing.SystemColors.Info
        Me.dgView.ColumnHeadersHeight = 25
        Me.dgView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DYDNo, Me.DAttachID, Me.DDZText, Me.DtyUnitName, Me.DshUnitName, Me.DshUnitTel, Me.DGoodsName, Me.DJianshu, Me.DTFYF, Me.DDSYF, Me.DDSHK})
        Me.dgView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgView.MultiSelect = False
        Me.dgView.ReadOnly = True
        Me.dgView.Location = New System.Drawing.Point(0, 170)
        Me.dgView.Name = "dgView"
        Me.dgView.RowHeadersWidth = 30
        Me.dgView.RowTemplate.Height = 23
        Me.dgView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgView.Size = New System.Drawing.Size(900, 330)
        Me.dgView.TabIndex = 34
        '
        'DYDNo
        '
        Me.DYDNo.DataPropertyName = "YDNo"
        Me.DYDNo.HeaderText = "运单号"
        Me.DYDNo.Name = "DYDNo"
        Me.DYDNo.ReadOnly = True
        Me.DYDNo.Width = 90
        '
        'DAttachID
        '
        Me.DAttachID.DataPropertyName = "AttachID"
        Me.DAttachID.HeaderText = "货号"
        Me.DAttachID.Name = "DAttachID"
        Me.DAttachID.ReadOnly = True
        Me.DAttachID.Width = 70
        '
        'DDZText
        '
        Me.DDZText.DataPropertyName = "DZText"
        Me.DDZText.HeaderText = "到站"
        Me.DDZText.Name = "DDZText"
        Me.DDZText.ReadOnly = True
        Me.DDZText.Width = 60
        '
        'DtyUnitName
        '
        Me.DtyUnitName.DataPropertyName = "tyUnitName"
        Me.DtyUnitName.HeaderText = "托运人"
        Me.DtyUnitName.Name = "DtyUnitName"
        Me.DtyUnitName.ReadOnly = True
        Me.DtyUnitName.Width = 80
        '
        'DshUnitName
        '
        Me.DshUnitName.DataPropertyName = "shUnitName"
        Me.DshUnitName.HeaderText = "收货人"
        Me.DshUnitName.Name = "DshUnitName"
        Me.DshUnitName.ReadOnly = True
        Me.DshUnitName.Width = 80
        '
        'DshUnitTel
        '
        Me.DshUnitTel.DataPropertyName = "shUnitTel"
        Me.DshUnitTel.HeaderText = "收货电话"
        Me.DshUnitTel.Name = "DshUnitTel"
        Me.DshUnitTel.ReadOnly = True
        Me.DshUnitTel.Width = 80
        '
        'DGoodsName
        '
        Me.DGoodsName.DataPropertyName = "GoodsName"
        Me.DGoodsName.HeaderText = "货物名称"
        Me.DGoodsName.Name = "DGoodsName"
        Me.DGoodsName.ReadOnly = True
        Me.DGoodsName.Width = 70
        '
        'DJianshu
        '
        Me.DJianshu.DataPropertyName = "Jianshu"
        Me.DJianshu.HeaderText = "件数"
        Me.DJianshu.Name = "DJianshu"
        Me.DJianshu.ReadOnly = True
        Me.DJianshu.Width = 40
        '
        'DTFYF
        '
        Me.DTFYF.DataPropertyName = "TFYF"
        Me.DTFYF.HeaderText = "提付运费"
        Me.DTFYF.Name = "DTFYF"
        Me.DTFYF.ReadOnly = True
        Me.DTFYF.Width = 60
        '
        'DDSYF
        '
        Me.DDSYF.DataPropertyName = "DSYF"
        Me.DDSYF.HeaderText = "代收运费"
        Me.DDSYF.Name = "DDSYF"
        Me.DDSYF.ReadOnly = True
        Me.DDSYF.Width = 60
        '
        'DDSHK
        '
        Me.DDSHK.DataPropertyName = "DaishouHK"
        Me.DDSHK.HeaderText = "代收货款"
        Me.DDSHK.Name = "DDSHK"
        Me.DDSHK.ReadOnly = True
        Me.DDSHK.Width = 60
        '
        'frmGetYDMen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 500)
        Me.Controls.Add(Me.dgView)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmGetYDMen"
        Me.Text = "运单手工录入"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.dgView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboZcdNo As System.Windows.Forms.ComboBox
    Friend WithEvents btnNewZcd As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtYDNo As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtAttachID As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtDZText As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtGoodsName As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtTyUnitName As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtShUnitName As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtShTel As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtJianshu As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cboYFWay As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtYFYF As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtTFYF As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtDSYF As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtDSHK As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtNote As System.Windows.Forms.TextBox
    Friend WithEvents dgView As System.Windows.Forms.DataGridView
    Friend WithEvents DYDNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DAttachID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DDZText As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DtyUnitName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DshUnitName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DshUnitTel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGoodsName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DJianshu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DTFYF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DDSYF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DDSHK As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
