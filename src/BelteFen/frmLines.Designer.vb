<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLines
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
        Me.Button1 = New System.Windows.Forms.Button
        Me.txtLineName = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.cboSheng1 = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.dgView = New System.Windows.Forms.DataGridView
        Me.DHNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DKPDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DZYL = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DCode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DEndLtdNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DIsFee = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DFeeType = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DJE = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DState = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DPY = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DPX = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DTel = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.txtTel = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtPX = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtPY = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblDgNo = New System.Windows.Forms.Label
        Me.txtFee = New System.Windows.Forms.TextBox
        Me.cboFeeType = New System.Windows.Forms.ComboBox
        Me.chkStop = New System.Windows.Forms.CheckBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.chkIsFee = New System.Windows.Forms.CheckBox
        Me.cboEndLtdNo = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.cboLineName = New System.Windows.Forms.ComboBox
        Me.cboState = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnDel = New System.Windows.Forms.Button
        Me.txtLineID = New System.Windows.Forms.TextBox
        Me.btnNew = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblLineCode = New System.Windows.Forms.Label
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
        Me.Panel3.Size = New System.Drawing.Size(859, 67)
        Me.Panel3.TabIndex = 6
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.txtLineName)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.cboSheng1)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.dgView)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 67)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(859, 487)
        Me.Panel1.TabIndex = 7
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Location = New System.Drawing.Point(688, 11)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(63, 22)
        Me.Button1.TabIndex = 26
        Me.Button1.Text = "查询"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'txtLineName
        '
        Me.txtLineName.Location = New System.Drawing.Point(540, 12)
        Me.txtLineName.Name = "txtLineName"
        Me.txtLineName.Size = New System.Drawing.Size(113, 21)
        Me.txtLineName.TabIndex = 25
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(469, 17)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(65, 12)
        Me.Label11.TabIndex = 24
        Me.Label11.Text = "线路名称："
        '
        'cboSheng1
        '
        Me.cboSheng1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSheng1.FormattingEnabled = True
        Me.cboSheng1.Location = New System.Drawing.Point(349, 14)
        Me.cboSheng1.Name = "cboSheng1"
        Me.cboSheng1.Size = New System.Drawing.Size(104, 20)
        Me.cboSheng1.TabIndex = 22
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(278, 18)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(65, 12)
        Me.Label10.TabIndex = 23
        Me.Label10.Text = "所属省份："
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
        Me.dgView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DHNo, Me.DKPDate, Me.DZYL, Me.DCode, Me.DEndLtdNo, Me.DIsFee, Me.DFeeType, Me.DJE, Me.DState, Me.DPY, Me.DPX, Me.DTel})
        Me.dgView.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgView.Location = New System.Drawing.Point(263, 44)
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
        Me.dgView.Size = New System.Drawing.Size(593, 440)
        Me.dgView.TabIndex = 21
        '
        'DHNo
        '
        Me.DHNo.HeaderText = "编号"
        Me.DHNo.MaxInputLength = 50
        Me.DHNo.Name = "DHNo"
        Me.DHNo.ReadOnly = True
        Me.DHNo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DHNo.Width = 50
        '
        'DKPDate
        '
        Me.DKPDate.HeaderText = "线路名称"
        Me.DKPDate.Name = "DKPDate"
        Me.DKPDate.ReadOnly = True
        Me.DKPDate.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DKPDate.Width = 70
        '
        'DZYL
        '
        Me.DZYL.HeaderText = "所属省份"
        Me.DZYL.Name = "DZYL"
        Me.DZYL.ReadOnly = True
        Me.DZYL.Width = 80
        '
        'DCode
        '
        Me.DCode.HeaderText = "城市编码"
        Me.DCode.Name = "DCode"
        Me.DCode.ReadOnly = True
        Me.DCode.Width = 60
        '
        'DEndLtdNo
        '
        Me.DEndLtdNo.HeaderText = "接收单位"
        Me.DEndLtdNo.Name = "DEndLtdNo"
        Me.DEndLtdNo.ReadOnly = True
        Me.DEndLtdNo.Width = 70
        '
        'DIsFee
        '
        Me.DIsFee.HeaderText = "手续费"
        Me.DIsFee.Name = "DIsFee"
        Me.DIsFee.ReadOnly = True
        Me.DIsFee.Width = 60
        '
        'DFeeType
        '
        Me.DFeeType.HeaderText = "收取方式"
        Me.DFeeType.Name = "DFeeType"
        Me.DFeeType.ReadOnly = True
        Me.DFeeType.Width = 60
        '
        'DJE
        '
        Me.DJE.HeaderText = "金额"
        Me.DJE.Name = "DJE"
        Me.DJE.ReadOnly = True
        Me.DJE.Width = 50
        '
        'DState
        '
        Me.DState.HeaderText = "禁用"
        Me.DState.Name = "DState"
        Me.DState.ReadOnly = True
        Me.DState.Width = 40
        '
        'DPY
        '
        Me.DPY.HeaderText = "拼音"
        Me.DPY.Name = "DPY"
        Me.DPY.ReadOnly = True
        Me.DPY.Width = 60
        '
        'DPX
        '
        Me.DPX.HeaderText = "排序"
        Me.DPX.Name = "DPX"
        Me.DPX.ReadOnly = True
        Me.DPX.Width = 60
        '
        'DTel
        '
        Me.DTel.HeaderText = "查货电话"
        Me.DTel.Name = "DTel"
        Me.DTel.ReadOnly = True
        Me.DTel.Width = 60
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lblLineCode)
        Me.Panel2.Controls.Add(Me.txtTel)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.txtPX)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.txtPY)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.lblDgNo)
        Me.Panel2.Controls.Add(Me.txtFee)
        Me.Panel2.Controls.Add(Me.cboFeeType)
        Me.Panel2.Controls.Add(Me.chkStop)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.chkIsFee)
        Me.Panel2.Controls.Add(Me.cboEndLtdNo)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.cboLineName)
        Me.Panel2.Controls.Add(Me.cboState)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.btnClose)
        Me.Panel2.Controls.Add(Me.btnDel)
        Me.Panel2.Controls.Add(Me.txtLineID)
        Me.Panel2.Controls.Add(Me.btnNew)
        Me.Panel2.Controls.Add(Me.btnOK)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(260, 487)
        Me.Panel2.TabIndex = 4
        '
        'txtTel
        '
        Me.txtTel.Location = New System.Drawing.Point(93, 186)
        Me.txtTel.Name = "txtTel"
        Me.txtTel.Size = New System.Drawing.Size(138, 21)
        Me.txtTel.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(23, 191)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(65, 12)
        Me.Label7.TabIndex = 37
        Me.Label7.Text = "查货电话："
        '
        'txtPX
        '
        Me.txtPX.Location = New System.Drawing.Point(93, 156)
        Me.txtPX.Name = "txtPX"
        Me.txtPX.Size = New System.Drawing.Size(138, 21)
        Me.txtPX.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(23, 161)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 12)
        Me.Label4.TabIndex = 35
        Me.Label4.Text = "排列序号："
        '
        'txtPY
        '
        Me.txtPY.Location = New System.Drawing.Point(93, 124)
        Me.txtPY.Name = "txtPY"
        Me.txtPY.Size = New System.Drawing.Size(138, 21)
        Me.txtPY.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(22, 130)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 12)
        Me.Label3.TabIndex = 33
        Me.Label3.Text = "助记拼音："
        '
        'lblDgNo
        '
        Me.lblDgNo.AutoSize = True
        Me.lblDgNo.Location = New System.Drawing.Point(184, 17)
        Me.lblDgNo.Name = "lblDgNo"
        Me.lblDgNo.Size = New System.Drawing.Size(11, 12)
        Me.lblDgNo.TabIndex = 32
        Me.lblDgNo.Text = "0"
        '
        'txtFee
        '
        Me.txtFee.Location = New System.Drawing.Point(108, 280)
        Me.txtFee.Name = "txtFee"
        Me.txtFee.Size = New System.Drawing.Size(147, 21)
        Me.txtFee.TabIndex = 10
        Me.txtFee.Text = "0.0"
        '
        'cboFeeType
        '
        Me.cboFeeType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFeeType.FormattingEnabled = True
        Me.cboFeeType.Location = New System.Drawing.Point(109, 246)
        Me.cboFeeType.Name = "cboFeeType"
        Me.cboFeeType.Size = New System.Drawing.Size(147, 20)
        Me.cboFeeType.TabIndex = 9
        '
        'chkStop
        '
        Me.chkStop.AutoSize = True
        Me.chkStop.Location = New System.Drawing.Point(49, 311)
        Me.chkStop.Name = "chkStop"
        Me.chkStop.Size = New System.Drawing.Size(84, 16)
        Me.chkStop.TabIndex = 11
        Me.chkStop.Text = "禁用该线路"
        Me.chkStop.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(3, 283)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(101, 12)
        Me.Label8.TabIndex = 28
        Me.Label8.Text = "收取金额或比值："
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(3, 249)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(101, 12)
        Me.Label9.TabIndex = 27
        Me.Label9.Text = "手续费收取方式："
        '
        'chkIsFee
        '
        Me.chkIsFee.AutoSize = True
        Me.chkIsFee.Location = New System.Drawing.Point(47, 220)
        Me.chkIsFee.Name = "chkIsFee"
        Me.chkIsFee.Size = New System.Drawing.Size(156, 16)
        Me.chkIsFee.TabIndex = 8
        Me.chkIsFee.Text = "该线路代收款收取手续费"
        Me.chkIsFee.UseVisualStyleBackColor = True
        '
        'cboEndLtdNo
        '
        Me.cboEndLtdNo.FormattingEnabled = True
        Me.cboEndLtdNo.Location = New System.Drawing.Point(94, 93)
        Me.cboEndLtdNo.Name = "cboEndLtdNo"
        Me.cboEndLtdNo.Size = New System.Drawing.Size(137, 20)
        Me.cboEndLtdNo.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(22, 98)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(65, 12)
        Me.Label6.TabIndex = 22
        Me.Label6.Text = "接收单位："
        '
        'cboLineName
        '
        Me.cboLineName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboLineName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboLineName.FormattingEnabled = True
        Me.cboLineName.Location = New System.Drawing.Point(94, 67)
        Me.cboLineName.Name = "cboLineName"
        Me.cboLineName.Size = New System.Drawing.Size(84, 20)
        Me.cboLineName.TabIndex = 3
        '
        'cboState
        '
        Me.cboState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboState.FormattingEnabled = True
        Me.cboState.Location = New System.Drawing.Point(94, 39)
        Me.cboState.Name = "cboState"
        Me.cboState.Size = New System.Drawing.Size(137, 20)
        Me.cboState.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(23, 43)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 12)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "所属省份："
        '
        'btnClose
        '
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnClose.Location = New System.Drawing.Point(69, 423)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(134, 36)
        Me.btnClose.TabIndex = 15
        Me.btnClose.Text = "关闭窗口"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnDel
        '
        Me.btnDel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDel.Location = New System.Drawing.Point(69, 381)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(134, 36)
        Me.btnDel.TabIndex = 14
        Me.btnDel.Text = "删除"
        Me.btnDel.UseVisualStyleBackColor = True
        '
        'txtLineID
        '
        Me.txtLineID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLineID.Location = New System.Drawing.Point(94, 12)
        Me.txtLineID.Name = "txtLineID"
        Me.txtLineID.Size = New System.Drawing.Size(84, 21)
        Me.txtLineID.TabIndex = 1
        '
        'btnNew
        '
        Me.btnNew.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnNew.Location = New System.Drawing.Point(69, 339)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(64, 36)
        Me.btnNew.TabIndex = 13
        Me.btnNew.Text = "新建"
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnOK.Location = New System.Drawing.Point(139, 339)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(64, 36)
        Me.btnOK.TabIndex = 12
        Me.btnOK.Text = "添加"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(23, 70)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 12)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "线路名称："
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(23, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "线路编号："
        '
        'lblLineCode
        '
        Me.lblLineCode.AutoSize = True
        Me.lblLineCode.Location = New System.Drawing.Point(184, 70)
        Me.lblLineCode.Name = "lblLineCode"
        Me.lblLineCode.Size = New System.Drawing.Size(11, 12)
        Me.lblLineCode.TabIndex = 39
        Me.lblLineCode.Text = "0"
        '
        'frmLines
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(859, 554)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel3)
        Me.Name = "frmLines"
        Me.Text = "线路管理"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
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
    Friend WithEvents txtLineID As System.Windows.Forms.TextBox
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboState As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboLineName As System.Windows.Forms.ComboBox
    Friend WithEvents cboEndLtdNo As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtFee As System.Windows.Forms.TextBox
    Friend WithEvents cboFeeType As System.Windows.Forms.ComboBox
    Friend WithEvents chkStop As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents chkIsFee As System.Windows.Forms.CheckBox
    Friend WithEvents lblDgNo As System.Windows.Forms.Label
    Friend WithEvents txtPY As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtPX As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtTel As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents DHNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DKPDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DZYL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DEndLtdNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DIsFee As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DFeeType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DJE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DState As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DPY As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DPX As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DTel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cboSheng1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents txtLineName As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblLineCode As System.Windows.Forms.Label
End Class
