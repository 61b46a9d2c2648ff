<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGoodsName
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
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.lblNN = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnDel = New System.Windows.Forms.Button
        Me.chkStoped = New System.Windows.Forms.CheckBox
        Me.txtNote = New System.Windows.Forms.TextBox
        Me.txtEDName = New System.Windows.Forms.TextBox
        Me.txtEDNo = New System.Windows.Forms.TextBox
        Me.btnNew = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.dgView = New System.Windows.Forms.DataGridView
        Me.DHNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DKPDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DEDNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DUnits = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.dgView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblNN)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnClose)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnDel)
        Me.SplitContainer1.Panel1.Controls.Add(Me.chkStoped)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtNote)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtEDName)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtEDNo)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnNew)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnOK)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label6)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label4)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.dgView)
        Me.SplitContainer1.Size = New System.Drawing.Size(589, 364)
        Me.SplitContainer1.SplitterDistance = 182
        Me.SplitContainer1.TabIndex = 8
        '
        'lblNN
        '
        Me.lblNN.AutoSize = True
        Me.lblNN.Location = New System.Drawing.Point(152, 18)
        Me.lblNN.Name = "lblNN"
        Me.lblNN.Size = New System.Drawing.Size(11, 12)
        Me.lblNN.TabIndex = 60
        Me.lblNN.Text = "0"
        '
        'btnClose
        '
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnClose.Location = New System.Drawing.Point(29, 305)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(134, 36)
        Me.btnClose.TabIndex = 57
        Me.btnClose.Text = "关闭窗口"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnDel
        '
        Me.btnDel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDel.Location = New System.Drawing.Point(29, 263)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(134, 36)
        Me.btnDel.TabIndex = 56
        Me.btnDel.Text = "删除"
        Me.btnDel.UseVisualStyleBackColor = True
        '
        'chkStoped
        '
        Me.chkStoped.AutoSize = True
        Me.chkStoped.Location = New System.Drawing.Point(53, 146)
        Me.chkStoped.Name = "chkStoped"
        Me.chkStoped.Size = New System.Drawing.Size(48, 16)
        Me.chkStoped.TabIndex = 53
        Me.chkStoped.Text = "共享"
        Me.chkStoped.UseVisualStyleBackColor = True
        '
        'txtNote
        '
        Me.txtNote.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNote.Location = New System.Drawing.Point(53, 79)
        Me.txtNote.Multiline = True
        Me.txtNote.Name = "txtNote"
        Me.txtNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNote.Size = New System.Drawing.Size(117, 61)
        Me.txtNote.TabIndex = 49
        '
        'txtEDName
        '
        Me.txtEDName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEDName.Location = New System.Drawing.Point(53, 44)
        Me.txtEDName.Name = "txtEDName"
        Me.txtEDName.Size = New System.Drawing.Size(117, 21)
        Me.txtEDName.TabIndex = 46
        '
        'txtEDNo
        '
        Me.txtEDNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEDNo.Location = New System.Drawing.Point(53, 11)
        Me.txtEDNo.Name = "txtEDNo"
        Me.txtEDNo.Size = New System.Drawing.Size(93, 21)
        Me.txtEDNo.TabIndex = 44
        '
        'btnNew
        '
        Me.btnNew.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnNew.Location = New System.Drawing.Point(29, 179)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(134, 36)
        Me.btnNew.TabIndex = 55
        Me.btnNew.Text = "新建"
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnOK.Location = New System.Drawing.Point(29, 221)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(134, 36)
        Me.btnOK.TabIndex = 54
        Me.btnOK.Text = "添加"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 147)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 12)
        Me.Label6.TabIndex = 52
        Me.Label6.Text = "状态："
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 79)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 12)
        Me.Label4.TabIndex = 48
        Me.Label4.Text = "说明："
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 12)
        Me.Label2.TabIndex = 45
        Me.Label2.Text = "名称："
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 12)
        Me.Label1.TabIndex = 43
        Me.Label1.Text = "编号："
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
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle16.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.dgView.ColumnHeadersHeight = 25
        Me.dgView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DHNo, Me.DKPDate, Me.DEDNo, Me.DUnits})
        Me.dgView.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgView.Location = New System.Drawing.Point(4, 3)
        Me.dgView.Name = "dgView"
        Me.dgView.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle17.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgView.RowHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.dgView.RowHeadersWidth = 30
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.White
        Me.dgView.RowsDefaultCellStyle = DataGridViewCellStyle18
        Me.dgView.RowTemplate.Height = 23
        Me.dgView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgView.Size = New System.Drawing.Size(393, 354)
        Me.dgView.TabIndex = 21
        '
        'DHNo
        '
        Me.DHNo.HeaderText = "编号"
        Me.DHNo.MaxInputLength = 50
        Me.DHNo.Name = "DHNo"
        Me.DHNo.ReadOnly = True
        Me.DHNo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DHNo.Width = 60
        '
        'DKPDate
        '
        Me.DKPDate.HeaderText = "名称"
        Me.DKPDate.Name = "DKPDate"
        Me.DKPDate.ReadOnly = True
        Me.DKPDate.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DEDNo
        '
        Me.DEDNo.HeaderText = "共享"
        Me.DEDNo.Name = "DEDNo"
        Me.DEDNo.ReadOnly = True
        Me.DEDNo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DEDNo.Width = 60
        '
        'DUnits
        '
        Me.DUnits.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DUnits.HeaderText = "说明"
        Me.DUnits.Name = "DUnits"
        Me.DUnits.ReadOnly = True
        '
        'frmGoodsName
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(589, 364)
        Me.Controls.Add(Me.SplitContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "frmGoodsName"
        Me.Text = "常用货物名称设置"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.dgView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents lblNN As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnDel As System.Windows.Forms.Button
    Friend WithEvents chkStoped As System.Windows.Forms.CheckBox
    Friend WithEvents txtNote As System.Windows.Forms.TextBox
    Friend WithEvents txtEDName As System.Windows.Forms.TextBox
    Friend WithEvents txtEDNo As System.Windows.Forms.TextBox
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dgView As System.Windows.Forms.DataGridView
    Friend WithEvents DHNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DKPDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DEDNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DUnits As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
