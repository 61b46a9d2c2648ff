''' <summary>
''' Replaces BelteFen.exe and its config file in the startup folder with copies downloaded from the
''' base address in the UpdateUrl app setting. Button1 runs appUpdate, which first moves the current
''' files into the update subfolder under timestamped names. It then downloads the new exe,
''' update.txt and the config in that order, reporting each step in txtMsg. A failed exe or config
''' download moves that file's backup back into place. Button2 starts BelteFen.exe and closes the
''' form.
''' </summary>
Public Class Form1

    Sub appUpdate()
        Button1.Enabled = False
        Button2.Text = "关闭窗口" '修改关闭按钮的显示文字
        Dim wclient As New System.Net.WebClient
        ' File names are appended directly to this value, so it must end with a slash for the
        ' joined address to name a file in that folder.
        Dim url As String = System.Configuration.ConfigurationManager.AppSettings("UpdateUrl")
        Dim exeBackup As String = ""
        Dim configBackup As String = ""

        '先移动需要替换的文件到update目录
        Try
            If IO.File.Exists(Application.StartupPath & "\BelteFen.exe") Then
                ' The prefix is milliseconds since midnight, so repeated runs give distinct backup
                ' names. The update folder must already exist, or Move throws and the catch below
                ' runs.
                exeBackup = Application.StartupPath & "\update\" & Now.TimeOfDay.TotalMilliseconds & "_BelteFen.exe"
                IO.File.Move(Application.StartupPath & "\BelteFen.exe", exeBackup)
            End If

            If IO.File.Exists(Application.StartupPath & "\BelteFen.exe.config") Then
                configBackup = Application.StartupPath & "\update\" & Now.TimeOfDay.TotalMilliseconds & "_BelteFen.exe.config"
                IO.File.Move(Application.StartupPath & "\BelteFen.exe.config", configBackup)
            End If
            txtMsg.Text = "程序复制成功 ." & vbCrLf & vbCrLf
        Catch ex As Exception
            txtMsg.Text = "程序复制失败,请重新操作!" & ex.Message & vbCrLf & vbCrLf
            ' This undoes the exe move when the later config move fails.
            If exeBackup <> "" AndAlso IO.File.Exists(exeBackup) Then IO.File.Move(exeBackup, Application.StartupPath & "\BelteFen.exe")
            Return
        End Try

        Try
            wclient.DownloadFile(url & "BelteFen.exe", Application.StartupPath & "\BelteFen.exe")
            txtMsg.Text += "文件BelteFen.exe下载成功 ." & url & "BelteFen.exe" & vbCrLf & vbCrLf
        Catch ex As Exception
            txtMsg.Text += "文件BelteFen.exe下载失败,请重新操作.原因:" & ex.Message
            If exeBackup <> "" AndAlso IO.File.Exists(exeBackup) Then
                ' File.Move throws if the destination exists, so any file left by the failed
                ' download is deleted first.
                If IO.File.Exists(Application.StartupPath & "\BelteFen.exe") Then IO.File.Delete(Application.StartupPath & "\BelteFen.exe")
                IO.File.Move(exeBackup, Application.StartupPath & "\BelteFen.exe")
            End If
        End Try

        Try
            wclient.DownloadFile(url & "update.txt", Application.StartupPath & "\update.txt")
            txtMsg.Text += "update.txt文件下载成功 ." & url & "update.txt" & vbCrLf & vbCrLf
        Catch ex As Exception
            txtMsg.Text += "update.txt文件下载失败,请重新操作.原因:" & ex.Message
        End Try

        Try
            ' The server's config.txt is saved under the config file's name.
            wclient.DownloadFile(url & "config.txt", Application.StartupPath & "\BelteFen.exe.config")
            txtMsg.Text += "文件BelteFen.exe.config下载成功 ." & url & "config.txt" & vbCrLf & vbCrLf
        Catch ex As Exception
            txtMsg.Text += "文件BelteFen.exe.config下载失败,请重新操作.原因:" & ex.Message
            If configBackup <> "" AndAlso IO.File.Exists(configBackup) Then
                If IO.File.Exists(Application.StartupPath & "\BelteFen.exe.config") Then IO.File.Delete(Application.StartupPath & "\BelteFen.exe.config")
                IO.File.Move(configBackup, Application.StartupPath & "\BelteFen.exe.config")
            End If
        End Try

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        appUpdate()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        System.Diagnostics.Process.Start(Application.StartupPath & "\BelteFen.exe")
        Me.Close()
    End Sub

End Class
