' Turns a user control into a launcher panel of five buttons that open child windows inside the
' MDI parent fMain. On load, each button shows a picture from the img folder beside the executable
' when that file exists, or a Chinese caption otherwise. Each click handler first searches fMain's
' open MDI children for a window with a fixed title. It brings that window forward if found, or
' else creates the matching form, gives it that same title and shows it maximized. Each window
' title therefore acts as the key that keeps to one window per title.
Imports BelteFen.Data.Core
Imports System.windows.Forms
Public Class ucBDSH
    ''' <summary>
    ''' Applies the same check to each of the five buttons: image file present means stretched
    ''' picture, absent means caption text.
    ''' </summary>
    Private Sub InitControl()
        If System.IO.File.Exists(Application.StartupPath + "\img\shyw.png") Then
            btnTuoyun.BackgroundImage = Image.FromFile(Application.StartupPath + "\img\shyw.png")
            btnTuoyun.BackgroundImageLayout = ImageLayout.Stretch
            ' The caption is cleared so that it is not drawn on top of the stretched picture.
            btnTuoyun.Text = ""
        Else
            ' This fallback caption keeps the button readable when shyw.png is missing.
            btnTuoyun.Text = "收货业务"
        End If
        If System.IO.File.Exists(Application.StartupPath + "\img\ydcx.png") Then
            btnNetYD.BackgroundImage = Image.FromFile(Application.StartupPath + "\img\ydcx.png")
            btnNetYD.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
            btnNetYD.Text = ""
        Else
            btnNetYD.Text = "运单查询"
        End If
        If System.IO.File.Exists(Application.StartupPath + "\img\ydsc.png") Then
            btnUpLoad.BackgroundImage = Image.FromFile(Application.StartupPath + "\img\ydsc.png")
            btnUpLoad.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
            btnUpLoad.Text = ""
        Else
            btnUpLoad.Text = "运单上传"
        End If
        If System.IO.File.Exists(Application.StartupPath + "\img\fczd.png") Then
            btnFCZD.BackgroundImage = Image.FromFile(Application.StartupPath + "\img\fczd.png")
            btnFCZD.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
            btnFCZD.Text = ""
        Else
            btnFCZD.Text = "发车制单"
        End If
        If System.IO.File.Exists(Application.StartupPath + "\img\qdgl.png") Then
            btnZDManage.BackgroundImage = Image.FromFile(Application.StartupPath + "\img\qdgl.png")
            btnZDManage.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
            btnZDManage.Text = ""
        Else
            btnZDManage.Text = "清单管理"
        End If
    End Sub

    ''' <summary>
    ''' Button looks are decided once, when the control loads; images added to the img folder later
    ''' appear only after the next load.
    ''' </summary>
    Private Sub ucBDSH_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitControl()
    End Sub

    '收货业务
    Private Sub btnTuoyun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTuoyun.Click
        ' The search key here is "本地收货业务", not the button caption "收货业务", so it must match the
        ' title assigned to the new form below.
        For i = 0 To fMain.MdiChildren.Length - 1
            Dim f As Form = fMain.MdiChildren.GetValue(i)
            If f.Text = "本地收货业务" Then
                f.Activate()
                ' Show is called after Activate so that a hidden child becomes visible again as
                ' well as focused.
                f.Show()
                ' Leaving here prevents a second copy of the window from being created.
                Exit Sub
            End If
        Next

        Dim frm As New frmTuoyunLocal
        ' This title is what later clicks search for; changing it on one side only would open a
        ' new window on every click.
        frm.Text = "本地收货业务"
        frm.MdiParent = fMain
        frm.WindowState = FormWindowState.Maximized
        frm.Show()
    End Sub

    '发车制单
    Private Sub btnFCZD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFCZD.Click
        ' This uses the same single-window lookup, keyed on "发车制单", which must equal the title set
        ' on the new frmZDLocal.
        For i = 0 To fMain.MdiChildren.Length - 1
            Dim f As Form = fMain.MdiChildren.GetValue(i)
            If f.Text = "发车制单" Then
                f.Activate()
                f.Show()
                Exit Sub
            End If
        Next

        Dim frm As New frmZDLocal
        frm.Text = "发车制单"
        frm.MdiParent = fMain
        frm.WindowState = FormWindowState.Maximized
        frm.Show()
    End Sub

    '清单管理
    Private Sub btnZDManage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZDManage.Click
        For i = 0 To fMain.MdiChildren.Length - 1
            Dim f As Form = fMain.MdiChildren.GetValue(i)
            If f.Text = "清单管理" Then
                f.Activate()
                f.Show()
                Exit Sub
            End If
        Next

        ' This is reached only when no open child is titled "清单管理".
        Dim frm As New frmZDManageLocal
        frm.Text = "清单管理"
        frm.MdiParent = fMain
        frm.WindowState = FormWindowState.Maximized
        frm.Show()
    End Sub

    '运单上传
    Private Sub btnUpLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpLoad.Click
        For i = 0 To fMain.MdiChildren.Length - 1
            Dim f As Form = fMain.MdiChildren.GetValue(i)
            If f.Text = "运单上传" Then
                f.Activate()
                f.Show()
                Exit Sub
            End If
        Next

        ' Each upload window is created only when no child titled "运单上传" is open.
        Dim frm As New frmYDUpload
        frm.Text = "运单上传"
        frm.MdiParent = fMain
        frm.WindowState = FormWindowState.Maximized
        frm.Show()
    End Sub

    '运单查询
    Private Sub btnNetYD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNetYD.Click
        For i = 0 To fMain.MdiChildren.Length - 1
            Dim f As Form = fMain.MdiChildren.GetValue(i)
            If f.Text = "运单查询" Then
                f.Activate()
                f.Show()
                Exit Sub
            End If
        Next

        ' The search form is tied to the title "运单查询", which the loop above matches exactly,
        ' including case.
        Dim frm As New frmLocalYDSearch
        frm.Text = "运单查询"
        frm.MdiParent = fMain
        frm.WindowState = FormWindowState.Maximized
        frm.Show()
    End Sub
End Class
