''' <summary>
''' appUpdate's job against a static file server on loopback, as the README's update server runs it.
''' </summary>
Public Class UpdateTests

    ''' <summary>
    ''' Starts Python's http.server over the folder on port 8057. It then tries to connect up to 50
    ''' times, 100 ms apart (about five seconds), and returns the process whether or not the port
    ''' ever answered.
    ''' </summary>
    Private Shared Function Serve(ByVal folder As String) As Process
        Dim server As Process = Process.Start(New ProcessStartInfo("python3", "-m http.server 8057 --bind 127.0.0.1 --directory " & folder) With {.UseShellExecute = False, .RedirectStandardError = True})
        For i As Integer = 1 To 50
            Try
                ' A connect that succeeds means the server is listening, and the client is closed
                ' at once.
                Using c As New Net.Sockets.TcpClient("127.0.0.1", 8057)
                End Using
                Exit For
            Catch ex As Exception
                Threading.Thread.Sleep(100)
            End Try
        Next
        Return server
    End Function

    ''' <summary>
    ''' Writes the given files under prinerix56update in a fresh temp folder, runs the updater's
    ''' appUpdate against the server, and returns the message log the updater left in txtMsg.
    ''' </summary>
    Private Shared Function RunUpdate(ByVal served As Dictionary(Of String, Byte())) As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "upd" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(folder, "prinerix56update"))
        For Each kv In served
            File.WriteAllBytes(Path.Combine(folder, "prinerix56update", kv.Key), kv.Value)
        Next
        ' The update folder is created in the program folder in advance; the test deletes it at
        ' the end.
        Directory.CreateDirectory(Path.Combine(Application.StartupPath, "update"))
        Dim server As Process = Serve(folder)
        Try
            Dim f As New appUpdate.Form1
            f.appUpdate()
            Return f.txtMsg.Text
        Finally
            ' Killing the server in Finally frees port 8057 for the next test even when the update
            ' throws.
            server.Kill()
            server.WaitForExit()
        End Try
    End Function

    <Fact>
    Public Sub UpdateDownloadsTheNewProgramAndRestoresTheBackupWhenAFileIsMissing()
        ' Application.StartupPath is the test host's folder: the test lays out the program there.
        Dim exe As String = Path.Combine(Application.StartupPath, "BelteFen.exe")
        Dim config As String = exe & ".config"
        ' These bytes are served as BelteFen.exe and later compared with what is left in the
        ' program folder.
        Dim original As Byte() = File.ReadAllBytes(GetType(NetModule).Assembly.Location)
        Try
            ' The first run serves the exe, update.txt with version 7 and config.txt. The update
            ' copies update.txt beside the program and writes config.txt's content as
            ' BelteFen.exe.config.
            Dim msg As String = RunUpdate(New Dictionary(Of String, Byte()) From {
                {"BelteFen.exe", original}, {"update.txt", Text.Encoding.ASCII.GetBytes("7")}, {"config.txt", Text.Encoding.ASCII.GetBytes("<configuration />")}})
            Assert.Contains("BelteFen.exe下载成功", msg)
            Assert.Equal("7", File.ReadAllText(Path.Combine(Application.StartupPath, "update.txt")))
            Assert.Equal("<configuration />", File.ReadAllText(config))

            ' The second run marks the local config "old" and serves only the exe, so the config
            ' download fails. The config still reads "old" and the exe bytes are unchanged.
            File.WriteAllText(config, "old")
            msg = RunUpdate(New Dictionary(Of String, Byte()) From {{"BelteFen.exe", original}})
            Assert.Contains("BelteFen.exe.config下载失败", msg)
            Assert.Equal("old", File.ReadAllText(config))
            Assert.Equal(original, File.ReadAllBytes(exe))
        Finally
            ' Everything the test laid out in the host folder is removed, even when an assertion
            ' fails.
            File.Delete(Path.Combine(Application.StartupPath, "update.txt"))
            File.Delete(config)
            File.Delete(exe)
            Directory.Delete(Path.Combine(Application.StartupPath, "update"), True)
        End Try
    End Sub

    <Fact>
    Public Sub StartOffersTheUpdateOnlyWhenTheServerHasANewerVersion()
        Dim folder As String = Path.Combine(Path.GetTempPath(), "upd" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(folder, "prinerix56update"))
        Dim local As String = Path.Combine(Application.StartupPath, "update.txt")
        ' The local version is 5.
        File.WriteAllText(local, "5")
        Dim server As Process = Serve(folder)
        Try
            File.WriteAllText(Path.Combine(folder, "prinerix56update", "update.txt"), "9")
            ' Server version 9 is above 5, so chkUpdate asks whether to upgrade. Answering No
            ' leads on to the login dialog.
            Assert.Equal({"程序发现新版本,是否升级?", "用户登录"}, Dialogs.Run(Sub() NetModule.chkUpdate(), DialogResult.No))
            File.WriteAllText(Path.Combine(folder, "prinerix56update", "update.txt"), "3")
            ' Server version 3 is below 5, so only the login dialog appears.
            Assert.Equal({"用户登录"}, Dialogs.Run(Sub() NetModule.chkUpdate(), DialogResult.No))
        Finally
            server.Kill()
            server.WaitForExit()
            File.Delete(local)
        End Try
    End Sub

End Class
