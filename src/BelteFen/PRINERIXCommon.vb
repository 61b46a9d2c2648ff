Imports System.Configuration

''' <summary>
''' Auto-update settings from BelteFen.exe.config (appSettings AutoUpdate and AutoUpdateUrl).
''' </summary>
Public Module PRINERIXCommon

    Public Function getAutoUpdate() As Boolean
        Return ConfigurationManager.AppSettings("AutoUpdate") = "1"
    End Function

    Public Function getAutoUpdateUrl() As String
        Return ConfigurationManager.AppSettings("AutoUpdateUrl")
    End Function

End Module
