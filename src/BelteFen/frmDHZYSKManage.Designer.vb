<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDHZYSKManage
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDHZYSKManage))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.tsbNewZcd = New System.Windows.Forms.ToolStripButton
        Me.tsbDelZcd = New System.Windows.Forms.ToolStripButton
        Me.tsbZcdView = New System.Windows.Forms.ToolStripButton
        Me.tsbPrintZcd = New System.Windows.Forms.ToolStripButton
        Me.tsbRefreshData = New System.Windows.Forms.ToolStripButton
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnExPort = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.dtptime12 = New System.Windows.Forms.DateTimePicker
        Me.dtptime11 = New System.Windows.Forms.DateTimePicker
        Me.Button1 = New System.Windows.Forms.Button
        Me.btnSearch = New System.Windows.Forms.Button
        Me.dgView = New System.Windows.Forms.DataGridView
        Me.Label2 = New System.Windows.Forms.Label
        Me.GNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GNameAll = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EDName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Fax = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Telephone = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DIsOK = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DIsPass = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DEdNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GNote = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.Aquamarine
        Me.ToolStrip1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNewZcd, Me.tsbDelZcd, Me.tsbZcdView, Me.tsbPrintZcd, Me.tsbRefreshData, Me.tsbClose})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(805, 25)
        Me.ToolStrip1.TabIndex = 3
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsbNewZcd
        '
        Me.tsbNewZcd.Image = CType(resources.GetObject("tsbNewZcd.Image"), System.Drawing.Image)
        Me.tsbNewZcd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNewZcd.Name = "tsbNewZcd"
        Me.tsbNewZcd.Size = New System.Drawing.Size(83, 22)
        Me.tsbNewZcd.Text = "录入回款"
        '
        'tsbDelZcd
        '
        Me.tsbDelZcd.Image = CType(resources.GetObject("tsbDelZcd.Image"), System.Drawing.Image)
        Me.tsbDelZcd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDelZcd.Name = "tsbDelZcd"
        Me.tsbDelZcd.Size = New System.Drawing.Size(83, 22)
        Me.tsbDelZcd.Text = "注销清单"
        '
        'tsbZcdView
        '
        Me.tsbZcdView.Image = CType(resources.GetObject("tsbZcdView.Image"), System.Drawing.Image)
        Me.tsbZcdView.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbZcdView.Name = "tsbZcdView"
        Me.tsbZcdView.Size = New System.Drawing.Size(83, 22)
        Me.tsbZcdView.Text = "查看明细"
        '
        'tsbPrintZcd
        '
        Me.tsbPrintZcd.Image = CType(resources.GetObject("tsbPrintZcd.Image"), System.Drawing.Image)
        Me.tsbPrintZcd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPrintZcd.Name = "tsbPrintZcd"
        Me.tsbPrintZcd.Size = New System.Drawing.Size(83, 22)
        Me.tsbPrintZcd.Text = "打印清单"
        '
        'tsbRefreshData
        '
        Me.tsbRefreshData.Image = CType(resources.GetObject("tsbRefreshData.Image"), System.Drawing.Image)
        Me.tsbRefreshData.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbRefreshData.Name = "tsbRefreshData"
        Me.tsbRefreshData.Size = New System.Drawing.Size(83, 22)
        Me.tsbRefreshData.Text = "刷新数据"
        '
        'tsbClose
        '
        Me.tsbClose.Image = CType(resources.GetObject("tsbClose.Image"), System.Drawing.Image)
        Me.tsbClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbClose.Name = "tsbClose"
        Me.tsbClose.Size = New System.Drawing.Size(55, 22)
        Me.tsbClose.Text = "关闭"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.btnExPort)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.dtptime12)
        Me.GroupBox1.Controls.Add(Me.dtptime11)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.btnSearch)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(0, 25)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(805, 114)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "回款管理"
        '
        'btnExPort
        '
        Me.btnExPort.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnExPort.Location = New System.Drawing.Point(704, 59)
        Me.btnExPort.Name = "btnExPort"
        Me.btnExPort.Size = New System.Drawing.Size(89, 38)
        Me.btnExPort.TabIndex = 22
        Me.btnExPort.Text = "导出"
        Me.btnExPort.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(369, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 14)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "至："
        '
        'dtptime12
        '
        Me.dtptime12.Location = New System.Drawing.Point(414, 24)
        Me.dtptime12.Name = "dtptime12"
        Me.dtptime12.Size = New System.Drawing.Size(165, 23)
        Me.dtptime12.TabIndex = 15
        '
        'dtptime11
        '
        Me.dtptime11.Location = New System.Drawing.Point(139, 24)
        Me.dtptime11.Name = "dtptime11"
        Me.dtptime11.Size = New System.Drawing.Size(166, 23)
        Me.dtptime11.TabIndex = 14
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Location = New System.Drawing.Point(609, 59)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(89, 38)
        Me.Button1.TabIndex = 11
        Me.Button1.Text = "打印"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSearch.Location = New System.Drawing.Point(609, 17)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(185, 36)
        Me.btnSearch.TabIndex = 10
        Me.btnSearch.Text = "查询"
        Me.btnSearch.UseVisualStyleBackColor = True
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
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgView.ColumnHeadersHeight = 25
        Me.dgView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.GNo, Me.GNameAll, Me.EDName, Me.Fax, Me.Telephone, Me.DIsOK, Me.DIsPass, Me.DEdNo, Me.GNote})
        Me.dgView.Location = New System.Drawing.Point(0, 144)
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
        Me.dgView.Size = New System.Drawing.Size(805, 393)
        Me.dgView.TabIndex = 14
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(60, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 14)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "回款时间："
        '
        'GNo
        '
        Me.GNo.HeaderText = "回款单号"
        Me.GNo.Name = "GNo"
        Me.GNo.ReadOnly = True
        Me.GNo.Width = 120
        '
        'GNameAll
        '
        Me.GNameAll.HeaderText = "录入时间"
        Me.GNameAll.Name = "GNameAll"
        Me.GNameAll.ReadOnly = True
        Me.GNameAll.Width = 90
        '
        'EDName
        '
        Me.EDName.HeaderText = "票数"
        Me.EDName.Name = "EDName"
        Me.EDName.ReadOnly = True
        Me.EDName.Width = 50
        '
        'Fax
        '
        Me.Fax.HeaderText = "代收货款"
        Me.Fax.Name = "Fax"
        Me.Fax.ReadOnly = True
        Me.Fax.Width = 70
        '
        'Telephone
        '
        Me.Telephone.DataPropertyName = "Telephone"
        Me.Telephone.HeaderText = "代收运费"
        Me.Telephone.Name = "Telephone"
        Me.Telephone.ReadOnly = True
        Me.Telephone.Width = 70
        '
        'DIsOK
        '
        Me.DIsOK.HeaderText = "回付运费"
        Me.DIsOK.Name = "DIsOK"
        Me.DIsOK.ReadOnly = True
        Me.DIsOK.Width = 70
        '
        'DIsPass
        '
        Me.DIsPass.HeaderText = "回款金额"
        Me.DIsPass.Name = "DIsPass"
        Me.DIsPass.ReadOnly = True
        Me.DIsPass.Width = 70
        '
        'DEdNo
        '
        Me.DEdNo.HeaderText = "经办人"
        Me.DEdNo.Name = "DEdNo"
        Me.DEdNo.ReadOnly = True
        '
        'GNote
        '
        Me.GNote.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.GNote.HeaderText = "备注"
        Me.GNote.Name = "GNote"
        Me.GNote.ReadOnly = True
        '
        'frmDHZYSKManage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(805, 539)
        Me.Controls.Add(Me.dgView)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Name = "frmDHZYSKManage"
        Me.Text = "转运货物回款管理"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbNewZcd As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbDelZcd As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbZcdView As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbPrintZcd As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbRefreshData As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnExPort As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtptime12 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtptime11 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents dgView As System.Windows.Forms.DataGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GNameAll As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EDName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fax As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Telephone As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DIsOK As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DIsPass As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DEdNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GNote As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
