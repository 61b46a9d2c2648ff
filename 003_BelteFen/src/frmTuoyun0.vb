Partial Public Class frmTuoyun0
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets handlers anywhere in this partial class attach through Handles clauses.
    ''' Assigning a new control to one of these fields moves those handlers from the old instance to
    ''' the new one. Setting the field to Nothing removes them.
    ''' </summary>
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbNewYD As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbGuests As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbRiqing As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbRefreshData As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents pnlBox As System.Windows.Forms.Panel
    ''' <summary>
    ''' Friend access exposes this grid, and every other control declared here, to any code in the
    ''' same assembly, not only to this form.
    ''' </summary>
    Friend WithEvents dgView As System.Windows.Forms.DataGridView
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents txtCardNo As System.Windows.Forms.TextBox
    Friend WithEvents txtNote As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents chkZZ As System.Windows.Forms.CheckBox
    Friend WithEvents txtHDContent As System.Windows.Forms.TextBox
    Friend WithEvents chkHD As System.Windows.Forms.CheckBox
    Friend WithEvents txtBJF As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtBJE As System.Windows.Forms.TextBox
    Friend WithEvents chkBJ As System.Windows.Forms.CheckBox
    Friend WithEvents cboZSFWay As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtZSF As System.Windows.Forms.TextBox
    Friend WithEvents chkZS As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDSK As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtDSF As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtTFYF As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cboYFWay As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtYFYF As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cboPackage As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtJianshu As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtshTel As System.Windows.Forms.TextBox
    Friend WithEvents cboshUnit As System.Windows.Forms.ComboBox
End Class
