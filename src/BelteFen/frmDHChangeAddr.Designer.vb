<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDHChangeAddr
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
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.txtOldCity = New System.Windows.Forms.TextBox
        Me.txtYDNo = New System.Windows.Forms.TextBox
        Me.txtAttachID = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtNewCity = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtOldYF = New System.Windows.Forms.TextBox
        Me.txtNewYF = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtNewDSYF = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button2.Location = New System.Drawing.Point(158, 249)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(70, 31)
        Me.Button2.TabIndex = 19
        Me.Button2.Text = "取消"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Location = New System.Drawing.Point(82, 249)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(70, 31)
        Me.Button1.TabIndex = 18
        Me.Button1.Text = "确定"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'txtOldCity
        '
        Me.txtOldCity.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOldCity.Location = New System.Drawing.Point(82, 82)
        Me.txtOldCity.Name = "txtOldCity"
        Me.txtOldCity.Size = New System.Drawing.Size(173, 21)
        Me.txtOldCity.TabIndex = 16
        '
        'txtYDNo
        '
        Me.txtYDNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtYDNo.Location = New System.Drawing.Point(82, 53)
        Me.txtYDNo.Name = "txtYDNo"
        Me.txtYDNo.Size = New System.Drawing.Size(173, 21)
        Me.txtYDNo.TabIndex = 15
        '
        'txtAttachID
        '
        Me.txtAttachID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAttachID.Location = New System.Drawing.Point(82, 24)
        Me.txtAttachID.Name = "txtAttachID"
        Me.txtAttachID.Size = New System.Drawing.Size(173, 21)
        Me.txtAttachID.TabIndex = 14
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(23, 118)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 12)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "新地址："
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(23, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 12)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "原地址："
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(23, 59)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 12)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "运单号："
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(23, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "附件号："
        '
        'txtNewCity
        '
        Me.txtNewCity.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNewCity.Location = New System.Drawing.Point(82, 115)
        Me.txtNewCity.Name = "txtNewCity"
        Me.txtNewCity.Size = New System.Drawing.Size(173, 21)
        Me.txtNewCity.TabIndex = 20
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(23, 150)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 12)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "原运费："
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(23, 180)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 12)
        Me.Label6.TabIndex = 22
        Me.Label6.Text = "新运费："
        '
        'txtOldYF
        '
        Me.txtOldYF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOldYF.Location = New System.Drawing.Point(82, 145)
        Me.txtOldYF.Name = "txtOldYF"
        Me.txtOldYF.Size = New System.Drawing.Size(173, 21)
        Me.txtOldYF.TabIndex = 23
        '
        'txtNewYF
        '
        Me.txtNewYF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNewYF.Location = New System.Drawing.Point(82, 178)
        Me.txtNewYF.Name = "txtNewYF"
        Me.txtNewYF.Size = New System.Drawing.Size(173, 21)
        Me.txtNewYF.TabIndex = 24
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(23, 214)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(77, 12)
        Me.Label7.TabIndex = 25
        Me.Label7.Text = "新代收运费："
        '
        'txtNewDSYF
        '
        Me.txtNewDSYF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNewDSYF.Location = New System.Drawing.Point(107, 208)
        Me.txtNewDSYF.Name = "txtNewDSYF"
        Me.txtNewDSYF.Size = New System.Drawing.Size(148, 21)
        Me.txtNewDSYF.TabIndex = 26
        '
        'frmDHChangeAddr
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(292, 300)
        Me.Controls.Add(Me.txtNewDSYF)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtNewYF)
        Me.Controls.Add(Me.txtOldYF)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtNewCity)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.txtOldCity)
        Me.Controls.Add(Me.txtYDNo)
        Me.Controls.Add(Me.txtAttachID)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "frmDHChangeAddr"
        Me.Text = "修改提货地址"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents txtOldCity As System.Windows.Forms.TextBox
    Friend WithEvents txtYDNo As System.Windows.Forms.TextBox
    Friend WithEvents txtAttachID As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNewCity As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtOldYF As System.Windows.Forms.TextBox
    Friend WithEvents txtNewYF As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtNewDSYF As System.Windows.Forms.TextBox
End Class
