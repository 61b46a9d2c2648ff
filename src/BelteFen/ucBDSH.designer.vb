<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucBDSH
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.btnUpLoad = New System.Windows.Forms.Button
        Me.btnNetYD = New System.Windows.Forms.Button
        Me.btnTuoyun = New System.Windows.Forms.Button
        Me.btnFCZD = New System.Windows.Forms.Button
        Me.btnZDManage = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'btnUpLoad
        '
        Me.btnUpLoad.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnUpLoad.FlatAppearance.BorderSize = 0
        Me.btnUpLoad.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUpLoad.Location = New System.Drawing.Point(448, 64)
        Me.btnUpLoad.Name = "btnUpLoad"
        Me.btnUpLoad.Size = New System.Drawing.Size(97, 128)
        Me.btnUpLoad.TabIndex = 9
        Me.btnUpLoad.TabStop = False
        Me.btnUpLoad.Text = "运单上传"
        Me.btnUpLoad.UseVisualStyleBackColor = True
        '
        'btnNetYD
        '
        Me.btnNetYD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNetYD.FlatAppearance.BorderSize = 0
        Me.btnNetYD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNetYD.Location = New System.Drawing.Point(244, 64)
        Me.btnNetYD.Name = "btnNetYD"
        Me.btnNetYD.Size = New System.Drawing.Size(100, 128)
        Me.btnNetYD.TabIndex = 8
        Me.btnNetYD.TabStop = False
        Me.btnNetYD.Text = "运单查询"
        Me.btnNetYD.UseVisualStyleBackColor = True
        '
        'btnTuoyun
        '
        Me.btnTuoyun.BackColor = System.Drawing.Color.Transparent
        Me.btnTuoyun.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTuoyun.FlatAppearance.BorderSize = 0
        Me.btnTuoyun.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTuoyun.Location = New System.Drawing.Point(63, 64)
        Me.btnTuoyun.Name = "btnTuoyun"
        Me.btnTuoyun.Size = New System.Drawing.Size(100, 128)
        Me.btnTuoyun.TabIndex = 7
        Me.btnTuoyun.TabStop = False
        Me.btnTuoyun.Text = "收货业务"
        Me.btnTuoyun.UseVisualStyleBackColor = False
        '
        'btnFCZD
        '
        Me.btnFCZD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFCZD.FlatAppearance.BorderSize = 0
        Me.btnFCZD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFCZD.Location = New System.Drawing.Point(63, 279)
        Me.btnFCZD.Name = "btnFCZD"
        Me.btnFCZD.Size = New System.Drawing.Size(97, 128)
        Me.btnFCZD.TabIndex = 10
        Me.btnFCZD.TabStop = False
        Me.btnFCZD.Text = "发车制单"
        Me.btnFCZD.UseVisualStyleBackColor = True
        '
        'btnZDManage
        '
        Me.btnZDManage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnZDManage.FlatAppearance.BorderSize = 0
        Me.btnZDManage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnZDManage.Location = New System.Drawing.Point(244, 279)
        Me.btnZDManage.Name = "btnZDManage"
        Me.btnZDManage.Size = New System.Drawing.Size(97, 128)
        Me.btnZDManage.TabIndex = 11
        Me.btnZDManage.TabStop = False
        Me.btnZDManage.Text = "清单管理"
        Me.btnZDManage.UseVisualStyleBackColor = True
        '
        'ucBDSH
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnZDManage)
        Me.Controls.Add(Me.btnFCZD)
        Me.Controls.Add(Me.btnUpLoad)
        Me.Controls.Add(Me.btnNetYD)
        Me.Controls.Add(Me.btnTuoyun)
        Me.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Name = "ucBDSH"
        Me.Size = New System.Drawing.Size(849, 512)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnUpLoad As System.Windows.Forms.Button
    Friend WithEvents btnNetYD As System.Windows.Forms.Button
    Friend WithEvents btnTuoyun As System.Windows.Forms.Button
    Friend WithEvents btnFCZD As System.Windows.Forms.Button
    Friend WithEvents btnZDManage As System.Windows.Forms.Button

End Class
