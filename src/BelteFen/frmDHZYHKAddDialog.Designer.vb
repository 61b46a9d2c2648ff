<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDHZYHKAddDialog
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
      Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
      Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
      Me.dgView = New System.Windows.Forms.DataGridView()
      Me.btnok = New System.Windows.Forms.Button()
      Me.btncancel = New System.Windows.Forms.Button()
      Me.GNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
      Me.DYDNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
      Me.GNameAll = New System.Windows.Forms.DataGridViewTextBoxColumn()
      Me.EDName = New System.Windows.Forms.DataGridViewTextBoxColumn()
      Me.Dshtel = New System.Windows.Forms.DataGridViewTextBoxColumn()
      Me.Fax = New System.Windows.Forms.DataGridViewTextBoxColumn()
      Me.Telephone = New System.Windows.Forms.DataGridViewTextBoxColumn()
      Me.DIsOK = New System.Windows.Forms.DataGridViewTextBoxColumn()
      Me.DYFway = New System.Windows.Forms.DataGridViewTextBoxColumn()
      Me.DIsPass = New System.Windows.Forms.DataGridViewTextBoxColumn()
      Me.GNote = New System.Windows.Forms.DataGridViewTextBoxColumn()
      CType(Me.dgView, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.SuspendLayout()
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
      DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
      DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.GradientActiveCaption
      DataGridViewCellStyle4.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
      DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
      DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
      DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
      DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
      Me.dgView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
      Me.dgView.ColumnHeadersHeight = 25
      Me.dgView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.GNo, Me.DYDNo, Me.GNameAll, Me.EDName, Me.Dshtel, Me.Fax, Me.Telephone, Me.DIsOK, Me.DYFway, Me.DIsPass, Me.GNote})
      Me.dgView.Location = New System.Drawing.Point(3, 2)
      Me.dgView.Name = "dgView"
      Me.dgView.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
      DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
      DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.GradientActiveCaption
      DataGridViewCellStyle5.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
      DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
      DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
      DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
      DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
      Me.dgView.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
      Me.dgView.RowHeadersWidth = 30
      Me.dgView.RowTemplate.Height = 23
      Me.dgView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
      Me.dgView.Size = New System.Drawing.Size(962, 538)
      Me.dgView.TabIndex = 15
      '
      'btnok
      '
      Me.btnok.Location = New System.Drawing.Point(379, 546)
      Me.btnok.Name = "btnok"
      Me.btnok.Size = New System.Drawing.Size(113, 36)
      Me.btnok.TabIndex = 16
      Me.btnok.Text = "确定"
      Me.btnok.UseVisualStyleBackColor = True
      '
      'btncancel
      '
      Me.btncancel.Location = New System.Drawing.Point(520, 546)
      Me.btncancel.Name = "btncancel"
      Me.btncancel.Size = New System.Drawing.Size(124, 36)
      Me.btncancel.TabIndex = 17
      Me.btncancel.Text = "取消"
      Me.btncancel.UseVisualStyleBackColor = True
      '
      'GNo
      '
      Me.GNo.HeaderText = "附件号"
      Me.GNo.Name = "GNo"
      Me.GNo.ReadOnly = True
      Me.GNo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
      '
      'DYDNo
      '
      Me.DYDNo.HeaderText = "运单号"
      Me.DYDNo.Name = "DYDNo"
      Me.DYDNo.ReadOnly = True
      Me.DYDNo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
      '
      'GNameAll
      '
      Me.GNameAll.HeaderText = "受理时间"
      Me.GNameAll.Name = "GNameAll"
      Me.GNameAll.ReadOnly = True
      Me.GNameAll.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
      Me.GNameAll.Width = 80
      '
      'EDName
      '
      Me.EDName.HeaderText = "收货人"
      Me.EDName.Name = "EDName"
      Me.EDName.ReadOnly = True
      Me.EDName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
      Me.EDName.Width = 80
      '
      'Dshtel
      '
      Me.Dshtel.HeaderText = "收货电话"
      Me.Dshtel.Name = "Dshtel"
      Me.Dshtel.ReadOnly = True
      Me.Dshtel.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
      Me.Dshtel.Width = 80
      '
      'Fax
      '
      Me.Fax.HeaderText = "代收货款"
      Me.Fax.Name = "Fax"
      Me.Fax.ReadOnly = True
      Me.Fax.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
      Me.Fax.Width = 70
      '
      'Telephone
      '
      Me.Telephone.DataPropertyName = "Telephone"
      Me.Telephone.HeaderText = "代收运费"
      Me.Telephone.Name = "Telephone"
      Me.Telephone.ReadOnly = True
      Me.Telephone.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
      Me.Telephone.Width = 70
      '
      'DIsOK
      '
      Me.DIsOK.HeaderText = "运费金额"
      Me.DIsOK.Name = "DIsOK"
      Me.DIsOK.ReadOnly = True
      Me.DIsOK.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
      Me.DIsOK.Width = 70
      '
      'DYFway
      '
      Me.DYFway.HeaderText = "付款方式"
      Me.DYFway.Name = "DYFway"
      Me.DYFway.ReadOnly = True
      Me.DYFway.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
      Me.DYFway.Width = 70
      '
      'DIsPass
      '
      Me.DIsPass.HeaderText = "状态"
      Me.DIsPass.Name = "DIsPass"
      Me.DIsPass.ReadOnly = True
      Me.DIsPass.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
      Me.DIsPass.Width = 50
      '
      'GNote
      '
      Me.GNote.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
      Me.GNote.HeaderText = "备注"
      Me.GNote.Name = "GNote"
      Me.GNote.ReadOnly = True
      Me.GNote.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
      '
      'frmDHZYHKAddDialog
      '
      Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
      Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
      Me.ClientSize = New System.Drawing.Size(966, 589)
      Me.Controls.Add(Me.btncancel)
      Me.Controls.Add(Me.btnok)
      Me.Controls.Add(Me.dgView)
      Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
      Me.KeyPreview = True
      Me.MaximizeBox = False
      Me.Name = "frmDHZYHKAddDialog"
      Me.Text = "选择运单"
      CType(Me.dgView, System.ComponentModel.ISupportInitialize).EndInit()
      Me.ResumeLayout(False)

   End Sub
   Friend WithEvents dgView As System.Windows.Forms.DataGridView
   Friend WithEvents btnok As System.Windows.Forms.Button
   Friend WithEvents btncancel As System.Windows.Forms.Button
   Friend WithEvents GNo As System.Windows.Forms.DataGridViewTextBoxColumn
   Friend WithEvents DYDNo As System.Windows.Forms.DataGridViewTextBoxColumn
   Friend WithEvents GNameAll As System.Windows.Forms.DataGridViewTextBoxColumn
   Friend WithEvents EDName As System.Windows.Forms.DataGridViewTextBoxColumn
   Friend WithEvents Dshtel As System.Windows.Forms.DataGridViewTextBoxColumn
   Friend WithEvents Fax As System.Windows.Forms.DataGridViewTextBoxColumn
   Friend WithEvents Telephone As System.Windows.Forms.DataGridViewTextBoxColumn
   Friend WithEvents DIsOK As System.Windows.Forms.DataGridViewTextBoxColumn
   Friend WithEvents DYFway As System.Windows.Forms.DataGridViewTextBoxColumn
   Friend WithEvents DIsPass As System.Windows.Forms.DataGridViewTextBoxColumn
   Friend WithEvents GNote As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
