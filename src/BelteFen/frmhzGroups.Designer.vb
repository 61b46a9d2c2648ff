<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmhzGroups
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.dgView = New System.Windows.Forms.DataGridView
        Me.DHNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DKPDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DZYL = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DCity = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Dcode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DhzType = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DLtdType = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Doubbl = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Dyfinbl = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DState = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.btnNet = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtTFInbl = New System.Windows.Forms.TextBox
        Me.txtYFoutbl = New System.Windows.Forms.TextBox
        Me.chkStoped = New System.Windows.Forms.CheckBox
        Me.cbohzType = New System.Windows.Forms.ComboBox
        Me.cboCity = New System.Windows.Forms.ComboBox
        Me.cboState = New System.Windows.Forms.ComboBox
        Me.txtLtdShortName = New System.Windows.Forms.TextBox
        Me.cboLtdType = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnDel = New System.Windows.Forms.Button
        Me.txtLtdName = New System.Windows.Forms.TextBox
        Me.txtLtdNo = New System.Windows.Forms.TextBox
        Me.btnNew = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        CType(Me.dgView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.LightSeaGreen
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(800, 67)
        Me.Panel3.TabIndex = 6
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.dgView)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 67)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(800, 462)
        Me.Panel1.TabIndex = 7
        '
        'dgView
        '
        Me.dgView.AllowUserToAddRows = False
        Me.dgView.AllowUserToResizeRows = False
        Me.dgView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgView.BackgroundColor = System.Drawing.SystemColors.Info
        Me.dgView.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgView.ColumnHeadersHeight = 25
        Me.dgView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DHNo, Me.DKPDate, Me.DZYL, Me.DCity, Me.Dcode, Me.DhzType, Me.DLtdType, Me.Doubbl, Me.Dyfinbl, Me.DState})
        Me.dgView.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgView.Location = New System.Drawing.Point(271, 3)
        Me.dgView.Name = "dgView"
        Me.dgView.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgView.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgView.RowHeadersWidth = 30
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        Me.dgView.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.dgView.RowTemplate.Height = 23
        Me.dgView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgView.Size = New System.Drawing.Size(526, 456)
        Me.dgView.TabIndex = 21
        '
        'DHNo
        '
        Me.DHNo.HeaderText = "单位编号"
        Me.DHNo.MaxInputLength = 50
        Me.DHNo.Name = "DHNo"
        Me.DHNo.ReadOnly = True
        Me.DHNo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DHNo.Width = 60
        '
        'DKPDate
        '
        Me.DKPDate.HeaderText = "单位名称"
        Me.DKPDate.Name = "DKPDate"
        Me.DKPDate.ReadOnly = True
        Me.DKPDate.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DZYL
        '
        Me.DZYL.HeaderText = "单位简称"
        Me.DZYL.Name = "DZYL"
        Me.DZYL.ReadOnly = True
        Me.DZYL.Width = 80
        '
        'DCity
        '
        Me.DCity.HeaderText = "所在城市"
        Me.DCity.Name = "DCity"
        Me.DCity.ReadOnly = True
        Me.DCity.Width = 80
        '
        'Dcode
        '
        Me.Dcode.HeaderText = "主站编号"
        Me.Dcode.Name = "Dcode"
        Me.Dcode.ReadOnly = True
        Me.Dcode.Width = 60
        '
        'DhzType
        '
        Me.DhzType.HeaderText = "合作类型"
        Me.DhzType.Name = "DhzType"
        Me.DhzType.ReadOnly = True
        Me.DhzType.Width = 60
        '
        'DLtdType
        '
        Me.DLtdType.HeaderText = "单位类型"
        Me.DLtdType.Name = "DLtdType"
        Me.DLtdType.ReadOnly = True
        Me.DLtdType.Width = 60
        '
        'Doubbl
        '
        Me.Doubbl.HeaderText = "本地提成出发货"
        Me.Doubbl.Name = "Doubbl"
        Me.Doubbl.ReadOnly = True
        '
        'Dyfinbl
        '
        Me.Dyfinbl.HeaderText = "本地提成到达货"
        Me.Dyfinbl.Name = "Dyfinbl"
        Me.Dyfinbl.ReadOnly = True
        '
        'DState
        '
        Me.DState.HeaderText = "状态"
        Me.DState.Name = "DState"
        Me.DState.ReadOnly = True
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.btnNet)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.txtTFInbl)
        Me.Panel2.Controls.Add(Me.txtYFoutbl)
        Me.Panel2.Controls.Add(Me.chkStoped)
        Me.Panel2.Controls.Add(Me.cbohzType)
        Me.Panel2.Controls.Add(Me.cboCity)
        Me.Panel2.Controls.Add(Me.cboState)
        Me.Panel2.Controls.Add(Me.txtLtdShortName)
        Me.Panel2.Controls.Add(Me.cboLtdType)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.btnClose)
        Me.Panel2.Controls.Add(Me.btnDel)
        Me.Panel2.Controls.Add(Me.txtLtdName)
        Me.Panel2.Controls.Add(Me.txtLtdNo)
        Me.Panel2.Controls.Add(Me.btnNew)
        Me.Panel2.Controls.Add(Me.btnOK)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(265, 462)
        Me.Panel2.TabIndex = 4
        '
        'btnNet
        '
        Me.btnNet.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnNet.Location = New System.Drawing.Point(182, 41)
        Me.btnNet.Name = "btnNet"
        Me.btnNet.Size = New System.Drawing.Size(68, 23)
        Me.btnNet.TabIndex = 38
        Me.btnNet.Text = "联网检索"
        Me.btnNet.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(32, 171)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(65, 12)
        Me.Label11.TabIndex = 37
        Me.Label11.Text = "所在城市："
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label10.Location = New System.Drawing.Point(226, 260)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(16, 16)
        Me.Label10.TabIndex = 36
        Me.Label10.Text = "%"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label9.Location = New System.Drawing.Point(225, 227)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(16, 16)
        Me.Label9.TabIndex = 35
        Me.Label9.Text = "%"
        '
        'txtTFInbl
        '
        Me.txtTFInbl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTFInbl.Location = New System.Drawing.Point(139, 255)
        Me.txtTFInbl.Name = "txtTFInbl"
        Me.txtTFInbl.Size = New System.Drawing.Size(83, 21)
        Me.txtTFInbl.TabIndex = 16
        Me.txtTFInbl.Text = "0.0"
        '
        'txtYFoutbl
        '
        Me.txtYFoutbl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtYFoutbl.Location = New System.Drawing.Point(139, 223)
        Me.txtYFoutbl.Name = "txtYFoutbl"
        Me.txtYFoutbl.Size = New System.Drawing.Size(83, 21)
        Me.txtYFoutbl.TabIndex = 15
        Me.txtYFoutbl.Text = "0.0"
        '
        'chkStoped
        '
        Me.chkStoped.AutoSize = True
        Me.chkStoped.Location = New System.Drawing.Point(79, 291)
        Me.chkStoped.Name = "chkStoped"
        Me.chkStoped.Size = New System.Drawing.Size(84, 16)
        Me.chkStoped.TabIndex = 17
        Me.chkStoped.Text = "禁用此单位"
        Me.chkStoped.UseVisualStyleBackColor = True
        '
        'cbohzType
        '
        Me.cbohzType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbohzType.FormattingEnabled = True
        Me.cbohzType.Location = New System.Drawing.Point(103, 197)
        Me.cbohzType.Name = "cbohzType"
        Me.cbohzType.Size = New System.Drawing.Size(147, 20)
        Me.cbohzType.TabIndex = 14
        '
        'cboCity
        '
        Me.cboCity.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboCity.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboCity.FormattingEnabled = True
        Me.cboCity.Location = New System.Drawing.Point(103, 165)
        Me.cboCity.Name = "cboCity"
        Me.cboCity.Size = New System.Drawing.Size(147, 20)
        Me.cboCity.TabIndex = 13
        '
        'cboState
        '
        Me.cboState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboState.FormattingEnabled = True
        Me.cboState.Location = New System.Drawing.Point(103, 136)
        Me.cboState.Name = "cboState"
        Me.cboState.Size = New System.Drawing.Size(147, 20)
        Me.cboState.TabIndex = 12
        '
        'txtLtdShortName
        '
        Me.txtLtdShortName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLtdShortName.Location = New System.Drawing.Point(103, 104)
        Me.txtLtdShortName.Name = "txtLtdShortName"
        Me.txtLtdShortName.Size = New System.Drawing.Size(147, 21)
        Me.txtLtdShortName.TabIndex = 11
        '
        'cboLtdType
        '
        Me.cboLtdType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLtdType.FormattingEnabled = True
        Me.cboLtdType.Location = New System.Drawing.Point(103, 11)
        Me.cboLtdType.Name = "cboLtdType"
        Me.cboLtdType.Size = New System.Drawing.Size(138, 20)
        Me.cboLtdType.TabIndex = 27
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(32, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(65, 12)
        Me.Label7.TabIndex = 26
        Me.Label7.Text = "单位类型："
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(32, 257)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(101, 12)
        Me.Label6.TabIndex = 25
        Me.Label6.Text = "本地提成(到达货)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(32, 231)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(101, 12)
        Me.Label5.TabIndex = 24
        Me.Label5.Text = "本地提成(出发货)"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(32, 202)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(65, 12)
        Me.Label8.TabIndex = 23
        Me.Label8.Text = "合作类型："
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(32, 141)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 12)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "所在省份："
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(32, 108)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 12)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "单位简称："
        '
        'btnClose
        '
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnClose.Location = New System.Drawing.Point(79, 407)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(134, 36)
        Me.btnClose.TabIndex = 20
        Me.btnClose.Text = "关闭窗口"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnDel
        '
        Me.btnDel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDel.Location = New System.Drawing.Point(79, 365)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(134, 36)
        Me.btnDel.TabIndex = 19
        Me.btnDel.Text = "删除"
        Me.btnDel.UseVisualStyleBackColor = True
        '
        'txtLtdName
        '
        Me.txtLtdName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLtdName.Location = New System.Drawing.Point(103, 71)
        Me.txtLtdName.Name = "txtLtdName"
        Me.txtLtdName.Size = New System.Drawing.Size(147, 21)
        Me.txtLtdName.TabIndex = 10
        '
        'txtLtdNo
        '
        Me.txtLtdNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLtdNo.Location = New System.Drawing.Point(103, 42)
        Me.txtLtdNo.Name = "txtLtdNo"
        Me.txtLtdNo.Size = New System.Drawing.Size(73, 21)
        Me.txtLtdNo.TabIndex = 9
        '
        'btnNew
        '
        Me.btnNew.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnNew.Location = New System.Drawing.Point(79, 323)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(64, 36)
        Me.btnNew.TabIndex = 8
        Me.btnNew.Text = "新建"
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnOK.Location = New System.Drawing.Point(149, 323)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(64, 36)
        Me.btnOK.TabIndex = 18
        Me.btnOK.Text = "添加"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(32, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 12)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "单位名称："
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(32, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "单位编号："
        '
        'frmhzGroups
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(800, 529)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel3)
        Me.Name = "frmhzGroups"
        Me.Text = "合作单位管理"
        Me.Panel1.ResumeLayout(False)
        CType(Me.dgView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents dgView As System.Windows.Forms.DataGridView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnDel As System.Windows.Forms.Button
    Friend WithEvents txtLtdName As System.Windows.Forms.TextBox
    Friend WithEvents txtLtdNo As System.Windows.Forms.TextBox
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cboLtdType As System.Windows.Forms.ComboBox
    Friend WithEvents cboCity As System.Windows.Forms.ComboBox
    Friend WithEvents cboState As System.Windows.Forms.ComboBox
    Friend WithEvents txtLtdShortName As System.Windows.Forms.TextBox
    Friend WithEvents cbohzType As System.Windows.Forms.ComboBox
    Friend WithEvents chkStoped As System.Windows.Forms.CheckBox
    Friend WithEvents txtTFInbl As System.Windows.Forms.TextBox
    Friend WithEvents txtYFoutbl As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents DHNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DKPDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DZYL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DCity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Dcode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DhzType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DLtdType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Doubbl As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Dyfinbl As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DState As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btnNet As System.Windows.Forms.Button
End Class
