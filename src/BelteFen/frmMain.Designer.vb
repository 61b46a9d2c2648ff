<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.tsmSystem = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmExit = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmPanels = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmBasic = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmBusiness = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmSystem, Me.tsmPanels, Me.tsmBasic, Me.tsmBusiness})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1000, 24)
        Me.MenuStrip1.TabIndex = 0
        '
        'tsmSystem
        '
        Me.tsmSystem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmExit})
        Me.tsmSystem.Name = "tsmSystem"
        Me.tsmSystem.Text = "系统"
        '
        'tsmExit
        '
        Me.tsmExit.Name = "tsmExit"
        Me.tsmExit.Text = "退出"
        '
        'tsmPanels
        '
        Me.tsmPanels.Name = "tsmPanels"
        Me.tsmPanels.Text = "导航"
        '
        'tsmBasic
        '
        Me.tsmBasic.Name = "tsmBasic"
        Me.tsmBasic.Text = "基础资料"
        '
        'tsmBusiness
        '
        Me.tsmBusiness.Name = "tsmBusiness"
        Me.tsmBusiness.Text = "业务"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 680)
        Me.Controls.Add(Me.MenuStrip1)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmMain"
        Me.Text = "BelteFen 货运管理系统"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents tsmSystem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmPanels As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmBasic As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmBusiness As System.Windows.Forms.ToolStripMenuItem
End Class
