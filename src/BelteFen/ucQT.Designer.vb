<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucQT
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
        Me.btnLogout = New System.Windows.Forms.Button
        Me.btnChangPWD = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'btnLogout
        '
        Me.btnLogout.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnLogout.Location = New System.Drawing.Point(169, 54)
        Me.btnLogout.Name = "btnLogout"
        Me.btnLogout.Size = New System.Drawing.Size(72, 94)
        Me.btnLogout.TabIndex = 11
        Me.btnLogout.Text = "注销登录"
        Me.btnLogout.UseVisualStyleBackColor = True
        '
        'btnChangPWD
        '
        Me.btnChangPWD.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnChangPWD.Location = New System.Drawing.Point(58, 54)
        Me.btnChangPWD.Name = "btnChangPWD"
        Me.btnChangPWD.Size = New System.Drawing.Size(72, 94)
        Me.btnChangPWD.TabIndex = 10
        Me.btnChangPWD.Text = "修改登录密码"
        Me.btnChangPWD.UseVisualStyleBackColor = True
        '
        'ucQT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnLogout)
        Me.Controls.Add(Me.btnChangPWD)
        Me.Name = "ucQT"
        Me.Size = New System.Drawing.Size(595, 417)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnLogout As System.Windows.Forms.Button
    Friend WithEvents btnChangPWD As System.Windows.Forms.Button

End Class
