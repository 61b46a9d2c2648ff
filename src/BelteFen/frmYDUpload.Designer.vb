<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmYDUpload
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.dgView = New System.Windows.Forms.DataGridView
        Me.lblInfo = New System.Windows.Forms.Label
        Me.Button3 = New System.Windows.Forms.Button
        Me.Telephone = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GNameAll = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Fax = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Address = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DCardNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DYFYF = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DTFYF = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DDSKQCJE = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DJianshu = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DDSKYFJE = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DDSKSFJE = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DTotalYF = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DDSYF = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DDSHK = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DZSF = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DBJF = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DUserNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DYDNote = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.lblInfo)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(893, 71)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(506, 22)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(92, 36)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "刷新"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(604, 22)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(92, 36)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "上传"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'dgView
        '
        Me.dgView.AllowUserToAddRows = False
        Me.dgView.AllowUserToDeleteRows = False
        Me.dgView.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgView.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.dgView.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle3.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgView.ColumnHeadersHeight = 25
        Me.dgView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Telephone, Me.GNameAll, Me.Fax, Me.Address, Me.DCardNo, Me.DYFYF, Me.DTFYF, Me.DDSKQCJE, Me.DJianshu, Me.DDSKYFJE, Me.DDSKSFJE, Me.DTotalYF, Me.DDSYF, Me.DDSHK, Me.DZSF, Me.DBJF, Me.DUserNo, Me.DYDNote})
        Me.dgView.Location = New System.Drawing.Point(0, 77)
        Me.dgView.Name = "dgView"
        Me.dgView.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle4.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgView.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgView.RowHeadersWidth = 30
        Me.dgView.RowTemplate.Height = 23
        Me.dgView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgView.Size = New System.Drawing.Size(893, 461)
        Me.dgView.TabIndex = 13
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.Location = New System.Drawing.Point(33, 33)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(35, 14)
        Me.lblInfo.TabIndex = 2
        Me.lblInfo.Text = "统计"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(702, 22)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(92, 36)
        Me.Button3.TabIndex = 3
        Me.Button3.Text = "关闭"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Telephone
        '
        Me.Telephone.DataPropertyName = "Telephone"
        Me.Telephone.HeaderText = "受理日期"
        Me.Telephone.Name = "Telephone"
        Me.Telephone.ReadOnly = True
        Me.Telephone.Width = 80
        '
        'GNameAll
        '
        Me.GNameAll.HeaderText = "货物编号"
        Me.GNameAll.Name = "GNameAll"
        Me.GNameAll.ReadOnly = True
        Me.GNameAll.Width = 80
        '
        'Fax
        '
        Me.Fax.HeaderText = "到站"
        Me.Fax.Name = "Fax"
        Me.Fax.ReadOnly = True
        Me.Fax.Width = 60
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
        Me.DTFYF.Width = 90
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
        'DTotalYF
        '
        Me.DTotalYF.HeaderText = "提付运费"
        Me.DTotalYF.Name = "DTotalYF"
        Me.DTotalYF.ReadOnly = True
        Me.DTotalYF.Width = 70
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
        'DUserNo
        '
        Me.DUserNo.HeaderText = "操作员"
        Me.DUserNo.Name = "DUserNo"
        Me.DUserNo.ReadOnly = True
        Me.DUserNo.Width = 60
        '
        'DYDNote
        '
        Me.DYDNote.HeaderText = "其他说明"
        Me.DYDNote.Name = "DYDNote"
        Me.DYDNote.ReadOnly = True
        Me.DYDNote.Width = 120
        '
        'frmYDUpload
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(893, 541)
        Me.Controls.Add(Me.dgView)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Name = "frmYDUpload"
        Me.Text = "运单上传"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents dgView As System.Windows.Forms.DataGridView
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Telephone As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GNameAll As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fax As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Address As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DCardNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DYFYF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DTFYF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DDSKQCJE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DJianshu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DDSKYFJE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DDSKSFJE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DTotalYF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DDSYF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DDSHK As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DZSF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DBJF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DUserNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DYDNote As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
