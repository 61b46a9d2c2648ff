<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucDHManage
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
        Me.btnDHSearch = New System.Windows.Forms.Button
        Me.btnYDOut = New System.Windows.Forms.Button
        Me.btnGetYD = New System.Windows.Forms.Button
        Me.btnTihuo = New System.Windows.Forms.Button
        Me.btnLuru = New System.Windows.Forms.Button
        Me.btnDHKCView = New System.Windows.Forms.Button
        Me.btnDHZY = New System.Windows.Forms.Button
        Me.btnTHSearch = New System.Windows.Forms.Button
        Me.btnhkmanage = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'btnDHSearch
        '
        Me.btnDHSearch.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDHSearch.FlatAppearance.BorderSize = 0
        Me.btnDHSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDHSearch.Location = New System.Drawing.Point(201, 206)
        Me.btnDHSearch.Name = "btnDHSearch"
        Me.btnDHSearch.Size = New System.Drawing.Size(100, 128)
        Me.btnDHSearch.TabIndex = 12
        Me.btnDHSearch.TabStop = False
        Me.btnDHSearch.Text = "到达货查询"
        Me.btnDHSearch.UseVisualStyleBackColor = True
        '
        'btnYDOut
        '
        Me.btnYDOut.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnYDOut.FlatAppearance.BorderSize = 0
        Me.btnYDOut.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnYDOut.Location = New System.Drawing.Point(53, 206)
        Me.btnYDOut.Name = "btnYDOut"
        Me.btnYDOut.Size = New System.Drawing.Size(100, 128)
        Me.btnYDOut.TabIndex = 11
        Me.btnYDOut.TabStop = False
        Me.btnYDOut.Text = "运单联网分发"
        Me.btnYDOut.UseVisualStyleBackColor = True
        '
        'btnGetYD
        '
        Me.btnGetYD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGetYD.FlatAppearance.BorderSize = 0
        Me.btnGetYD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGetYD.Location = New System.Drawing.Point(201, 30)
        Me.btnGetYD.Name = "btnGetYD"
        Me.btnGetYD.Size = New System.Drawing.Size(100, 128)
        Me.btnGetYD.TabIndex = 10
        Me.btnGetYD.TabStop = False
        Me.btnGetYD.Text = "运单联网签收"
        Me.btnGetYD.UseVisualStyleBackColor = True
        '
        'btnTihuo
        '
        Me.btnTihuo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTihuo.FlatAppearance.BorderSize = 0
        Me.btnTihuo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTihuo.Location = New System.Drawing.Point(53, 30)
        Me.btnTihuo.Name = "btnTihuo"
        Me.btnTihuo.Size = New System.Drawing.Size(100, 128)
        Me.btnTihuo.TabIndex = 9
        Me.btnTihuo.TabStop = False
        Me.btnTihuo.Text = "提货业务受理"
        Me.btnTihuo.UseVisualStyleBackColor = True
        '
        'btnLuru
        '
        Me.btnLuru.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLuru.FlatAppearance.BorderSize = 0
        Me.btnLuru.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLuru.Location = New System.Drawing.Point(362, 30)
        Me.btnLuru.Name = "btnLuru"
        Me.btnLuru.Size = New System.Drawing.Size(100, 128)
        Me.btnLuru.TabIndex = 13
        Me.btnLuru.TabStop = False
        Me.btnLuru.Text = "运单手工录入"
        Me.btnLuru.UseVisualStyleBackColor = True
        '
        'btnDHKCView
        '
        Me.btnDHKCView.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDHKCView.FlatAppearance.BorderSize = 0
        Me.btnDHKCView.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDHKCView.Location = New System.Drawing.Point(362, 206)
        Me.btnDHKCView.Name = "btnDHKCView"
        Me.btnDHKCView.Size = New System.Drawing.Size(100, 128)
        Me.btnDHKCView.TabIndex = 14
        Me.btnDHKCView.TabStop = False
        Me.btnDHKCView.Text = "到达货库存"
        Me.btnDHKCView.UseVisualStyleBackColor = True
        '
        'btnDHZY
        '
        Me.btnDHZY.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDHZY.FlatAppearance.BorderSize = 0
        Me.btnDHZY.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDHZY.Location = New System.Drawing.Point(510, 30)
        Me.btnDHZY.Name = "btnDHZY"
        Me.btnDHZY.Size = New System.Drawing.Size(100, 128)
        Me.btnDHZY.TabIndex = 15
        Me.btnDHZY.TabStop = False
        Me.btnDHZY.Text = "到达货转运明细"
        Me.btnDHZY.UseVisualStyleBackColor = True
        '
        'btnTHSearch
        '
        Me.btnTHSearch.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTHSearch.FlatAppearance.BorderSize = 0
        Me.btnTHSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTHSearch.Location = New System.Drawing.Point(510, 206)
        Me.btnTHSearch.Name = "btnTHSearch"
        Me.btnTHSearch.Size = New System.Drawing.Size(100, 128)
        Me.btnTHSearch.TabIndex = 16
        Me.btnTHSearch.TabStop = False
        Me.btnTHSearch.Text = "提货查询"
        Me.btnTHSearch.UseVisualStyleBackColor = True
        '
        'btnhkmanage
        '
        Me.btnhkmanage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnhkmanage.FlatAppearance.BorderSize = 0
        Me.btnhkmanage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnhkmanage.Location = New System.Drawing.Point(53, 372)
        Me.btnhkmanage.Name = "btnhkmanage"
        Me.btnhkmanage.Size = New System.Drawing.Size(100, 128)
        Me.btnhkmanage.TabIndex = 17
        Me.btnhkmanage.TabStop = False
        Me.btnhkmanage.Text = "回款管理"
        Me.btnhkmanage.UseVisualStyleBackColor = True
        '
        'ucDHManage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnhkmanage)
        Me.Controls.Add(Me.btnTHSearch)
        Me.Controls.Add(Me.btnDHZY)
        Me.Controls.Add(Me.btnDHKCView)
        Me.Controls.Add(Me.btnLuru)
        Me.Controls.Add(Me.btnDHSearch)
        Me.Controls.Add(Me.btnYDOut)
        Me.Controls.Add(Me.btnGetYD)
        Me.Controls.Add(Me.btnTihuo)
        Me.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Name = "ucDHManage"
        Me.Size = New System.Drawing.Size(776, 588)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnDHSearch As System.Windows.Forms.Button
    Friend WithEvents btnYDOut As System.Windows.Forms.Button
    Friend WithEvents btnGetYD As System.Windows.Forms.Button
    Friend WithEvents btnTihuo As System.Windows.Forms.Button
    Friend WithEvents btnLuru As System.Windows.Forms.Button
    Friend WithEvents btnDHKCView As System.Windows.Forms.Button
    Friend WithEvents btnDHZY As System.Windows.Forms.Button
    Friend WithEvents btnTHSearch As System.Windows.Forms.Button
    Friend WithEvents btnhkmanage As System.Windows.Forms.Button

End Class
