<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmYDFModify0
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblYDNo = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtAttachID = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txttyUnitName = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txttyUnitTel = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtshUnitName = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtshUnitTel = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtGoodsName = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtJianshu = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtPackage = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtYDNote = New System.Windows.Forms.TextBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(30, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "运单号："
        '
        'lblYDNo
        '
        Me.lblYDNo.AutoSize = True
        Me.lblYDNo.Location = New System.Drawing.Point(110, 20)
        Me.lblYDNo.Name = "lblYDNo"
        Me.lblYDNo.Text = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(30, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "附件号："
        '
        'txtAttachID
        '
        Me.txtAttachID.Location = New System.Drawing.Point(110, 47)
        Me.txtAttachID.Name = "txtAttachID"
        Me.txtAttachID.Size = New System.Drawing.Size(220, 21)
        Me.txtAttachID.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(30, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "发货人："
        '
        'txttyUnitName
        '
        Me.txttyUnitName.Location = New System.Drawing.Point(110, 77)
        Me.txttyUnitName.Name = "txttyUnitName"
        Me.txttyUnitName.Size = New System.Drawing.Size(220, 21)
        Me.txttyUnitName.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(30, 110)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "发货电话："
        '
        'txttyUnitTel
        '
        Me.txttyUnitTel.Location = New System.Drawing.Point(110, 107)
        Me.txttyUnitTel.Name = "txttyUnitTel"
        Me.txttyUnitTel.Size = New System.Drawing.Size(220, 21)
        Me.txttyUnitTel.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(30, 140)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "收货人："
        '
        'txtshUnitName
        '
        Me.txtshUnitName.Location = New System.Drawing.Point(110, 137)
        Me.txtshUnitName.Name = "txtshUnitName"
        Me.txtshUnitName.Size = New System.Drawing.Size(220, 21)
        Me.txtshUnitName.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(30, 170)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "收货电话："
        '
        'txtshUnitTel
        '
        Me.txtshUnitTel.Location = New System.Drawing.Point(110, 167)
        Me.txtshUnitTel.Name = "txtshUnitTel"
        Me.txtshUnitTel.Size = New System.Drawing.Size(220, 21)
        Me.txtshUnitTel.TabIndex = 4
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(30, 200)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "货名："
        '
        'txtGoodsName
        '
        Me.txtGoodsName.Location = New System.Drawing.Point(110, 197)
        Me.txtGoodsName.Name = "txtGoodsName"
        Me.txtGoodsName.Size = New System.Drawing.Size(220, 21)
        Me.txtGoodsName.TabIndex = 5
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(30, 230)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "件数："
        '
        'txtJianshu
        '
        Me.txtJianshu.Location = New System.Drawing.Point(110, 227)
        Me.txtJianshu.Name = "txtJianshu"
        Me.txtJianshu.Size = New System.Drawing.Size(220, 21)
        Me.txtJianshu.TabIndex = 6
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(30, 260)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "包装："
        '
        'txtPackage
        '
        Me.txtPackage.Location = New System.Drawing.Point(110, 257)
        Me.txtPackage.Name = "txtPackage"
        Me.txtPackage.Size = New System.Drawing.Size(220, 21)
        Me.txtPackage.TabIndex = 7
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(30, 290)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "备注："
        '
        'txtYDNote
        '
        Me.txtYDNote.Location = New System.Drawing.Point(110, 287)
        Me.txtYDNote.Name = "txtYDNote"
        Me.txtYDNote.Size = New System.Drawing.Size(220, 21)
        Me.txtYDNote.TabIndex = 8
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(80, 330)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 25)
        Me.btnOK.TabIndex = 20
        Me.btnOK.Text = "保存"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(200, 330)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 25)
        Me.btnCancel.TabIndex = 21
        Me.btnCancel.Text = "关闭"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'frmYDFModify0
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ClientSize = New System.Drawing.Size(370, 370)
        Me.Name = "frmYDFModify0"
        Me.Text = "运单修改"
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblYDNo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtAttachID)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txttyUnitName)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txttyUnitTel)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtshUnitName)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtshUnitTel)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtGoodsName)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtJianshu)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtPackage)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtYDNote)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblYDNo As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtAttachID As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txttyUnitName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txttyUnitTel As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtshUnitName As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtshUnitTel As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtGoodsName As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtJianshu As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtPackage As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtYDNote As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
