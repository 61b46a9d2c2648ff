''' <summary>
''' A panel of buttons, each of which opens one arrival-goods window as an MDI child of fMain. On
''' Load, InitControl gives each button an image from the img folder beside the executable when that
''' file exists, and otherwise a text caption. Six click handlers first require chkQX2 to return
''' True for a four-digit code. Every handler then looks through fMain's MDI children for a form
''' whose Text equals a fixed title. It reuses that form if found; otherwise it creates one with
''' that title, parents it to fMain, maximizes it and shows it.
''' </summary>
Public Class ucDHManage
    ''' <summary>
    ''' Sets up all nine buttons the same way. If the image file exists, it becomes the stretched
    ''' background and the caption is cleared so no text is drawn over it. If the file is missing,
    ''' the button keeps a Chinese caption instead. Image.FromFile keeps the file open while the
    ''' image is in use.
    ''' </summary>
    Private Sub InitControl()
        ' StartupPath has no trailing separator, so each path adds its own leading backslash
        ' before img.
        If System.IO.File.Exists(Application.StartupPath + "\img\thyw.png") Then
            btnTihuo.BackgroundImage = Image.FromFile(Application.StartupPath + "\img\thyw.png")
            btnTihuo.BackgroundImageLayout = ImageLayout.Stretch
            btnTihuo.Text = ""
        Else
            btnTihuo.Text = "提货业务"
        End If
        If System.IO.File.Exists(Application.StartupPath + "\img\dhlwqs.png") Then
            btnGetYD.BackgroundImage = Image.FromFile(Application.StartupPath + "\img\dhlwqs.png")
            btnGetYD.BackgroundImageLayout = ImageLayout.Stretch
            btnGetYD.Text = ""
        Else
            btnGetYD.Text = "运单联网签收"
        End If
        If System.IO.File.Exists(Application.StartupPath + "\img\dhsglr.png") Then
            btnLuru.BackgroundImage = Image.FromFile(Application.StartupPath + "\img\dhsglr.png")
            btnLuru.BackgroundImageLayout = ImageLayout.Stretch
            btnLuru.Text = ""
        Else
            btnLuru.Text = "运单手工录入"
        End If
        If System.IO.File.Exists(Application.StartupPath + "\img\ydzymx.png") Then
            btnDHZY.BackgroundImage = Image.FromFile(Application.StartupPath + "\img\ydzymx.png")
            btnDHZY.BackgroundImageLayout = ImageLayout.Stretch
            btnDHZY.Text = ""
        Else
            btnDHZY.Text = "运单转运明细"
        End If
        If System.IO.File.Exists(Application.StartupPath + "\img\ydlwff.png") Then
            btnYDOut.BackgroundImage = Image.FromFile(Application.StartupPath + "\img\ydlwff.png")
            btnYDOut.BackgroundImageLayout = ImageLayout.Stretch
            btnYDOut.Text = ""
        Else
            btnYDOut.Text = "运单联网分发"
        End If
        If System.IO.File.Exists(Application.StartupPath + "\img\dhcx.png") Then
            btnDHSearch.BackgroundImage = Image.FromFile(Application.StartupPath + "\img\dhcx.png")
            btnDHSearch.BackgroundImageLayout = ImageLayout.Stretch
            btnDHSearch.Text = ""
        Else
            btnDHSearch.Text = "到达货查询"
        End If
        If System.IO.File.Exists(Application.StartupPath + "\img\dhkc.png") Then
            btnDHKCView.BackgroundImage = Image.FromFile(Application.StartupPath + "\img\dhkc.png")
            btnDHKCView.BackgroundImageLayout = ImageLayout.Stretch
            btnDHKCView.Text = ""
        Else
            btnDHKCView.Text = "到达货库存"
        End If
        If System.IO.File.Exists(Application.StartupPath + "\img\thjlcx.png") Then
            btnTHSearch.BackgroundImage = Image.FromFile(Application.StartupPath + "\img\thjlcx.png")
            btnTHSearch.BackgroundImageLayout = ImageLayout.Stretch
            btnTHSearch.Text = ""
        Else
            btnTHSearch.Text = "提货记录查询"
        End If
        ' btnhkmanage follows the same image-or-caption rule as the buttons above.
        If System.IO.File.Exists(Application.StartupPath + "\img\hkgl.png") Then
            btnhkmanage.BackgroundImage = Image.FromFile(Application.StartupPath + "\img\hkgl.png")
            btnhkmanage.BackgroundImageLayout = ImageLayout.Stretch
            btnhkmanage.Text = ""
        Else
            btnhkmanage.Text = "回款管理"
        End If
    End Sub

    ''' <summary>
    ''' Requires permission code 0302. CurrentUType is converted with CShort, so a value outside the
    ''' Short range throws OverflowException before the check runs.
    ''' </summary>
    Private Sub btnGetYD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetYD.Click
        If chkQX2(CShort(CurrentUType), "0302", CurrentQX2) = True Then
            ' A form is looked up only by its Text. The first form with a matching title is
            ' brought forward, and Exit Sub skips creating a duplicate. For example, with the
            ' signing window already open, a second click activates it and constructs no new
            ' frmGetYD.
            For index As Integer = 0 To fMain.MdiChildren.Length - 1
                Dim mdiChildForm As Form = CType(fMain.MdiChildren.GetValue(index), Form)
                If mdiChildForm.Text = "运单联网签收" Then
                    mdiChildForm.Activate()
                    mdiChildForm.Show()
                    Exit Sub
                End If
            Next
            ' The title set here must equal the string searched for above. If the two differ,
            ' every click opens another copy.
            Dim getydInfo As New frmGetYD
            getydInfo.Text = "运单联网签收"
            ' MdiParent is set before Show so that the form opens inside fMain rather than as a
            ' separate top-level window.
            getydInfo.MdiParent = fMain
            getydInfo.WindowState = FormWindowState.Maximized
            getydInfo.Show()
        Else
            ' The user is refused and nothing is opened. The lookup is skipped too, so an already
            ' open window is not brought forward either.
            MsgBox("您没有权限执行此操作!", MsgBoxStyle.Information, "提示")
        End If
    End Sub

    Private Sub btnLuru_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLuru.Click
        ' Requires permission code 0303. Otherwise it uses the same reuse-or-create steps as the
        ' signing button, keyed on the title 运单手工录入.
        If chkQX2(CShort(CurrentUType), "0303", CurrentQX2) = True Then
            For index As Integer = 0 To fMain.MdiChildren.Length - 1
                Dim mdiChildForm As Form = CType(fMain.MdiChildren.GetValue(index), Form)
                If mdiChildForm.Text = "运单手工录入" Then
                    mdiChildForm.Activate()
                    mdiChildForm.Show()
                    Exit Sub
                End If
            Next
            Dim getydMenInfo As New frmGetYDMen
            getydMenInfo.Text = "运单手工录入"
            getydMenInfo.MdiParent = fMain
            getydMenInfo.WindowState = FormWindowState.Maximized
            getydMenInfo.Show()
        Else
            MsgBox("您没有权限执行此操作!", MsgBoxStyle.Information, "提示")
        End If
    End Sub

    ''' <summary>
    ''' No permission check is made. The window title 到达货管理 differs from the button caption 到达货查询,
    ''' so the search must use the form title, not the button text.
    ''' </summary>
    Private Sub btnDHSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDHSearch.Click
        For index As Integer = 0 To fMain.MdiChildren.Length - 1
            Dim mdiChildForm As Form = CType(fMain.MdiChildren.GetValue(index), Form)
            If mdiChildForm.Text = "到达货管理" Then
                mdiChildForm.Activate()
                mdiChildForm.Show()
                Exit Sub
            End If
        Next
        Dim dhInfo As New frmDHManage
        dhInfo.Text = "到达货管理"
        dhInfo.MdiParent = fMain
        dhInfo.WindowState = FormWindowState.Maximized
        dhInfo.Show()
    End Sub

    ''' <summary>
    ''' No permission check is made. The lookup key is the form title 到达货库存管理, not the caption
    ''' 到达货库存.
    ''' </summary>
    Private Sub btnDHKCView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDHKCView.Click
        For index As Integer = 0 To fMain.MdiChildren.Length - 1
            Dim mdiChildForm As Form = CType(fMain.MdiChildren.GetValue(index), Form)
            If mdiChildForm.Text = "到达货库存管理" Then
                mdiChildForm.Activate()
                mdiChildForm.Show()
                Exit Sub
            End If
        Next
        Dim dhkcInfo As New frmDHKCView
        dhkcInfo.Text = "到达货库存管理"
        dhkcInfo.MdiParent = fMain
        dhkcInfo.WindowState = FormWindowState.Maximized
        dhkcInfo.Show()
    End Sub

    Private Sub btnTihuo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTihuo.Click
        ' Requires permission code 0301. The lookup uses 提货业务受理, which is longer than the button
        ' caption 提货业务.
        If chkQX2(CShort(CurrentUType), "0301", CurrentQX2) = True Then
            For index As Integer = 0 To fMain.MdiChildren.Length - 1
                Dim mdiChildForm As Form = CType(fMain.MdiChildren.GetValue(index), Form)
                If mdiChildForm.Text = "提货业务受理" Then
                    mdiChildForm.Activate()
                    mdiChildForm.Show()
                    Exit Sub
                End If
            Next
            Dim ywslInfo As New frmTihuo
            ywslInfo.Text = "提货业务受理"
            ywslInfo.MdiParent = fMain
            ywslInfo.WindowState = FormWindowState.Maximized
            ywslInfo.Show()
        Else
            MsgBox("您没有权限执行此操作!", MsgBoxStyle.Information, "提示")
        End If
    End Sub

    Private Sub btnDHZY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDHZY.Click
        ' Requires permission code 0304. The form is titled 到达货转运明细, while the fallback caption
        ' reads 运单转运明细, so the two strings are not interchangeable.
        If chkQX2(CShort(CurrentUType), "0304", CurrentQX2) = True Then
            For index As Integer = 0 To fMain.MdiChildren.Length - 1
                Dim mdiChildForm As Form = CType(fMain.MdiChildren.GetValue(index), Form)
                If mdiChildForm.Text = "到达货转运明细" Then
                    mdiChildForm.Activate()
                    mdiChildForm.Show()
                    Exit Sub
                End If
            Next
            Dim dhzyInfo As New frmDHZYManage
            dhzyInfo.Text = "到达货转运明细"
            dhzyInfo.MdiParent = fMain
            dhzyInfo.WindowState = FormWindowState.Maximized
            dhzyInfo.Show()
        Else
            MsgBox("您没有权限执行此操作!", MsgBoxStyle.Information, "提示")
        End If
    End Sub

    Private Sub btnYDOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnYDOut.Click
        ' Requires permission code 0305. Here the button caption and the form title are the same
        ' string.
        If chkQX2(CShort(CurrentUType), "0305", CurrentQX2) = True Then
            For index As Integer = 0 To fMain.MdiChildren.Length - 1
                Dim mdiChildForm As Form = CType(fMain.MdiChildren.GetValue(index), Form)
                If mdiChildForm.Text = "运单联网分发" Then
                    mdiChildForm.Activate()
                    mdiChildForm.Show()
                    Exit Sub
                End If
            Next
            Dim ydoutInfo As New frmYDNetOut
            ydoutInfo.Text = "运单联网分发"
            ydoutInfo.MdiParent = fMain
            ydoutInfo.WindowState = FormWindowState.Maximized
            ydoutInfo.Show()
        Else
            MsgBox("您没有权限执行此操作!", MsgBoxStyle.Information, "提示")
        End If
    End Sub

    Private Sub btnTHSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTHSearch.Click
        ' Requires permission code 0315. The title includes the full-width parenthesized suffix,
        ' which must match exactly for an open window to be reused.
        If chkQX2(CShort(CurrentUType), "0315", CurrentQX2) = True Then
            For index As Integer = 0 To fMain.MdiChildren.Length - 1
                Dim mdiChildForm As Form = CType(fMain.MdiChildren.GetValue(index), Form)
                If mdiChildForm.Text = "提货记录查询(方式二)" Then
                    mdiChildForm.Activate()
                    mdiChildForm.Show()
                    Exit Sub
                End If
            Next
            Dim thsearchInfo As New frmTHSearch2
            thsearchInfo.Text = "提货记录查询(方式二)"
            thsearchInfo.MdiParent = fMain
            thsearchInfo.WindowState = FormWindowState.Maximized
            thsearchInfo.Show()
        Else
            MsgBox("您没有权限执行此操作!", MsgBoxStyle.Information, "提示")
        End If
    End Sub

    ''' <summary>
    ''' InitControl runs on Load, so images and captions are in place before the panel is first
    ''' shown.
    ''' </summary>
    Private Sub ucDHManage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitControl()
    End Sub

    ''' <summary>
    ''' No permission check is made. The window is found or created under the title 转运货物回款管理.
    ''' </summary>
    Private Sub btnhkmanage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnhkmanage.Click
        For index As Integer = 0 To fMain.MdiChildren.Length - 1
            Dim mdiChildForm As Form = CType(fMain.MdiChildren.GetValue(index), Form)
            If mdiChildForm.Text = "转运货物回款管理" Then
                mdiChildForm.Activate()
                mdiChildForm.Show()
                Exit Sub
            End If
        Next
        Dim dhzyInfo As New frmDHZYSKManage
        dhzyInfo.Text = "转运货物回款管理"
        dhzyInfo.MdiParent = fMain
        dhzyInfo.WindowState = FormWindowState.Maximized
        dhzyInfo.Show()
    End Sub

End Class
