<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDHZYHKAdd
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboEndLtd = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtHKNo = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.dtpLRRQ = New System.Windows.Forms.DateTimePicker
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtEDName = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtHNote = New System.Windows.Forms.TextBox
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnDel = New System.Windows.Forms.Button
        Me.dgView = New System.Windows.Forms.DataGridView
        Me.GAttachID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GYDNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GLNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GshUnitName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GDSHK = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GDSYF = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GHFJE = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtPiaoshu = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtDSHK = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtDSYF = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtHFJE = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtHKJE = New System.Windows.Forms.TextBox
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cboEndLtd)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtHKNo)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.dtpLRRQ)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtEDName)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtHNote)
        Me.GroupBox1.Controls.Add(Me.btnAdd)
        Me.GroupBox1.Controls.Add(Me.btnDel)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(780, 90)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "回款信息"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "转运单位："
        '
        'cboEndLtd
        '
        Me.cboEndLtd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEndLtd.Location = New System.Drawing.Point(85, 20)
        Me.cboEndLtd.Name = "cboEndLtd"
        Me.cboEndLtd.Size = New System.Drawing.Size(150, 21)
        Me.cboEndLtd.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(250, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "回款单号："
        '
        'txtHKNo
        '
        Me.txtHKNo.BackColor = System.Drawing.Color.White
        Me.txtHKNo.ReadOnly = True
        Me.txtHKNo.Location = New System.Drawing.Point(320, 20)
        Me.txtHKNo.Name = "txtHKNo"
        Me.txtHKNo.Size = New System.Drawing.Size(130, 21)
        Me.txtHKNo.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(470, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "回款日期："
        '
        'dtpLRRQ
        '
        Me.dtpLRRQ.Location = New System.Drawing.Point(540, 20)
        Me.dtpLRRQ.Name = "dtpLRRQ"
        Me.dtpLRRQ.Size = New System.Drawing.Size(130, 21)
        Me.dtpLRRQ.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(15, 59)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "经办人："
        '
        'txtEDName
        '
        Me.txtEDName.Location = New System.Drawing.Point(85, 55)
        Me.txtEDName.Name = "txtEDName"
        Me.txtEDName.Size = New System.Drawing.Size(150, 21)
        Me.txtEDName.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(250, 59)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "备注："
        '
        'txtHNote
        '
        Me.txtHNote.Location = New System.Drawing.Point(320, 55)
        Me.txtHNote.Name = "txtHNote"
        Me.txtHNote.Size = New System.Drawing.Size(350, 21)
        Me.txtHNote.TabIndex = 4
        '
        'btnAdd
        '
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAdd.Location = New System.Drawing.Point(685, 15)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(85, 30)
        Me.btnAdd.TabIndex = 5
        Me.btnAdd.Text = "添加运单"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnDel
        '
        Me.btnDel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDel.Location = New System.Drawing.Point(685, 50)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(85, 30)
        Me.btnDel.TabIndex = 6
        Me.btnDel.Text = "移除运单"
        Me.btnDel.UseVisualStyleBackColor = True
        '
        'dgView
        '
        Me.dgView.AllowUserToAddRows = False
        Me.dgView.AllowUserToDeleteRows = False
        Me.dgView.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.dgView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.GAttachID, Me.GYDNo, Me.GLNo, Me.GshUnitName, Me.GDSHK, Me.GDSYF, Me.GHFJE})
        Me.dgView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgView.MultiSelect = False
        Me.dgView.Name = "dgView"
        Me.dgView.ReadOnly = True
        Me.dgView.RowHeadersWidth = 30
        Me.dgView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgView.TabIndex = 7
        '
        'GAttachID
        '
        Me.GAttachID.HeaderText = "货号"
        Me.GAttachID.Name = "GAttachID"
        '
        'GYDNo
        '
        Me.GYDNo.HeaderText = "运单号"
        Me.GYDNo.Name = "GYDNo"
        '
        'GLNo
        '
        Me.GLNo.HeaderText = "序号"
        Me.GLNo.Name = "GLNo"
        Me.GLNo.Width = 40
        '
        'GshUnitName
        '
        Me.GshUnitName.HeaderText = "收货人"
        Me.GshUnitName.Name = "GshUnitName"
        Me.GshUnitName.Width = 90
        '
        'GDSHK
        '
        Me.GDSHK.HeaderText = "代收货款"
        Me.GDSHK.Name = "GDSHK"
        Me.GDSHK.Width = 80
        '
        'GDSYF
        '
        Me.GDSYF.HeaderText = "代收运费"
        Me.GDSYF.Name = "GDSYF"
        Me.GDSYF.Width = 80
        '
        'GHFJE
        '
        Me.GHFJE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.GHFJE.HeaderText = "回付运费"
        Me.GHFJE.Name = "GHFJE"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.txtPiaoshu)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.txtDSHK)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.txtDSYF)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.txtHFJE)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.txtHKJE)
        Me.GroupBox2.Controls.Add(Me.btnSave)
        Me.GroupBox2.Controls.Add(Me.btnCancel)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(780, 105)
        Me.GroupBox2.TabIndex = 8
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "合计"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(15, 28)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "票数："
        '
        'txtPiaoshu
        '
        Me.txtPiaoshu.BackColor = System.Drawing.Color.White
        Me.txtPiaoshu.Location = New System.Drawing.Point(80, 24)
        Me.txtPiaoshu.Name = "txtPiaoshu"
        Me.txtPiaoshu.ReadOnly = True
        Me.txtPiaoshu.Size = New System.Drawing.Size(75, 21)
        Me.txtPiaoshu.TabStop = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(167, 28)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "代收货款："
        '
        'txtDSHK
        '
        Me.txtDSHK.BackColor = System.Drawing.Color.White
        Me.txtDSHK.Location = New System.Drawing.Point(232, 24)
        Me.txtDSHK.Name = "txtDSHK"
        Me.txtDSHK.ReadOnly = True
        Me.txtDSHK.Size = New System.Drawing.Size(75, 21)
        Me.txtDSHK.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(319, 28)
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "代收运费："
        '
        'txtDSYF
        '
        Me.txtDSYF.BackColor = System.Drawing.Color.White
        Me.txtDSYF.Location = New System.Drawing.Point(384, 24)
        Me.txtDSYF.Name = "txtDSYF"
        Me.txtDSYF.ReadOnly = True
        Me.txtDSYF.Size = New System.Drawing.Size(75, 21)
        Me.txtDSYF.TabStop = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(471, 28)
        Me.Label13.Name = "Label13"
        Me.Label13.Text = "回付运费："
        '
        'txtHFJE
        '
        Me.txtHFJE.BackColor = System.Drawing.Color.White
        Me.txtHFJE.Location = New System.Drawing.Point(536, 24)
        Me.txtHFJE.Name = "txtHFJE"
        Me.txtHFJE.ReadOnly = True
        Me.txtHFJE.Size = New System.Drawing.Size(75, 21)
        Me.txtHFJE.TabStop = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(623, 28)
        Me.Label14.Name = "Label14"
        Me.Label14.Text = "回款金额："
        '
        'txtHKJE
        '
        Me.txtHKJE.BackColor = System.Drawing.Color.White
        Me.txtHKJE.Location = New System.Drawing.Point(688, 24)
        Me.txtHKJE.Name = "txtHKJE"
        Me.txtHKJE.ReadOnly = True
        Me.txtHKJE.Size = New System.Drawing.Size(75, 21)
        Me.txtHKJE.TabStop = False
        '
        'btnSave
        '
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSave.Location = New System.Drawing.Point(300, 65)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(100, 30)
        Me.btnSave.TabIndex = 9
        Me.btnSave.Text = "保存"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCancel.Location = New System.Drawing.Point(420, 65)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(100, 30)
        Me.btnCancel.TabIndex = 10
        Me.btnCancel.Text = "取消"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'frmDHZYHKAdd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(780, 520)
        Me.Controls.Add(Me.dgView)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDHZYHKAdd"
        Me.Text = "录入转运回款"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.dgView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboEndLtd As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtHKNo As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtpLRRQ As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtEDName As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtHNote As System.Windows.Forms.TextBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnDel As System.Windows.Forms.Button
    Friend WithEvents dgView As System.Windows.Forms.DataGridView
    Friend WithEvents GAttachID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GYDNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GLNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GshUnitName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GDSHK As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GDSYF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GHFJE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtPiaoshu As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtDSHK As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtDSYF As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtHFJE As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtHKJE As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
