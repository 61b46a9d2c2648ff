<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmYFModify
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtYDNo = New System.Windows.Forms.TextBox
        Me.txtAttachID = New System.Windows.Forms.TextBox
        Me.txtYFYF = New System.Windows.Forms.TextBox
        Me.txtDSYF = New System.Windows.Forms.TextBox
        Me.txtNote = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtTFYF = New System.Windows.Forms.TextBox
        Me.cboYFWay = New System.Windows.Forms.ComboBox
        Me.txtDsHK = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtshoulitime = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(48, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "运单号："
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(48, 68)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 14)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "附件号："
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(34, 143)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 14)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "已付运费："
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(34, 214)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 14)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "付款方式："
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(34, 255)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 14)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "代收运费："
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(62, 331)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(49, 14)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "原因："
        '
        'txtYDNo
        '
        Me.txtYDNo.Location = New System.Drawing.Point(117, 22)
        Me.txtYDNo.Name = "txtYDNo"
        Me.txtYDNo.ReadOnly = True
        Me.txtYDNo.Size = New System.Drawing.Size(177, 23)
        Me.txtYDNo.TabIndex = 6
        '
        'txtAttachID
        '
        Me.txtAttachID.Location = New System.Drawing.Point(117, 65)
        Me.txtAttachID.Name = "txtAttachID"
        Me.txtAttachID.ReadOnly = True
        Me.txtAttachID.Size = New System.Drawing.Size(177, 23)
        Me.txtAttachID.TabIndex = 7
        '
        'txtYFYF
        '
        Me.txtYFYF.Location = New System.Drawing.Point(117, 138)
        Me.txtYFYF.Name = "txtYFYF"
        Me.txtYFYF.Size = New System.Drawing.Size(177, 23)
        Me.txtYFYF.TabIndex = 8
        '
        'txtDSYF
        '
        Me.txtDSYF.Location = New System.Drawing.Point(117, 251)
        Me.txtDSYF.Name = "txtDSYF"
        Me.txtDSYF.Size = New System.Drawing.Size(177, 23)
        Me.txtDSYF.TabIndex = 10
        '
        'txtNote
        '
        Me.txtNote.Location = New System.Drawing.Point(117, 324)
        Me.txtNote.Multiline = True
        Me.txtNote.Name = "txtNote"
        Me.txtNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNote.Size = New System.Drawing.Size(177, 55)
        Me.txtNote.TabIndex = 11
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(65, 397)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(97, 32)
        Me.Button1.TabIndex = 12
        Me.Button1.Text = "确定修改"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(183, 397)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(97, 32)
        Me.Button2.TabIndex = 13
        Me.Button2.Text = "放弃修改"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(34, 179)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(77, 14)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "提付运费："
        '
        'txtTFYF
        '
        Me.txtTFYF.Location = New System.Drawing.Point(117, 174)
        Me.txtTFYF.Name = "txtTFYF"
        Me.txtTFYF.Size = New System.Drawing.Size(177, 23)
        Me.txtTFYF.TabIndex = 15
        '
        'cboYFWay
        '
        Me.cboYFWay.FormattingEnabled = True
        Me.cboYFWay.Location = New System.Drawing.Point(117, 214)
        Me.cboYFWay.Name = "cboYFWay"
        Me.cboYFWay.Size = New System.Drawing.Size(177, 22)
        Me.cboYFWay.TabIndex = 16
        '
        'txtDsHK
        '
        Me.txtDsHK.Location = New System.Drawing.Point(117, 288)
        Me.txtDsHK.Name = "txtDsHK"
        Me.txtDsHK.ReadOnly = True
        Me.txtDsHK.Size = New System.Drawing.Size(177, 23)
        Me.txtDsHK.TabIndex = 18
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(34, 292)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(77, 14)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "代收货款："
        '
        'txtshoulitime
        '
        Me.txtshoulitime.Location = New System.Drawing.Point(117, 104)
        Me.txtshoulitime.Name = "txtshoulitime"
        Me.txtshoulitime.Size = New System.Drawing.Size(177, 23)
        Me.txtshoulitime.TabIndex = 20
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(34, 109)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(77, 14)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "受理日期："
        '
        'frmYFModify
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(351, 462)
        Me.Controls.Add(Me.txtshoulitime)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtDsHK)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cboYFWay)
        Me.Controls.Add(Me.txtTFYF)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.txtNote)
        Me.Controls.Add(Me.txtDSYF)
        Me.Controls.Add(Me.txtYFYF)
        Me.Controls.Add(Me.txtAttachID)
        Me.Controls.Add(Me.txtYDNo)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Name = "frmYFModify"
        Me.Text = "修改运单运费"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtYDNo As System.Windows.Forms.TextBox
    Friend WithEvents txtAttachID As System.Windows.Forms.TextBox
    Friend WithEvents txtYFYF As System.Windows.Forms.TextBox
    Friend WithEvents txtDSYF As System.Windows.Forms.TextBox
    Friend WithEvents txtNote As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtTFYF As System.Windows.Forms.TextBox
    Friend WithEvents cboYFWay As System.Windows.Forms.ComboBox
    Friend WithEvents txtDsHK As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtshoulitime As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
End Class
