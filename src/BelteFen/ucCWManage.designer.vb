<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucCWManage
    Inherits System.Windows.Forms.UserControl

    'UserControl 重写 Dispose，以清理组件列表。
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
        Me.btnDSKFF = New System.Windows.Forms.Button
        Me.btnRiqing = New System.Windows.Forms.Button
        Me.btnYFJS0 = New System.Windows.Forms.Button
        Me.btnYFJS1 = New System.Windows.Forms.Button
        Me.btnDSKZZ = New System.Windows.Forms.Button
        Me.btnYJYF = New System.Windows.Forms.Button
        Me.btnDHYFJS = New System.Windows.Forms.Button
        Me.btnDHZYYF = New System.Windows.Forms.Button
        Me.btnHKFFPass = New System.Windows.Forms.Button
        Me.btnYHFHDSYF = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'btnDSKFF
        '
        Me.btnDSKFF.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDSKFF.FlatAppearance.BorderSize = 0
        Me.btnDSKFF.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDSKFF.Location = New System.Drawing.Point(54, 166)
        Me.btnDSKFF.Name = "btnDSKFF"
        Me.btnDSKFF.Size = New System.Drawing.Size(72, 94)
        Me.btnDSKFF.TabIndex = 12
        Me.btnDSKFF.TabStop = False
        Me.btnDSKFF.Text = "代收款手工发放"
        Me.btnDSKFF.UseVisualStyleBackColor = True
        '
        'btnRiqing
        '
        Me.btnRiqing.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRiqing.FlatAppearance.BorderSize = 0
        Me.btnRiqing.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRiqing.Location = New System.Drawing.Point(396, 41)
        Me.btnRiqing.Name = "btnRiqing"
        Me.btnRiqing.Size = New System.Drawing.Size(72, 94)
        Me.btnRiqing.TabIndex = 11
        Me.btnRiqing.TabStop = False
        Me.btnRiqing.Text = "柜员日清查询"
        Me.btnRiqing.UseVisualStyleBackColor = True
        '
        'btnYFJS0
        '
        Me.btnYFJS0.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnYFJS0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnYFJS0.FlatAppearance.BorderSize = 0
        Me.btnYFJS0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnYFJS0.Location = New System.Drawing.Point(54, 41)
        Me.btnYFJS0.Name = "btnYFJS0"
        Me.btnYFJS0.Size = New System.Drawing.Size(72, 94)
        Me.btnYFJS0.TabIndex = 10
        Me.btnYFJS0.TabStop = False
        Me.btnYFJS0.Text = "运费结算按实际值"
        Me.btnYFJS0.UseVisualStyleBackColor = True
        '
        'btnYFJS1
        '
        Me.btnYFJS1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnYFJS1.FlatAppearance.BorderSize = 0
        Me.btnYFJS1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnYFJS1.Location = New System.Drawing.Point(170, 41)
        Me.btnYFJS1.Name = "btnYFJS1"
        Me.btnYFJS1.Size = New System.Drawing.Size(72, 94)
        Me.btnYFJS1.TabIndex = 13
        Me.btnYFJS1.TabStop = False
        Me.btnYFJS1.Text = "运费结算按协议"
        Me.btnYFJS1.UseVisualStyleBackColor = True
        '
        'btnDSKZZ
        '
        Me.btnDSKZZ.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDSKZZ.FlatAppearance.BorderSize = 0
        Me.btnDSKZZ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDSKZZ.Location = New System.Drawing.Point(170, 166)
        Me.btnDSKZZ.Name = "btnDSKZZ"
        Me.btnDSKZZ.Size = New System.Drawing.Size(72, 94)
        Me.btnDSKZZ.TabIndex = 14
        Me.btnDSKZZ.TabStop = False
        Me.btnDSKZZ.Text = "代收款银行转帐"
        Me.btnDSKZZ.UseVisualStyleBackColor = True
        '
        'btnYJYF
        '
        Me.btnYJYF.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnYJYF.FlatAppearance.BorderSize = 0
        Me.btnYJYF.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnYJYF.Location = New System.Drawing.Point(276, 166)
        Me.btnYJYF.Name = "btnYJYF"
        Me.btnYJYF.Size = New System.Drawing.Size(72, 94)
        Me.btnYJYF.TabIndex = 16
        Me.btnYJYF.TabStop = False
        Me.btnYJYF.Text = "大客户月结运费"
        Me.btnYJYF.UseVisualStyleBackColor = True
        '
        'btnDHYFJS
        '
        Me.btnDHYFJS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDHYFJS.FlatAppearance.BorderSize = 0
        Me.btnDHYFJS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDHYFJS.Location = New System.Drawing.Point(276, 41)
        Me.btnDHYFJS.Name = "btnDHYFJS"
        Me.btnDHYFJS.Size = New System.Drawing.Size(72, 94)
        Me.btnDHYFJS.TabIndex = 17
        Me.btnDHYFJS.TabStop = False
        Me.btnDHYFJS.Text = "到达货运费结算"
        Me.btnDHYFJS.UseVisualStyleBackColor = True
        '
        'btnDHZYYF
        '
        Me.btnDHZYYF.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDHZYYF.FlatAppearance.BorderSize = 0
        Me.btnDHZYYF.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDHZYYF.Location = New System.Drawing.Point(396, 166)
        Me.btnDHZYYF.Name = "btnDHZYYF"
        Me.btnDHZYYF.Size = New System.Drawing.Size(72, 94)
        Me.btnDHZYYF.TabIndex = 18
        Me.btnDHZYYF.TabStop = False
        Me.btnDHZYYF.Text = "转运代收运费差额"
        Me.btnDHZYYF.UseVisualStyleBackColor = True
        '
        'btnHKFFPass
        '
        Me.btnHKFFPass.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHKFFPass.FlatAppearance.BorderSize = 0
        Me.btnHKFFPass.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHKFFPass.Location = New System.Drawing.Point(514, 166)
        Me.btnHKFFPass.Name = "btnHKFFPass"
        Me.btnHKFFPass.Size = New System.Drawing.Size(72, 94)
        Me.btnHKFFPass.TabIndex = 19
        Me.btnHKFFPass.TabStop = False
        Me.btnHKFFPass.Text = "代收款发放复核"
        Me.btnHKFFPass.UseVisualStyleBackColor = True
        '
        'btnYHFHDSYF
        '
        Me.btnYHFHDSYF.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnYHFHDSYF.FlatAppearance.BorderSize = 0
        Me.btnYHFHDSYF.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnYHFHDSYF.Location = New System.Drawing.Point(514, 41)
        Me.btnYHFHDSYF.Name = "btnYHFHDSYF"
        Me.btnYHFHDSYF.Size = New System.Drawing.Size(72, 94)
        Me.btnYHFHDSYF.TabIndex = 20
        Me.btnYHFHDSYF.TabStop = False
        Me.btnYHFHDSYF.Text = "原货返回代收运费"
        Me.btnYHFHDSYF.UseVisualStyleBackColor = True
        '
        'ucCWManage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnYHFHDSYF)
        Me.Controls.Add(Me.btnHKFFPass)
        Me.Controls.Add(Me.btnDHZYYF)
        Me.Controls.Add(Me.btnDHYFJS)
        Me.Controls.Add(Me.btnYJYF)
        Me.Controls.Add(Me.btnDSKZZ)
        Me.Controls.Add(Me.btnYFJS1)
        Me.Controls.Add(Me.btnDSKFF)
        Me.Controls.Add(Me.btnRiqing)
        Me.Controls.Add(Me.btnYFJS0)
        Me.Name = "ucCWManage"
        Me.Size = New System.Drawing.Size(644, 466)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnDSKFF As System.Windows.Forms.Button
    Friend WithEvents btnRiqing As System.Windows.Forms.Button
    Friend WithEvents btnYFJS0 As System.Windows.Forms.Button
    Friend WithEvents btnYFJS1 As System.Windows.Forms.Button
    Friend WithEvents btnDSKZZ As System.Windows.Forms.Button
    Friend WithEvents btnYJYF As System.Windows.Forms.Button
    Friend WithEvents btnDHYFJS As System.Windows.Forms.Button
    Friend WithEvents btnDHZYYF As System.Windows.Forms.Button
    Friend WithEvents btnHKFFPass As System.Windows.Forms.Button
    Friend WithEvents btnYHFHDSYF As System.Windows.Forms.Button

End Class
