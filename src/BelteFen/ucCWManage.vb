' Lays out a panel of finance buttons and opens the matching MDI child window inside fMain for
' each one. On Load, InitControl gives each button a stretched image from the img folder under the
' startup path, and falls back to a text caption when the file is missing. Every click handler
' first scans fMain's MDI children for a form whose Text equals a fixed title and brings that form
' forward. Only when none matches does it create the form, give it that title, parent it to fMain
' and show it maximized. The btnDSKZZ and btnDSKFF handlers first call YDTCommon.chkQX2 with a
' permission code.
Imports BelteFen.NetModule

Public Class ucCWManage

    ''' <summary>
    ''' Runs once from the Load handler, and each of the ten blocks follows the same rule. When the
    ''' image exists, Text is cleared so the caption is not drawn over the picture. Otherwise the
    ''' caption is the button's only label. Captions are never compared with window titles, so a
    ''' caption may differ from its window's title, as with btnDHZYYF.
    ''' </summary>
    Private Sub InitControl()
        ' Paths are built by appending to Application.StartupPath, so the img folder must sit
        ' beside the executable. If the folder is missing, every button shows its caption.
        If System.IO.File.Exists(Application.StartupPath + "\img\yfjs0.png") Then
            btnYFJS0.BackgroundImage = System.Drawing.Image.FromFile(Application.StartupPath + "\img\yfjs0.png")
            btnYFJS0.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
            btnYFJS0.Text = ""
        Else
            btnYFJS0.Text = "运费结算按实际值"
        End If
        If System.IO.File.Exists(Application.StartupPath + "\img\yfjs1.png") Then
            btnYFJS1.BackgroundImage = System.Drawing.Image.FromFile(Application.StartupPath + "\img\yfjs1.png")
            btnYFJS1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
            btnYFJS1.Text = ""
        Else
            btnYFJS1.Text = "运费结算按协议"
        End If
        If System.IO.File.Exists(Application.StartupPath + "\img\dhyfjs.png") Then
            btnDHYFJS.BackgroundImage = System.Drawing.Image.FromFile(Application.StartupPath + "\img\dhyfjs.png")
            btnDHYFJS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
            btnDHYFJS.Text = ""
        Else
            btnDHYFJS.Text = "到达货运费结算"
        End If
        If System.IO.File.Exists(Application.StartupPath + "\img\gyrqcx.png") Then
            btnRiqing.BackgroundImage = System.Drawing.Image.FromFile(Application.StartupPath + "\img\gyrqcx.png")
            btnRiqing.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
            btnRiqing.Text = ""
        Else
            btnRiqing.Text = "柜员日清查询"
        End If
        If System.IO.File.Exists(Application.StartupPath + "\img\dskfffh.png") Then
            btnHKFFPass.BackgroundImage = System.Drawing.Image.FromFile(Application.StartupPath + "\img\dskfffh.png")
            btnHKFFPass.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
            btnHKFFPass.Text = ""
        Else
            btnHKFFPass.Text = "代收款发放复核"
        End If
        If System.IO.File.Exists(Application.StartupPath + "\img\zydsyfce.png") Then
            btnDHZYYF.BackgroundImage = System.Drawing.Image.FromFile(Application.StartupPath + "\img\zydsyfce.png")
            btnDHZYYF.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
            btnDHZYYF.Text = ""
        Else
            btnDHZYYF.Text = "转运代收运费差额"
        End If
        If System.IO.File.Exists(Application.StartupPath + "\img\dkhyjyf.png") Then
            btnYJYF.BackgroundImage = System.Drawing.Image.FromFile(Application.StartupPath + "\img\dkhyjyf.png")
            btnYJYF.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
            btnYJYF.Text = ""
        Else
            btnYJYF.Text = "大客户月结运费"
        End If
        If System.IO.File.Exists(Application.StartupPath + "\img\dskyhzz.png") Then
            btnDSKZZ.BackgroundImage = System.Drawing.Image.FromFile(Application.StartupPath + "\img\dskyhzz.png")
            btnDSKZZ.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
            btnDSKZZ.Text = ""
        Else
            btnDSKZZ.Text = "代收款银行转账"
        End If
        If System.IO.File.Exists(Application.StartupPath + "\img\dskff.png") Then
            btnDSKFF.BackgroundImage = System.Drawing.Image.FromFile(Application.StartupPath + "\img\dskff.png")
            btnDSKFF.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
            btnDSKFF.Text = ""
        Else
            btnDSKFF.Text = "代收款手工发放"
        End If
        If System.IO.File.Exists(Application.StartupPath + "\img\fhdsyf.png") Then
            btnYHFHDSYF.BackgroundImage = System.Drawing.Image.FromFile(Application.StartupPath + "\img\fhdsyf.png")
            btnYHFHDSYF.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
            btnYHFHDSYF.Text = ""
        Else
            btnYHFHDSYF.Text = "代收运费结算"
        End If
    End Sub

    Private Sub btnYFJS0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnYFJS0.Click
        ' Single-instance open. The title compared in the loop and the one assigned below must
        ' stay identical, or each click would add another copy of the window. When fMain has no
        ' MDI children the upper bound is -1, so the loop body never runs and a new form is
        ' created.
        Dim i As Integer
        For i = 0 To fMain.MdiChildren.Length - 1
            ' GetValue returns Object, so assigning it to a Form variable compiles only because
            ' implicit narrowing conversions are allowed in this project.
            Dim frm As Form = fMain.MdiChildren.GetValue(i)
            If frm.Text = "运费结算-按实际值" Then
                ' Activate brings the existing child to the front, and Show makes it visible again
                ' if it had been hidden. Exit Sub then skips the creation path.
                frm.Activate()
                frm.Show()
                Exit Sub
            End If
        Next
        ' Reached only when no child matched. The title is set before Show, so the loop above
        ' finds this form on the next click.
        Dim frmNew As frmYFJS0 = New frmYFJS0
        frmNew.Text = "运费结算-按实际值"
        frmNew.MdiParent = fMain
        frmNew.WindowState = FormWindowState.Maximized
        frmNew.Show()
    End Sub

    ''' <summary>
    ''' Same pattern as btnYFJS0_Click with its own title. The button caption is worded differently,
    ''' which is harmless because only the title is compared.
    ''' </summary>
    Private Sub btnYFJS1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnYFJS1.Click
        Dim i As Integer
        For i = 0 To fMain.MdiChildren.Length - 1
            Dim frm As Form = fMain.MdiChildren.GetValue(i)
            If frm.Text = "运费结算-按协议结算" Then
                frm.Activate()
                frm.Show()
                Exit Sub
            End If
        Next
        Dim frmNew As frmYFJS1 = New frmYFJS1
        frmNew.Text = "运费结算-按协议结算"
        frmNew.MdiParent = fMain
        frmNew.WindowState = FormWindowState.Maximized
        frmNew.Show()
    End Sub

    Private Sub btnDHYFJS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDHYFJS.Click
        Dim i As Integer
        For i = 0 To fMain.MdiChildren.Length - 1
            Dim frm As Form = fMain.MdiChildren.GetValue(i)
            If frm.Text = "到达货运费结算" Then
                frm.Activate()
                frm.Show()
                Exit Sub
            End If
        Next
        Dim frmNew As frmDHYFJS = New frmDHYFJS
        frmNew.Text = "到达货运费结算"
        frmNew.MdiParent = fMain
        frmNew.WindowState = FormWindowState.Maximized
        frmNew.Show()
    End Sub

    ''' <summary>
    ''' frmGuestYJYF is opened under a title equal to its button's fallback caption.
    ''' </summary>
    Private Sub btnYJYF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnYJYF.Click
        Dim i As Integer
        For i = 0 To fMain.MdiChildren.Length - 1
            Dim frm As Form = fMain.MdiChildren.GetValue(i)
            If frm.Text = "大客户月结运费" Then
                frm.Activate()
                frm.Show()
                Exit Sub
            End If
        Next
        Dim frmNew As frmGuestYJYF = New frmGuestYJYF
        frmNew.Text = "大客户月结运费"
        frmNew.MdiParent = fMain
        frmNew.WindowState = FormWindowState.Maximized
        frmNew.Show()
    End Sub

    ''' <summary>
    ''' The title carries a parenthesised suffix that the button caption lacks, and the lookup
    ''' compares against the full title.
    ''' </summary>
    Private Sub btnRiqing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRiqing.Click
        Dim i As Integer
        For i = 0 To fMain.MdiChildren.Length - 1
            Dim frm As Form = fMain.MdiChildren.GetValue(i)
            If frm.Text = "柜员日清查询(全部)" Then
                frm.Activate()
                frm.Show()
                Exit Sub
            End If
        Next
        Dim frmNew As frmRQAllSearch = New frmRQAllSearch
        frmNew.Text = "柜员日清查询(全部)"
        frmNew.MdiParent = fMain
        frmNew.WindowState = FormWindowState.Maximized
        frmNew.Show()
    End Sub

    ''' <summary>
    ''' Opens frmDHZYYF under a title unrelated to the button's fallback caption. Only the title
    ''' matters when finding the open window.
    ''' </summary>
    Private Sub btnDHZYYF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDHZYYF.Click
        Dim i As Integer
        For i = 0 To fMain.MdiChildren.Length - 1
            Dim frm As Form = fMain.MdiChildren.GetValue(i)
            If frm.Text = "到达货转运运费结算" Then
                frm.Activate()
                frm.Show()
                Exit Sub
            End If
        Next
        Dim frmNew As frmDHZYYF = New frmDHZYYF
        frmNew.Text = "到达货转运运费结算"
        frmNew.MdiParent = fMain
        frmNew.WindowState = FormWindowState.Maximized
        frmNew.Show()
    End Sub

    Private Sub btnHKFFPass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHKFFPass.Click
        Dim i As Integer
        For i = 0 To fMain.MdiChildren.Length - 1
            Dim frm As Form = fMain.MdiChildren.GetValue(i)
            If frm.Text = "代收款发放复核" Then
                frm.Activate()
                frm.Show()
                Exit Sub
            End If
        Next
        Dim frmNew As frmHKFFPass = New frmHKFFPass
        frmNew.Text = "代收款发放复核"
        frmNew.MdiParent = fMain
        frmNew.WindowState = FormWindowState.Maximized
        frmNew.Show()
    End Sub

    ''' <summary>
    ''' InitControl is called from Load, after the designer code has created the buttons it
    ''' configures.
    ''' </summary>
    Private Sub ucCWManage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitControl()
    End Sub

    Private Sub btnDSKZZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDSKZZ.Click
        ' The permission check comes before the window lookup. A user who fails chkQX2 therefore
        ' gets the message even if the window is already open. The user type is converted with
        ' CShort and passed with code "0408", which differs from the "0407" used by
        ' btnDSKFF_Click.
        If YDTCommon.chkQX2(CShort(CurrentUType), "0408", CurrentQX2) Then
            Dim i As Integer
            For i = 0 To fMain.MdiChildren.Length - 1
                Dim frm As Form = fMain.MdiChildren.GetValue(i)
                ' This title ends with a different character than the fallback caption for the
                ' same button in InitControl. The two need not match, since only titles are
                ' compared here.
                If frm.Text = "代收款银行转帐" Then
                    frm.Activate()
                    frm.Show()
                    Exit Sub
                End If
            Next
            Dim frmNew As frmHKFFBank = New frmHKFFBank
            frmNew.Text = "代收款银行转帐"
            frmNew.MdiParent = fMain
            frmNew.WindowState = FormWindowState.Maximized
            frmNew.Show()
        Else
            ' On denial, only this message is shown and no form is created or activated.
            MsgBox("您没有权限执行此操作!", MsgBoxStyle.Information, "提示")
        End If
    End Sub

    Private Sub btnDSKFF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDSKFF.Click
        ' Same gate as btnDSKZZ_Click, using code "0407". The window with this title can only be
        ' found or created after the check passes.
        If YDTCommon.chkQX2(CShort(CurrentUType), "0407", CurrentQX2) Then
            Dim i As Integer
            For i = 0 To fMain.MdiChildren.Length - 1
                Dim frm As Form = fMain.MdiChildren.GetValue(i)
                If frm.Text = "代收款手工发放" Then
                    frm.Activate()
                    frm.Show()
                    Exit Sub
                End If
            Next
            Dim frmNew As frmHKFFMen = New frmHKFFMen
            frmNew.Text = "代收款手工发放"
            frmNew.MdiParent = fMain
            frmNew.WindowState = FormWindowState.Maximized
            frmNew.Show()
        Else
            MsgBox("您没有权限执行此操作!", MsgBoxStyle.Information, "提示")
        End If
    End Sub

    ''' <summary>
    ''' Opens frmYDFFHYF without a permission check, and its title matches the button's fallback
    ''' caption exactly.
    ''' </summary>
    Private Sub btnYHFHDSYF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnYHFHDSYF.Click
        Dim i As Integer
        For i = 0 To fMain.MdiChildren.Length - 1
            Dim frm As Form = fMain.MdiChildren.GetValue(i)
            If frm.Text = "代收运费结算" Then
                frm.Activate()
                frm.Show()
                Exit Sub
            End If
        Next
        Dim frmNew As frmYDFFHYF = New frmYDFFHYF
        frmNew.Text = "代收运费结算"
        frmNew.MdiParent = fMain
        frmNew.WindowState = FormWindowState.Maximized
        frmNew.Show()
    End Sub
End Class
