Imports System.Linq

''' <summary>
''' The program's MDI main window: it asks for the login, hosts the navigation panels behind its
''' children and opens from its menu each screen that no panel opens.
''' </summary>
Public Class frmMain

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim login As New frmLogin
        If login.ShowDialog() <> DialogResult.OK Then
            Me.Close()
            Return
        End If
        Me.Text = Me.Text & " - " & CurrentLtdName & " " & CurrentUserName
        AddPanel(Of ucDefault)("首页")
        AddPanel(Of ucBDSH)("收货")
        AddPanel(Of ucDHManage)("到货")
        AddPanel(Of ucCWManage)("财务")
        AddPanel(Of ucQT)("其他")
        AddForm(Of frmLines)(tsmBasic, "线路管理")
        AddForm(Of frmLineType)(tsmBasic, "线路分类管理")
        AddForm(Of frmLineSet)(tsmBasic, "线路设置")
        AddForm(Of frmhzGroups)(tsmBasic, "合作单位管理")
        AddForm(Of frmGoodsName)(tsmBasic, "常用货物名称设置")
        AddForm(Of frmDHBl)(tsmBasic, "到货分成比设置")
        AddForm(Of frmGoodsNameLocal)(tsmBasic, "常用货物名称")
        AddForm(Of frmTuoyun0)(tsmBusiness, "托运业务受理")
        AddForm(Of frmTuoyun1)(tsmBusiness, "托运业务受理(二)")
        AddForm(Of frmLineYFTJ)(tsmBusiness, "按线路统计运费")
        ShowPanel(New ucDefault)
    End Sub

    Private Sub AddPanel(Of T As {UserControl, New})(ByVal caption As String)
        tsmPanels.DropDownItems.Add(caption, Nothing, Sub() ShowPanel(New T))
    End Sub

    Private Sub AddForm(Of T As {Form, New})(ByVal menu As ToolStripMenuItem, ByVal caption As String)
        menu.DropDownItems.Add(caption, Nothing, Sub() ShowChild(Of T)(caption))
    End Sub

    Private navForm As Form

    ''' <summary>The panel fills an MDI child of its own, behind the screens it opens.</summary>
    Public Sub ShowPanel(ByVal uc As UserControl)
        If navForm Is Nothing OrElse navForm.IsDisposed Then
            navForm = New Form With {.Text = "导航", .MdiParent = Me, .ControlBox = False, .WindowState = FormWindowState.Maximized}
        End If
        For Each old As Control In navForm.Controls.Cast(Of Control)().ToList()
            old.Dispose()
        Next
        uc.Dock = DockStyle.Fill
        navForm.Controls.Add(uc)
        navForm.Show()
        navForm.Activate()
    End Sub

    ''' <summary>One MDI child per caption, as the panels open theirs.</summary>
    Public Sub ShowChild(Of T As {Form, New})(ByVal caption As String)
        For Each f As Form In Me.MdiChildren
            If f.Text = caption Then
                f.Show()
                f.Activate()
                Exit Sub
            End If
        Next
        Dim frm As New T
        frm.Text = caption
        frm.MdiParent = Me
        frm.WindowState = FormWindowState.Maximized
        frm.Show()
    End Sub

    Private Sub tsmExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmExit.Click
        Me.Close()
    End Sub

End Class
