Imports System.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDHZcdNew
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
        Me.txtTruck = New System.Windows.Forms.TextBox
        Me.txtQSDay = New System.Windows.Forms.TextBox
        Me.txtQSMonth = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtQSYear = New System.Windows.Forms.TextBox
        Me.cboSourceLtd = New System.Windows.Forms.ComboBox
        Me.txtZDDay = New System.Windows.Forms.TextBox
        Me.txtZDMonth = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtFee = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtLicheng = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtYYRen = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtZDYear = New System.Windows.Forms.TextBox
        Me.txtZcdNo = New System.Windows.Forms.TextBox
        Me.txtDriver = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtNote = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'txtTruck
        '
        Me.txtTruck.Location = New System.Drawing.Point(91, 105)
        Me.txtTruck.Name = "txtTruck"
        Me.txtTruck.Size = New System.Drawing.Size(216, 21)
        Me.txtTruck.TabIndex = 4
        '
        'txtQSDay
        '
        Me.txtQSDay.Location = New System.Drawing.Point(240, 253)
        Me.txtQSDay.Name = "txtQSDay"
        Me.txtQSDay.Size = New System.Drawing.Size(40, 21)
        Me.txtQSDay.TabIndex = 9
        '
        'txtQSMonth
        '
        Me.txtQSMonth.Location = New System.Drawing.Point(174, 251)
        Me.txtQSMonth.Name = "txtQSMonth"
        Me.txtQSMonth.Size = New System.Drawing.Size(37, 21)
        Me.txtQSMonth.TabIndex = 113
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(296, 259)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(17, 12)
        Me.Label7.TabIndex = 112
        Me.Label7.Text = "日"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(217, 257)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(17, 12)
        Me.Label8.TabIndex = 111
        Me.Label8.Text = "月"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(151, 257)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(17, 12)
        Me.Label9.TabIndex = 110
        Me.Label9.Text = "年"
        '
        'txtQSYear
        '
        Me.txtQSYear.Location = New System.Drawing.Point(92, 251)
        Me.txtQSYear.Name = "txtQSYear"
        Me.txtQSYear.Size = New System.Drawing.Size(53, 21)
        Me.txtQSYear.TabIndex = 109
        '
        'cboSourceLtd
        '
        Me.cboSourceLtd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSourceLtd.FormattingEnabled = True
        Me.cboSourceLtd.Location = New System.Drawing.Point(90, 17)
        Me.cboSourceLtd.Name = "cboSourceLtd"
        Me.cboSourceLtd.Size = New System.Drawing.Size(223, 20)
        Me.cboSourceLtd.TabIndex = 1
        '
        'txtZDDay
        '
        Me.txtZDDay.Location = New System.Drawing.Point(240, 77)
        Me.txtZDDay.Name = "txtZDDay"
        Me.txtZDDay.Size = New System.Drawing.Size(40, 21)
        Me.txtZDDay.TabIndex = 3
        '
        'txtZDMonth
        '
        Me.txtZDMonth.Location = New System.Drawing.Point(174, 75)
        Me.txtZDMonth.Name = "txtZDMonth"
        Me.txtZDMonth.Size = New System.Drawing.Size(37, 21)
        Me.txtZDMonth.TabIndex = 106
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(291, 83)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(17, 12)
        Me.Label6.TabIndex = 105
        Me.Label6.Text = "日"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(217, 81)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(17, 12)
        Me.Label5.TabIndex = 104
        Me.Label5.Text = "月"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(151, 81)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(17, 12)
        Me.Label4.TabIndex = 103
        Me.Label4.Text = "年"
        '
        'btnCancel
        '
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCancel.Location = New System.Drawing.Point(183, 350)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 36)
        Me.btnCancel.TabIndex = 12
        Me.btnCancel.Text = "关闭窗口"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSave.Location = New System.Drawing.Point(92, 350)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(85, 36)
        Me.btnSave.TabIndex = 11
        Me.btnSave.Text = "确定保存"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(21, 254)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(65, 12)
        Me.Label16.TabIndex = 100
        Me.Label16.Text = "到达时间："
        '
        'txtFee
        '
        Me.txtFee.Location = New System.Drawing.Point(90, 224)
        Me.txtFee.Name = "txtFee"
        Me.txtFee.Size = New System.Drawing.Size(217, 21)
        Me.txtFee.TabIndex = 8
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(22, 227)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(65, 12)
        Me.Label15.TabIndex = 98
        Me.Label15.Text = "整车费用："
        '
        'txtLicheng
        '
        Me.txtLicheng.Location = New System.Drawing.Point(90, 194)
        Me.txtLicheng.Name = "txtLicheng"
        Me.txtLicheng.Size = New System.Drawing.Size(217, 21)
        Me.txtLicheng.TabIndex = 7
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(22, 196)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(65, 12)
        Me.Label14.TabIndex = 96
        Me.Label14.Text = "行驶里程："
        '
        'txtYYRen
        '
        Me.txtYYRen.Location = New System.Drawing.Point(90, 166)
        Me.txtYYRen.Name = "txtYYRen"
        Me.txtYYRen.Size = New System.Drawing.Size(217, 21)
        Me.txtYYRen.TabIndex = 6
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(33, 169)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(53, 12)
        Me.Label13.TabIndex = 94
        Me.Label13.Text = "押运员："
        '
        'txtZDYear
        '
        Me.txtZDYear.Location = New System.Drawing.Point(92, 75)
        Me.txtZDYear.Name = "txtZDYear"
        Me.txtZDYear.Size = New System.Drawing.Size(53, 21)
        Me.txtZDYear.TabIndex = 93
        '
        'txtZcdNo
        '
        Me.txtZcdNo.Location = New System.Drawing.Point(90, 46)
        Me.txtZcdNo.Name = "txtZcdNo"
        Me.txtZcdNo.Size = New System.Drawing.Size(223, 21)
        Me.txtZcdNo.TabIndex = 2
        '
        'txtDriver
        '
        Me.txtDriver.Location = New System.Drawing.Point(91, 134)
        Me.txtDriver.Name = "txtDriver"
        Me.txtDriver.Size = New System.Drawing.Size(216, 21)
        Me.txtDriver.TabIndex = 5
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(33, 138)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(53, 12)
        Me.Label12.TabIndex = 90
        Me.Label12.Text = "驾驶员："
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(22, 108)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(65, 12)
        Me.Label11.TabIndex = 89
        Me.Label11.Text = "承运车辆："
        '
        'txtNote
        '
        Me.txtNote.Location = New System.Drawing.Point(91, 283)
        Me.txtNote.Multiline = True
        Me.txtNote.Name = "txtNote"
        Me.txtNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNote.Size = New System.Drawing.Size(228, 39)
        Me.txtNote.TabIndex = 10
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(22, 286)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(65, 12)
        Me.Label10.TabIndex = 87
        Me.Label10.Text = "其他说明："
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(21, 78)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 12)
        Me.Label3.TabIndex = 86
        Me.Label3.Text = "发车时间："
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(22, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 12)
        Me.Label2.TabIndex = 85
        Me.Label2.Text = "来源单位："
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 51)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 84
        Me.Label1.Text = "单据编号："
        '
        'frmDHZcdNew
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(357, 409)
        Me.Controls.Add(Me.txtTruck)
        Me.Controls.Add(Me.txtQSDay)
        Me.Controls.Add(Me.txtQSMonth)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtQSYear)
        Me.Controls.Add(Me.cboSourceLtd)
        Me.Controls.Add(Me.txtZDDay)
        Me.Controls.Add(Me.txtZDMonth)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.txtFee)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtLicheng)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtYYRen)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtZDYear)
        Me.Controls.Add(Me.txtZcdNo)
        Me.Controls.Add(Me.txtDriver)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtNote)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "frmDHZcdNew"
        Me.Text = "新建录入清单"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtTruck As System.Windows.Forms.TextBox
    Friend WithEvents txtQSDay As System.Windows.Forms.TextBox
    Friend WithEvents txtQSMonth As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtQSYear As System.Windows.Forms.TextBox
    Friend WithEvents cboSourceLtd As System.Windows.Forms.ComboBox
    Friend WithEvents txtZDDay As System.Windows.Forms.TextBox
    Friend WithEvents txtZDMonth As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtFee As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtLicheng As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtYYRen As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtZDYear As System.Windows.Forms.TextBox
    Friend WithEvents txtZcdNo As System.Windows.Forms.TextBox
    Friend WithEvents txtDriver As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtNote As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
