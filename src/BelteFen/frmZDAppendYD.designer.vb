<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmZDAppendYD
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
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtJianshu = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtZSF = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtBJF = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtDSHK = New System.Windows.Forms.TextBox
        Me.txtDSYF = New System.Windows.Forms.TextBox
        Me.txtTFYF = New System.Windows.Forms.TextBox
        Me.txtYFYF = New System.Windows.Forms.TextBox
        Me.txtPiaoshu = New System.Windows.Forms.TextBox
        Me.lblNo = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblTNo = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.dgView = New System.Windows.Forms.DataGridView
        Me.DXZ = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.DSourceName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GNameAll = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Telephone = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Fax = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Address = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DCardNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DYFYF = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DTFYF = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DDSKQCJE = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DJianshu = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DDSKYFJE = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DDSKSFJE = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DDSKYE = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DDSYF = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DDSHK = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DZSF = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DBJF = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DUPSate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DYDNote = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsbCancel = New System.Windows.Forms.ToolStripMenuItem
        Me.tsbSellect = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtJianshu)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.txtZSF)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtBJF)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtDSHK)
        Me.GroupBox1.Controls.Add(Me.txtDSYF)
        Me.GroupBox1.Controls.Add(Me.txtTFYF)
        Me.GroupBox1.Controls.Add(Me.txtYFYF)
        Me.GroupBox1.Controls.Add(Me.txtPiaoshu)
        Me.GroupBox1.Controls.Add(Me.lblNo)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.lblTNo)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(831, 121)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        '
        'txtJianshu
        '
        Me.txtJianshu.Location = New System.Drawing.Point(269, 48)
        Me.txtJianshu.Name = "txtJianshu"
        Me.txtJianshu.Size = New System.Drawing.Size(79, 23)
        Me.txtJianshu.TabIndex = 43
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(187, 54)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(77, 14)
        Me.Label18.TabIndex = 42
        Me.Label18.Text = "合计件数："
        '
        'txtZSF
        '
        Me.txtZSF.Location = New System.Drawing.Point(439, 79)
        Me.txtZSF.Name = "txtZSF"
        Me.txtZSF.Size = New System.Drawing.Size(73, 23)
        Me.txtZSF.TabIndex = 21
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(356, 85)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 14)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "直 送 费："
        '
        'txtBJF
        '
        Me.txtBJF.Location = New System.Drawing.Point(605, 78)
        Me.txtBJF.Name = "txtBJF"
        Me.txtBJF.Size = New System.Drawing.Size(89, 23)
        Me.txtBJF.TabIndex = 19
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(523, 83)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(77, 14)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "保 价 费："
        '
        'txtDSHK
        '
        Me.txtDSHK.Location = New System.Drawing.Point(269, 79)
        Me.txtDSHK.Name = "txtDSHK"
        Me.txtDSHK.Size = New System.Drawing.Size(79, 23)
        Me.txtDSHK.TabIndex = 13
        '
        'txtDSYF
        '
        Me.txtDSYF.Location = New System.Drawing.Point(110, 79)
        Me.txtDSYF.Name = "txtDSYF"
        Me.txtDSYF.Size = New System.Drawing.Size(69, 23)
        Me.txtDSYF.TabIndex = 12
        '
        'txtTFYF
        '
        Me.txtTFYF.Location = New System.Drawing.Point(605, 48)
        Me.txtTFYF.Name = "txtTFYF"
        Me.txtTFYF.Size = New System.Drawing.Size(89, 23)
        Me.txtTFYF.TabIndex = 11
        '
        'txtYFYF
        '
        Me.txtYFYF.Location = New System.Drawing.Point(439, 48)
        Me.txtYFYF.Name = "txtYFYF"
        Me.txtYFYF.Size = New System.Drawing.Size(73, 23)
        Me.txtYFYF.TabIndex = 10
        '
        'txtPiaoshu
        '
        Me.txtPiaoshu.Location = New System.Drawing.Point(110, 48)
        Me.txtPiaoshu.Name = "txtPiaoshu"
        Me.txtPiaoshu.Size = New System.Drawing.Size(69, 23)
        Me.txtPiaoshu.TabIndex = 9
        '
        'lblNo
        '
        Me.lblNo.AutoSize = True
        Me.lblNo.Location = New System.Drawing.Point(110, 21)
        Me.lblNo.Name = "lblNo"
        Me.lblNo.Size = New System.Drawing.Size(133, 14)
        Me.lblNo.TabIndex = 8
        Me.lblNo.Text = "00001-00002-000001"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(187, 85)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(77, 14)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "代收货款："
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(27, 87)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(77, 14)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "代收运费："
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(523, 54)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 14)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "提付运费："
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(356, 51)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 14)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "已付运费："
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(27, 54)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 14)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "合计票数："
        '
        'lblTNo
        '
        Me.lblTNo.AutoSize = True
        Me.lblTNo.Location = New System.Drawing.Point(27, 21)
        Me.lblTNo.Name = "lblTNo"
        Me.lblTNo.Size = New System.Drawing.Size(77, 14)
        Me.lblTNo.TabIndex = 1
        Me.lblTNo.Text = "单据编号："
        '
        'btnCancel
        '
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCancel.Location = New System.Drawing.Point(439, 553)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(122, 37)
        Me.btnCancel.TabIndex = 14
        Me.btnCancel.Text = "放弃追加"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnOK.Location = New System.Drawing.Point(269, 553)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(139, 38)
        Me.btnOK.TabIndex = 13
        Me.btnOK.Text = "确定追加"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'dgView
        '
        Me.dgView.AllowUserToAddRows = False
        Me.dgView.AllowUserToDeleteRows = False
        Me.dgView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgView.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.dgView.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgView.ColumnHeadersHeight = 25
        Me.dgView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DXZ, Me.DSourceName, Me.GNo, Me.GName, Me.GNameAll, Me.Telephone, Me.Fax, Me.Address, Me.DCardNo, Me.DYFYF, Me.DTFYF, Me.DDSKQCJE, Me.DJianshu, Me.DDSKYFJE, Me.DDSKSFJE, Me.DDSKYE, Me.DDSYF, Me.DDSHK, Me.DZSF, Me.DBJF, Me.DUPSate, Me.DYDNote})
        Me.dgView.ContextMenuStrip = Me.ContextMenuStrip1
        Me.dgView.Location = New System.Drawing.Point(0, 127)
        Me.dgView.Name = "dgView"
        Me.dgView.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle2.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgView.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgView.RowHeadersWidth = 30
        Me.dgView.RowTemplate.Height = 23
        Me.dgView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgView.Size = New System.Drawing.Size(831, 420)
        Me.dgView.TabIndex = 15
        '
        'DXZ
        '
        Me.DXZ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DXZ.HeaderText = "选择"
        Me.DXZ.Name = "DXZ"
        Me.DXZ.Width = 40
        '
        'DSourceName
        '
        Me.DSourceName.HeaderText = "运单来源"
        Me.DSourceName.Name = "DSourceName"
        Me.DSourceName.ReadOnly = True
        Me.DSourceName.Width = 80
        '
        'GNo
        '
        Me.GNo.HeaderText = "运单号"
        Me.GNo.Name = "GNo"
        Me.GNo.ReadOnly = True
        '
        'GName
        '
        Me.GName.HeaderText = "序号"
        Me.GName.Name = "GName"
        Me.GName.ReadOnly = True
        Me.GName.Width = 40
        '
        'GNameAll
        '
        Me.GNameAll.HeaderText = "附件号"
        Me.GNameAll.Name = "GNameAll"
        Me.GNameAll.ReadOnly = True
        Me.GNameAll.Width = 80
        '
        'Telephone
        '
        Me.Telephone.DataPropertyName = "Telephone"
        Me.Telephone.HeaderText = "受理日期"
        Me.Telephone.Name = "Telephone"
        Me.Telephone.ReadOnly = True
        Me.Telephone.Width = 90
        '
        'Fax
        '
        Me.Fax.HeaderText = "到达地点"
        Me.Fax.Name = "Fax"
        Me.Fax.ReadOnly = True
        Me.Fax.Width = 80
        '
        'Address
        '
        Me.Address.DataPropertyName = "Address"
        Me.Address.HeaderText = "托运单位"
        Me.Address.Name = "Address"
        Me.Address.ReadOnly = True
        Me.Address.Width = 70
        '
        'DCardNo
        '
        Me.DCardNo.HeaderText = "托运电话"
        Me.DCardNo.Name = "DCardNo"
        Me.DCardNo.ReadOnly = True
        Me.DCardNo.Width = 80
        '
        'DYFYF
        '
        Me.DYFYF.HeaderText = "收货单位"
        Me.DYFYF.Name = "DYFYF"
        Me.DYFYF.ReadOnly = True
        Me.DYFYF.Width = 70
        '
        'DTFYF
        '
        Me.DTFYF.HeaderText = "收货电话"
        Me.DTFYF.Name = "DTFYF"
        Me.DTFYF.ReadOnly = True
        Me.DTFYF.Width = 70
        '
        'DDSKQCJE
        '
        Me.DDSKQCJE.HeaderText = "货物名称"
        Me.DDSKQCJE.Name = "DDSKQCJE"
        Me.DDSKQCJE.ReadOnly = True
        Me.DDSKQCJE.Width = 70
        '
        'DJianshu
        '
        Me.DJianshu.HeaderText = "件数"
        Me.DJianshu.Name = "DJianshu"
        Me.DJianshu.ReadOnly = True
        Me.DJianshu.Width = 46
        '
        'DDSKYFJE
        '
        Me.DDSKYFJE.HeaderText = "已付运费"
        Me.DDSKYFJE.Name = "DDSKYFJE"
        Me.DDSKYFJE.ReadOnly = True
        Me.DDSKYFJE.Width = 70
        '
        'DDSKSFJE
        '
        Me.DDSKSFJE.HeaderText = "付款方式"
        Me.DDSKSFJE.Name = "DDSKSFJE"
        Me.DDSKSFJE.ReadOnly = True
        Me.DDSKSFJE.Width = 70
        '
        'DDSKYE
        '
        Me.DDSKYE.HeaderText = "提付运费"
        Me.DDSKYE.Name = "DDSKYE"
        Me.DDSKYE.ReadOnly = True
        Me.DDSKYE.Width = 70
        '
        'DDSYF
        '
        Me.DDSYF.HeaderText = "代收运费"
        Me.DDSYF.Name = "DDSYF"
        Me.DDSYF.ReadOnly = True
        Me.DDSYF.Width = 70
        '
        'DDSHK
        '
        Me.DDSHK.HeaderText = "代收货款"
        Me.DDSHK.Name = "DDSHK"
        Me.DDSHK.ReadOnly = True
        Me.DDSHK.Width = 70
        '
        'DZSF
        '
        Me.DZSF.HeaderText = "直送费"
        Me.DZSF.Name = "DZSF"
        Me.DZSF.ReadOnly = True
        Me.DZSF.Width = 60
        '
        'DBJF
        '
        Me.DBJF.HeaderText = "保价费"
        Me.DBJF.Name = "DBJF"
        Me.DBJF.ReadOnly = True
        Me.DBJF.Width = 60
        '
        'DUPSate
        '
        Me.DUPSate.HeaderText = "上传状态"
        Me.DUPSate.Name = "DUPSate"
        Me.DUPSate.ReadOnly = True
        Me.DUPSate.Width = 70
        '
        'DYDNote
        '
        Me.DYDNote.HeaderText = "备注"
        Me.DYDNote.Name = "DYDNote"
        Me.DYDNote.ReadOnly = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbCancel, Me.tsbSellect})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(153, 70)
        '
        'tsbCancel
        '
        Me.tsbCancel.Name = "tsbCancel"
        Me.tsbCancel.Size = New System.Drawing.Size(152, 22)
        Me.tsbCancel.Text = "全部取消"
        '
        'tsbSellect
        '
        Me.tsbSellect.Name = "tsbSellect"
        Me.tsbSellect.Size = New System.Drawing.Size(152, 22)
        Me.tsbSellect.Text = "全部选择"
        '
        'frmZDAppendYD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(831, 598)
        Me.Controls.Add(Me.dgView)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Name = "frmZDAppendYD"
        Me.Text = "追加运单"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtJianshu As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtZSF As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtBJF As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtDSHK As System.Windows.Forms.TextBox
    Friend WithEvents txtDSYF As System.Windows.Forms.TextBox
    Friend WithEvents txtTFYF As System.Windows.Forms.TextBox
    Friend WithEvents txtYFYF As System.Windows.Forms.TextBox
    Friend WithEvents txtPiaoshu As System.Windows.Forms.TextBox
    Friend WithEvents lblNo As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblTNo As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents dgView As System.Windows.Forms.DataGridView
    Friend WithEvents DXZ As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DSourceName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GNameAll As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Telephone As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fax As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Address As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DCardNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DYFYF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DTFYF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DDSKQCJE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DJianshu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DDSKYFJE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DDSKSFJE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DDSKYE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DDSYF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DDSHK As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DZSF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DBJF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DUPSate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DYDNote As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsbCancel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbSellect As System.Windows.Forms.ToolStripMenuItem
End Class
