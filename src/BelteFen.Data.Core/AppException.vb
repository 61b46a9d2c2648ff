' Exception type whose constructors append the message, with the current time, to a text log file.
Imports System.IO
Public Class AppException
    Inherits System.Exception
    '未知异常的时候发生
    Public Sub New()
        LogEvent("程序发生错误,未知原因!")
    End Sub
    Public Sub New(ByVal message As String)
        MyBase.New(message)
        LogEvent(message)
    End Sub
    Private Sub LogEvent(ByVal message As String)
        ' A failure while logging is swallowed, so it cannot escape the constructor.
        Try


            Dim path As String = "c:\Error_Log.txt"
            Dim sw As New StreamWriter(path, True)
            sw.WriteLine("## " & Date.Now.ToString & " ## " & message & " ##")
            sw.Close()
        Catch exx As Exception

        End Try
    End Sub
End Class
