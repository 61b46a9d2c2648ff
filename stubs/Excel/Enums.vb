' Stand-in for Excel (Microsoft.Office.Interop.Excel), used only to run this program without it:
' the enumerations Report.EmportData names, with only the members it uses.
Option Strict On

Namespace Global.Microsoft.Office.Interop.Excel

    Public Enum XlWBATemplate
        xlWBATWorksheet
    End Enum

    Public Enum XlHAlign
        xlHAlignCenter
    End Enum

    Public Enum XlFileFormat
        xlExcel8 = 56
    End Enum

    Public Enum XlVAlign
        xlVAlignBottom
    End Enum

End Namespace
