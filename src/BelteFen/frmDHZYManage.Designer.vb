<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDHZYManage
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
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.dtptime11 = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.dtptime12 = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.cboEndLtd = New System.Windows.Forms.ComboBox
        Me.btnSearch = New System.Windows.Forms.Button
        Me.dgView = New System.Windows.Forms.DataGridView
        Me.DYDNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DLNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DAttachID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DAddedDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DEndLtd = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DDZText = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DshUnitName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DshUnitTel = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DJianshu = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DYFWay = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DTFYF = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DDSYF = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DDaishouHK = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DHKState = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DYDNote = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.Aquamarine
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbClose})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(900, 25)
        Me.ToolStrip1.TabIndex = 0
        '
        'tsbClose
        '
        Me.tsbClose.Name = "tsbClose"
        Me.tsbClose.Text = "关闭"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.dtptime11)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.dtptime12)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.cboEndLtd)
        Me.GroupBox1.Controls.Add(Me.btnSearch)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(900, 60)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "查询条件"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "到货时间："
        '
        'dtptime11
        '
        Me.dtptime11.Location = New System.Drawing.Point(100, 23)
        Me.dtptime11.Name = "dtptime11"
        Me.dtptime11.Size = New System.Drawing.Size(150, 21)
        Me.dtptime11.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(260, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "至："
        '
        'dtptime12
        '
        Me.dtptime12.Location = New System.Drawing.Point(300, 23)
        Me.dtptime12.Name = "dtptime12"
        Me.dtptime12.Size = New System.Drawing.Size(150, 21)
        Me.dtptime12.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(470, 27)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "转运单位："
        '
        'cboEndLtd
        '
        Me.cboEndLtd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEndLtd.Location = New System.Drawing.Point(550, 23)
        Me.cboEndLtd.Name = "cboEndLtd"
        Me.cboEndLtd.Size = New System.Drawing.Size(150, 21)
        Me.cboEndLtd.TabIndex = 3
        '
        'btnSearch
        '
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSearch.Location = New System.Drawing.Point(720, 18)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(100, 30)
        Me.btnSearch.TabIndex = 4
        Me.btnSearch.Text = "查询"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'dgView
        '
        Me.dgView.AllowUserToAddRows = False
        Me.dgView.AllowUserToDeleteRows = False
        Me.dgView.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.dgView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DYDNo, Me.DLNo, Me.DAttachID, Me.DAddedDate, Me.DEndLtd, Me.DDZText, Me.DshUnitName, Me.DshUnitTel, Me.DJianshu, Me.DYFWay, Me.DTFYF, Me.DDSYF, Me.DDaishouHK, Me.DHKState, Me.DYDNote})
        Me.dgView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgView.MultiSelect = False
        Me.dgView.Name = "dgView"
        Me.dgView.ReadOnly = True
        Me.dgView.RowHeadersWidth = 30
        Me.dgView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgView.TabIndex = 2
        '
        'DYDNo
        '
        Me.DYDNo.HeaderText = "运单号"
        Me.DYDNo.Name = "DYDNo"
        '
        'DLNo
        '
        Me.DLNo.HeaderText = "序号"
        Me.DLNo.Name = "DLNo"
        Me.DLNo.Width = 40
        '
        'DAttachID
        '
        Me.DAttachID.HeaderText = "货号"
        Me.DAttachID.Name = "DAttachID"
        '
        'DAddedDate
        '
        Me.DAddedDate.HeaderText = "到货日期"
        Me.DAddedDate.Name = "DAddedDate"
        Me.DAddedDate.Width = 90
        '
        'DEndLtd
        '
        Me.DEndLtd.HeaderText = "转运单位"
        Me.DEndLtd.Name = "DEndLtd"
        '
        'DDZText
        '
        Me.DDZText.HeaderText = "到站"
        Me.DDZText.Name = "DDZText"
        Me.DDZText.Width = 80
        '
        'DshUnitName
        '
        Me.DshUnitName.HeaderText = "收货人"
        Me.DshUnitName.Name = "DshUnitName"
        Me.DshUnitName.Width = 80
        '
        'DshUnitTel
        '
        Me.DshUnitTel.HeaderText = "收货电话"
        Me.DshUnitTel.Name = "DshUnitTel"
        Me.DshUnitTel.Width = 90
        '
        'DJianshu
        '
        Me.DJianshu.HeaderText = "件数"
        Me.DJianshu.Name = "DJianshu"
        Me.DJianshu.Width = 50
        '
        'DYFWay
        '
        Me.DYFWay.HeaderText = "付款方式"
        Me.DYFWay.Name = "DYFWay"
        Me.DYFWay.Width = 70
        '
        'DTFYF
        '
        Me.DTFYF.HeaderText = "提付运费"
        Me.DTFYF.Name = "DTFYF"
        Me.DTFYF.Width = 70
        '
        'DDSYF
        '
        Me.DDSYF.HeaderText = "代收运费"
        Me.DDSYF.Name = "DDSYF"
        Me.DDSYF.Width = 70
        '
        'DDaishouHK
        '
        Me.DDaishouHK.HeaderText = "代收货款"
        Me.DDaishouHK.Name = "DDaishouHK"
        Me.DDaishouHK.Width = 70
        '
        'DHKState
        '
        Me.DHKState.HeaderText = "回款状态"
        Me.DHKState.Name = "DHKState"
        Me.DHKState.Width = 70
        '
        'DYDNote
        '
        Me.DYDNote.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DYDNote.HeaderText = "备注"
        Me.DYDNote.Name = "DYDNote"
        '
        'frmDHZYManage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(900, 560)
        Me.Controls.Add(Me.dgView)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "frmDHZYManage"
        Me.Text = "到达货转运明细"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtptime11 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtptime12 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboEndLtd As System.Windows.Forms.ComboBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents dgView As System.Windows.Forms.DataGridView
    Friend WithEvents DYDNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DLNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DAttachID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DAddedDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DEndLtd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DDZText As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DshUnitName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DshUnitTel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DJianshu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DYFWay As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DTFYF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DDSYF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DDaishouHK As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DHKState As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DYDNote As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
