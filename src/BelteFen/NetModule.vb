Imports System.Net
Imports System.IO

''' <summary>
''' Holds application-wide state and the start-up sequence. Main runs only the update check, which
''' decides whether the main form is shown.
''' </summary>
Module NetModule
    ''' <summary>
    ''' These public fields act as globals shared by every form. Apart from fMain, none is assigned
    ''' here, so each keeps its type default until other code sets it.
    ''' </summary>
    Public CurrentLtdID As Integer
    Public CurrentYear As Integer
    Public CurrentMonth As Integer
    Public CurrentDate As Integer
    Public CurrentLtdNo As String
    Public CurrentDay As DateTime
    Public CurrentParentLtdNo As String
    Public CurrentLtdType As Short
    Public CurrentState, CurrentCity, CurrentCode As String
    Public CurrentLtdName, CurrentLtdShortName As String
    Public CurrentUserNo As String
    Public CurrentUserName As String
    Public CurrentQX1, CurrentQX2 As String
    Public CurrentXLNo As Integer
    Public CurrentUType As Integer
    Public CurrentXieyi As String
    Public PrintType As Short
    Public CurrentVersion As Short
    Public CurrentGSFee As Single
    Public CurrentLowYF As Single
    Public CurrentTel As String
    Public CurrentLen As Short
    Public CurrentpreAttachID As String
    Public CurrentBJV As Single
    Public CurrentZDPrintType As Short
    Public CurrentIsZYJS As Short
    Public CurrentXPXuhao As Short
    Public CurrentXPSL As Short
    Public CurrentAPrintName As String
    Public fMain As frmMain

    <STAThread()> _
    Sub Main()
        chkUpdate()
    End Sub

    Private Sub ShowMain()


        ' fMain is set before Application.Run so other code can reach the running main form
        ' through it. Run blocks until that form closes.
        fMain = New frmMain
        fMain.StartPosition = FormStartPosition.CenterScreen
        fMain.WindowState = FormWindowState.Normal
        Application.Run(fMain)
    End Sub


    Public Sub chkUpdate()
        ' When auto-update is off, the main form is shown at once with no network access.
        If PRINERIXCommon.getAutoUpdate() Then
            Dim dir As String = "http://" + PRINERIXCommon.getAutoUpdateUrl() + "/prinerix56update/"
            Dim file As String = "update.txt"
            Dim webVer As String = ""
            ' Any download failure leaves webVer empty, and start-up then falls through to showing
            ' the main form.
            Try
                Using wc As WebClient = New WebClient
                    Using s As StreamReader = New StreamReader(wc.OpenRead(dir & file))
                        webVer = s.ReadToEnd
                    End Using
                End Using
            Catch ex As Exception

            End Try

            If webVer.Length > 0 Then
                Dim cv As Integer = CVersion()
                ' Both versions are integers read from a file named update.txt: the remote copy
                ' under the update URL and the local copy beside the executable. For example,
                ' remote 12 against local 11 offers the upgrade.
                Dim webV As Integer = Integer.Parse(webVer)
                If webV > cv Then
                    If MsgBox("程序发现新版本,是否升级?", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "提示") = MsgBoxResult.Yes Then
                        ' The updater runs as a separate process, and this application exits
                        ' without showing the main form.
                        System.Diagnostics.Process.Start(Application.StartupPath & "\" & "appUpdate.exe")
                        Application.Exit()
                    Else
                        ShowMain()
                    End If
                Else
                    ShowMain()
                End If
            Else
                ShowMain()
            End If
        Else
            ShowMain()
        End If
    End Sub

    ''' <summary>
    ''' Returns 0 when the local file is empty or cannot be read or parsed, so any positive remote
    ''' version then counts as newer.
    ''' </summary>
    Public Function CVersion() As Integer
        Dim cv As Integer
        Dim localVer As String
        localVer = ""
        cv = 0
        Try
            Dim s As StreamReader = New StreamReader(Application.StartupPath & "\update.txt")
            localVer = s.ReadToEnd
            s.Close()

            If localVer.Length > 0 Then
                cv = Integer.Parse(localVer)
            End If
        Catch ex As Exception
            ' The error is shown to the user but not rethrown, so cv stays 0.
            MsgBox(ex.Message)
        End Try
        Return cv
    End Function


    ''' <summary>
    ''' Signals failure by throwing rather than returning a value. Text that is blank after removing
    ''' spaces, or that contains any of * ' % ; &amp; ^ #, is rejected.
    ''' </summary>
    Public Sub ValTextbox(ByVal txt As TextBox)
        If txt.Text.Replace(" ", "") = "" Then
            Throw New Exception("禁止使用空字符或含有(*'%;&^#)的字符!")
        End If


        If txt.Text.IndexOf("*") > -1 Then
            Throw New Exception("禁止使用空字符或含有(*'%;&^#)的字符!")
        End If
        If txt.Text.IndexOf("'") > -1 Then
            Throw New Exception("禁止使用空字符或含有(*'%;&^#)的字符!")
        End If
        If txt.Text.IndexOf("%") > -1 Then
            Throw New Exception("禁止使用空字符或含有(*'%;&^#)的字符!")
        End If
        If txt.Text.IndexOf(";") > -1 Then
            Throw New Exception("禁止使用空字符或含有(*'%;&^#)的字符!")
        End If

        If txt.Text.IndexOf("&") > -1 Then
            Throw New Exception("禁止使用空字符或含有(*'%;&^#)的字符!")
        End If

        If txt.Text.IndexOf("^") > -1 Then
            Throw New Exception("禁止使用空字符或含有(*'%;&^#)的字符!")
        End If

        If txt.Text.IndexOf("#") > -1 Then
            Throw New Exception("禁止使用空字符或含有(*'%;&^#)的字符!")
        End If

    End Sub

    ''' <summary>
    ''' Accepts only text that CInt can convert to a value above zero. A conversion failure and a
    ''' value of 0 or less raise different messages, and the text box is left unchanged.
    ''' </summary>
    Public Sub ValTboxInt(ByVal txt As TextBox)
        Dim d As Integer
        Try
            d = CInt(txt.Text)
        Catch ex As Exception
            Throw New Exception("不能使用非数值型的字符!")
        End Try
        If d <= 0 Then
            Throw New Exception("不能使用小于或等于0的数值!")
        End If

    End Sub

    ''' <summary>
    ''' Normalises the box in place: blank text becomes 0, negatives are clamped to 0, and the
    ''' parsed value is written back. For example, " -3" becomes "0".
    ''' </summary>
    Public Sub ValTboxSng(ByVal txt As TextBox)
        If txt.Text.Replace(" ", "") = "" Then
            txt.Text = "0"
        End If
        Try

            Dim f As Single
            f = Single.Parse(txt.Text)
            If f < 0 Then
                f = 0
            End If
            txt.Text = f.ToString
        Catch ex As Exception
            Throw New Exception("不能使用非数值型的字符!")
        End Try

    End Sub

    ''' <summary>
    ''' With isZero true, this behaves like the one-argument overload. With false, zero or a
    ''' negative value throws; blank input has already been written back as "0" before that throw.
    ''' </summary>
    Public Sub ValTboxSng(ByVal txt As TextBox, ByVal isZero As Boolean)
        If txt.Text.Replace(" ", "") = "" Then
            txt.Text = "0"
        End If
        Dim f As Single
        Try
            f = Single.Parse(txt.Text)
        Catch ex As Exception
            Throw New Exception("不能使用非数值型的字符!")
        End Try
        If isZero Then
            If f < 0 Then
                f = 0
            End If
        Else
            If f <= 0 Then
                Throw New Exception("不能使用小于等于零的值!")
            End If
        End If

        txt.Text = f.ToString

    End Sub


    ''' <summary>
    ''' Runs the same character checks as ValTextbox but without the blank check, so an empty box
    ''' passes.
    ''' </summary>
    Public Sub ValTextboxEmpty(ByVal txt As TextBox)


        If txt.Text.IndexOf("*") > -1 Then
            Throw New Exception("禁止使用含有(*'%;&^#)的字符!")
        End If
        If txt.Text.IndexOf("'") > -1 Then
            Throw New Exception("禁止使用含有(*'%;&^#)的字符!")
        End If
        If txt.Text.IndexOf("%") > -1 Then
            Throw New Exception("禁止使用含有(*'%;&^#)的字符!")
        End If
        If txt.Text.IndexOf(";") > -1 Then
            Throw New Exception("禁止使用含有(*'%;&^#)的字符!")
        End If

        If txt.Text.IndexOf("&") > -1 Then
            Throw New Exception("禁止使用含有(*'%;&^#)的字符!")
        End If

        If txt.Text.IndexOf("^") > -1 Then
            Throw New Exception("禁止使用含有(*'%;&^#)的字符!")
        End If

        If txt.Text.IndexOf("#") > -1 Then
            Throw New Exception("禁止使用含有(*'%;&^#)的字符!")
        End If

    End Sub

End Module
