' Stand-in for Crystal Reports (CrystalDecisions.Shared), used only to run this program without it.
' The program names these types (ExportOptions in a ToolboxBitmap attribute, RequestContext in
' ICachedReport.GetCustomizedCacheKey) but uses no member of them.
Option Strict On

Namespace Global.CrystalDecisions.Shared

    Public Class ExportOptions
    End Class

    Public Class RequestContext
    End Class

End Namespace
