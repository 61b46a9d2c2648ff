' The "printer" of the Crystal Reports and Excel stand-ins (stubs/CrystalDecisions, stubs/Excel),
' used only to run this program without them. It is a folder: appSettings "PrintFolder" of the
' running exe's config, relative to the exe's folder (AppDomain.CurrentDomain.BaseDirectory),
' default "print" there; created when missing. Both projects link this file; having no Namespace
' block, the module lands in each project's root namespace.
Option Strict On
Imports System.Configuration
Imports System.IO
Imports System.Text

Friend Module PrintFolder

    ''' <summary>The full path of the print folder, created when missing.</summary>
    Public Function FolderPath() As String
        Dim setting As String = ConfigurationManager.AppSettings("PrintFolder")
        If String.IsNullOrEmpty(setting) Then setting = "print"
        Dim folder As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, setting)
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>
    ''' Writes the lines to a new file in the print folder named prefix-yyyyMMdd-HHmmss-fff.txt
    ''' (with -2, -3 ... added when that name is taken), UTF-8, and returns its path.
    ''' </summary>
    Public Function WriteNewFile(ByVal prefix As String, ByVal lines As IEnumerable(Of String)) As String
        Dim folder As String = FolderPath()
        Dim stamp As String = prefix & "-" & DateTime.Now.ToString("yyyyMMdd-HHmmss-fff", Globalization.CultureInfo.InvariantCulture)
        Dim n As Integer = 1
        Do
            Dim fileName As String = Path.Combine(folder, stamp & If(n = 1, "", "-" & n.ToString()) & ".txt")
            Dim fs As FileStream = Nothing
            Try
                fs = New FileStream(fileName, FileMode.CreateNew, FileAccess.Write)
            Catch ex As IOException When File.Exists(fileName)
                n += 1
                Continue Do
            End Try
            Using writer As New StreamWriter(fs, New UTF8Encoding(False))
                For Each line As String In lines
                    writer.Write(line)
                    writer.Write(vbLf)
                Next
            End Using
            Return fileName
        Loop
    End Function

End Module
