' Builds an Excel worksheet through COM interop from either a DataTable or a DataGridView, then
' saves it as an .xls file or opens it in print preview. Callers set the public properties first:
' EDataTable for RunEmport() and RunPrint(), EDGView for RunEmport(uType), ETitle for all three
' and EHeader for printing. Each method starts its own Excel instance, fills a single new sheet
' with the title in row 1, column headers in row 2 and data from row 3, then quits Excel. A frmMsg
' window shows progress, and every failure path closes it and reports the exception text in a
' message box.
Imports Microsoft.Office.Interop.Excel
Imports System.Runtime.InteropServices.Marshal
Imports System.IO
Imports System.Data
Namespace Report
Public Class EmportData
    ''' <summary>
    ''' Source for RunEmport() and RunPrint(); both read its Rows.Count first, so it must be
    ''' assigned before either call.
    ''' </summary>
    Private m_DataTable As System.Data.DataTable '数据
    ''' <summary>
    ''' Source only for the RunEmport(uType) overload, which reads its HeaderText and cell values.
    ''' </summary>
    Private m_DgView As DataGridView '控件
    ''' <summary>
    ''' Written into cell (1,1) and merged across every data column by all three output methods.
    ''' </summary>
    Private m_Title As String '标题
    ''' <summary>
    ''' Used only by RunPrint, as the left page header before the print date.
    ''' </summary>
    Private m_Header As String '表头
    ''' <summary>
    ''' Set from the save dialog on each export; checked for a rooted path, deleted if present, then
    ''' passed to SaveAs.
    ''' </summary>
    Private m_SaveFileName As String '保存的文件名

    Public Property EDataTable() As System.Data.DataTable
        Get
            Return m_DataTable
        End Get
        Set(ByVal value As System.Data.DataTable)
            m_DataTable = value
        End Set
    End Property

    Public Property ETitle() As String
        Get
            Return m_Title
        End Get
        Set(ByVal value As String)
            m_Title = value
        End Set
    End Property

    Public Property EDGView() As DataGridView
        Get
            Return m_DgView
        End Get
        Set(ByVal value As DataGridView)
            m_DgView = value
        End Set
    End Property

    Public Property EHeader() As String
        Get
            Return m_Header
        End Get
        Set(ByVal value As String)
            m_Header = value
        End Set
    End Property

    '导出数据
    Public Sub RunEmport()
        ' An empty table produces no dialog and no file.
        If m_DataTable.Rows.Count = 0 Then
            Exit Sub
        End If
        Dim saveFileDlgDialog As New SaveFileDialog
        saveFileDlgDialog.DefaultExt = "xls"
        saveFileDlgDialog.Filter = "Excel文件|*.xls"
        ' Date parts are joined without zero padding, so month 1 with day 12 and month 11 with day
        ' 2 both give "112".
        saveFileDlgDialog.FileName = "BelteFen" & DateTime.Now.Year.ToString & DateTime.Now.Month.ToString & DateTime.Now.Day.ToString & DateTime.Now.Hour.ToString & DateTime.Now.Minute.ToString & DateTime.Now.Second.ToString
        saveFileDlgDialog.ShowDialog()
        m_SaveFileName = saveFileDlgDialog.FileName
        ' A cancelled dialog leaves the preset name, which is not a full path, so only a chosen
        ' path goes on to export.
        If Not Path.IsPathRooted(m_SaveFileName) Then Exit Sub
        Dim msgFrm As New frmMsg
        msgFrm.MSGT = "正在导出数据,请稍候..."
        msgFrm.Show()
        msgFrm.Refresh()
        ' Missing.Value fills the optional COM arguments of SaveAs and Close, leaving Excel's
        ' defaults in place.
        Dim miss As Object = System.Reflection.Missing.Value

        Dim myrow As Integer = 0
        Dim mycol As Integer = 0

        Dim excelApp As ApplicationClass = Nothing
        Try
            ' A failed COM creation throws rather than returning Nothing, so that case usually
            ' reaches the Catch block below.
            excelApp = New ApplicationClass()
            If excelApp Is Nothing Then
                msgFrm.Close()
                MsgBox("无法创建Excel对象,可能你的电脑上没有安装Excel!", MsgBoxStyle.Information, "提示")
                Exit Sub
            End If
            Dim xms As Object '工作簿集合
            Dim xm As Workbook '工作簿
            Dim xs As Worksheet '工作表

            xms = excelApp.Workbooks
            ' The xlWBATWorksheet template gives a workbook with one sheet, so Sheets(1) is the
            ' only sheet.
            xm = xms.Add(XlWBATemplate.xlWBATWorksheet)    '生成一个新的工作簿

            xs = xm.Sheets(1)     '获取Sheet1的引用

            Dim cellRange As Range

            ' Excel cells are 1-based, so column index mycol goes to sheet column mycol + 1 in
            ' header row 2.
            For mycol = 0 To m_DataTable.Columns.Count - 1

                ' DataColumn.ToString yields the column name, so the header row shows column names
                ' rather than captions.
                xs.Cells(2, mycol + 1) = m_DataTable.Columns.Item(mycol).ToString
                cellRange = xs.Cells(2, mycol + 1)
                cellRange.Interior.ColorIndex = 15

                cellRange.Font.Bold = True
                ' The header cells are formatted as text, so names that look numeric stay as
                ' typed.
                cellRange.NumberFormatLocal = "@"


                ' AutoFit runs after each write, so each column's width follows the cells written
                ' so far.
                cellRange.EntireColumn.AutoFit()


                cellRange.Borders.LineStyle = 1


                cellRange.HorizontalAlignment = XlHAlign.xlHAlignCenter
            Next
            ' Row myrow goes to sheet row myrow + 3; for example, table row 0, column 0 lands in
            ' cell (3,1), below the title and header rows.
            For myrow = 0 To m_DataTable.Rows.Count - 1
                msgFrm.MSGT = "正在导出数据,请稍候" & myrow.ToString & "..."
                msgFrm.Refresh()
                For mycol = 0 To m_DataTable.Columns.Count - 1
                    ' Values are assigned as their own objects, so Excel applies its own number
                    ' and date handling to them.
                    xs.Cells((myrow + 3), (mycol + 1)) = m_DataTable.Rows(myrow).Item(mycol)

                    cellRange = xs.Cells((myrow + 3), (mycol + 1))

                    cellRange.EntireColumn.AutoFit()

                    cellRange.Borders.LineStyle = 1
                Next
            Next

            ' The title is written after the data so that column widths come only from the header
            ' and data cells.
            xs.Cells(1, 1) = m_Title

            xs.Cells(1, 1).interior.colorindex = 0
            xs.Cells(1, 1).Font.Size = 20
            xs.Cells(1, 1).Font.Bold = True

            ' The range runs from column 1 to Columns.Count; with a single column it is just cell
            ' (1,1).
            xs.Range(xs.Cells(1, 1), xs.Cells(1, m_DataTable.Columns.Count)).MergeCells = True   '合并标题的单元格
            xs.Range(xs.Cells(1, 1), xs.Cells(1, m_DataTable.Columns.Count)).HorizontalAlignment = XlHAlign.xlHAlignCenter  '居中
            xs.Range(xs.Cells(1, 1), xs.Cells(1, m_DataTable.Columns.Count)).VerticalAlignment = XlVAlign.xlVAlignBottom  '底端对齐
            msgFrm.MSGT = "正在保存文件..."
            msgFrm.Refresh()
            If IO.File.Exists(m_SaveFileName) = True Then
                ' The old file is removed first so that SaveAs does not run into an existing file
                ' of the same name.
                IO.File.Delete(m_SaveFileName)
            End If
            ' The .xls name is saved in the Excel 97-2003 format; Missing leaves every other optional
            ' SaveAs argument at Excel's default.
            xs.SaveAs(m_SaveFileName, XlFileFormat.xlExcel8, _
                miss, miss, _
                miss, miss, _
                miss, miss, miss, _
                System.Reflection.Missing.Value) '保存工作簿
            xm.Close(miss, miss, miss)     '关闭工作簿

            ' Quit runs only on success; the Catch block makes the same call for the failure
            ' paths.
            excelApp.Quit()

            msgFrm.Close()
            MsgBox("导出成功!", MsgBoxStyle.Information, "提示")
        Catch ex As Exception
            msgFrm.Close()
            If excelApp IsNot Nothing Then excelApp.Quit()
            MsgBox("导出文件错误:" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
    End Sub
    '导出数据
    Public Sub RunEmport(ByVal uType As Short)
        ' The grid-based overload mirrors RunEmport(), but takes its headers and values from
        ' m_DgView.
        If m_DgView.Rows.Count = 0 Then
            Exit Sub
        End If
        Dim saveFileDlgDialog As New SaveFileDialog
        saveFileDlgDialog.DefaultExt = "xls"
        saveFileDlgDialog.Filter = "Excel文件|*.xls"
        saveFileDlgDialog.FileName = "BelteFen" & DateTime.Now.Year.ToString & DateTime.Now.Month.ToString & DateTime.Now.Day.ToString & DateTime.Now.Hour.ToString & DateTime.Now.Minute.ToString & DateTime.Now.Second.ToString
        saveFileDlgDialog.ShowDialog()
        m_SaveFileName = saveFileDlgDialog.FileName
        If Not Path.IsPathRooted(m_SaveFileName) Then Exit Sub
        Dim msgFrm As New frmMsg
        msgFrm.MSGT = "正在导出数据..."
        msgFrm.Show()
        msgFrm.Refresh()
        Dim miss As Object = System.Reflection.Missing.Value

        Dim myrow As Integer = 0
        Dim mycol As Integer = 0

        Dim excelApp As ApplicationClass = Nothing
        Try
            excelApp = New ApplicationClass()
            If excelApp Is Nothing Then
                msgFrm.Close()
                MsgBox("无法创建Excel对象,可能你的电脑上没有安装Excel!", MsgBoxStyle.Information, "提示")
                Exit Sub
            End If
            Dim xms As Object '工作簿集合
            Dim xm As Workbook '工作簿
            Dim xs As Worksheet '工作表

            xms = excelApp.Workbooks
            xm = xms.Add(XlWBATemplate.xlWBATWorksheet)    '生成一个新的工作簿

            xs = xm.Sheets(1)     '获取Sheet1的引用

            Dim cellRange As Range

            For mycol = 0 To m_DgView.Columns.Count - 1

                ' HeaderText is the caption the user sees, unlike the DataTable overload, which
                ' writes column names.
                xs.Cells(2, mycol + 1) = m_DgView.Columns(mycol).HeaderText

                cellRange = xs.Cells(2, mycol + 1)
                cellRange.Interior.ColorIndex = 15

                cellRange.Font.Bold = True
                cellRange.NumberFormatLocal = "@"


                cellRange.EntireColumn.AutoFit()


                cellRange.Borders.LineStyle = 1


                cellRange.HorizontalAlignment = XlHAlign.xlHAlignCenter
            Next
            For myrow = 0 To m_DgView.Rows.Count - 1
                msgFrm.MSGT = "正在导出数据,请稍候" & myrow.ToString & "..."
                msgFrm.Refresh()
                For mycol = 0 To m_DgView.Columns.Count - 1
                    ' A cell whose Value is Nothing is skipped entirely, so it stays blank and
                    ' also gets no border or AutoFit.
                    If m_DgView.Rows(myrow).Cells(mycol).Value Is Nothing Then
                    Else
                        ' The leading apostrophe makes Excel store the text as typed, so values
                        ' such as leading-zero codes keep their form.
                        xs.Cells((myrow + 3), (mycol + 1)) = "'" & m_DgView.Rows(myrow).Cells(mycol).Value.ToString

                        cellRange = xs.Cells((myrow + 3), (mycol + 1))

                        cellRange.EntireColumn.AutoFit()

                        cellRange.Borders.LineStyle = 1
                    End If

                Next
            Next

            xs.Cells(1, 1) = m_Title

            xs.Cells(1, 1).interior.colorindex = 0
            ' The title font here is 22, against 20 in the other two methods.
            xs.Cells(1, 1).Font.Size = 22
            xs.Cells(1, 1).Font.Bold = True

            xs.Range(xs.Cells(1, 1), xs.Cells(1, m_DgView.Columns.Count)).MergeCells = True   '合并标题的单元格
            xs.Range(xs.Cells(1, 1), xs.Cells(1, m_DgView.Columns.Count)).HorizontalAlignment = XlHAlign.xlHAlignCenter  '居中
            xs.Range(xs.Cells(1, 1), xs.Cells(1, m_DgView.Columns.Count)).VerticalAlignment = XlVAlign.xlVAlignBottom  '底端对齐

            msgFrm.MSGT = "正在保存文件..."
            msgFrm.Refresh()

            If IO.File.Exists(m_SaveFileName) = True Then
                IO.File.Delete(m_SaveFileName)
            End If

            xs.SaveAs(m_SaveFileName, XlFileFormat.xlExcel8, _
            miss, miss, _
            miss, miss, _
            miss, miss, miss, _
            System.Reflection.Missing.Value)


            '保存工作簿

            xm.Close(miss, miss, miss)     '关闭工作簿

            ' As in RunEmport(), the Catch block below repeats the Quit for failures after Excel
            ' was created.
            excelApp.Quit()

            msgFrm.Close()
            MsgBox("导出成功!", MsgBoxStyle.Information, "提示")
        Catch ex As Exception
            msgFrm.Close()
            If excelApp IsNot Nothing Then excelApp.Quit()
            MsgBox("导出文件错误:" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try

    End Sub
    '打印
    Public Sub RunPrint()
        ' Builds the same sheet layout as RunEmport() from m_DataTable, but for print preview
        ' instead of saving.
        If m_DataTable.Rows.Count = 0 Then
            Exit Sub
        End If
        Dim excelApp As Microsoft.Office.Interop.Excel.Application
        Dim xms As Object '工作簿集合
        Dim xm As Workbook '工作簿
        Dim xs As Worksheet '工作表
        Dim cellRange As Range
        Dim msgFrm As New frmMsg
        msgFrm.MSGT = "正在执行打印操作,请稍候..."
        msgFrm.Show()
        msgFrm.Refresh()
        Dim miss As Object = System.Reflection.Missing.Value
        Dim myrow As Integer = 0
        Dim mycol As Integer = 0
        Try
            excelApp = New ApplicationClass()
            If excelApp Is Nothing Then
                msgFrm.Close()
                MsgBox("无法创建Excel对象,可能你的电脑上没有安装Excel!", MsgBoxStyle.Information, "提示")
                Exit Sub
            End If
            xms = excelApp.Workbooks
            xm = xms.Add(XlWBATemplate.xlWBATWorksheet)    '生成一个新的工作簿
            xs = xm.Sheets(1)     '获取Sheet1的引用
            For mycol = 0 To m_DataTable.Columns.Count - 1

                xs.Cells(2, mycol + 1) = m_DataTable.Columns.Item(mycol).ToString
                cellRange = xs.Cells(2, mycol + 1)
                cellRange.Interior.ColorIndex = 15

                cellRange.Font.Bold = True
                cellRange.NumberFormatLocal = "@"


                cellRange.EntireColumn.AutoFit()


                cellRange.Borders.LineStyle = 1


                cellRange.HorizontalAlignment = XlHAlign.xlHAlignCenter
            Next
            For myrow = 0 To m_DataTable.Rows.Count - 1
                For mycol = 0 To m_DataTable.Columns.Count - 1
                    ' Every data cell receives the border and ShrinkToFit below, even one that
                    ' receives no value.
                    If m_DataTable.Rows(myrow).Item(mycol) Is Nothing Then
                    Else
                        ' The apostrophe prefix makes every value text, so numbers are not
                        ' reformatted on the printed page.
                        xs.Cells((myrow + 3), (mycol + 1)) = "'" & m_DataTable.Rows(myrow).Item(mycol)
                    End If

                    cellRange = xs.Cells((myrow + 3), (mycol + 1))

                    ' ShrinkToFit replaces AutoFit here, so long values shrink inside the current
                    ' column width rather than widening it.
                    cellRange.ShrinkToFit = True
                    cellRange.Borders.LineStyle = 1


                Next
            Next

            xs.Cells(1, 1) = m_Title

            xs.Cells(1, 1).interior.colorindex = 0
            xs.Cells(1, 1).Font.Size = 20
            xs.Cells(1, 1).Font.Bold = True

            xs.Range(xs.Cells(1, 1), xs.Cells(1, m_DataTable.Columns.Count)).MergeCells = True
            xs.Range(xs.Cells(1, 1), xs.Cells(1, m_DataTable.Columns.Count)).HorizontalAlignment = XlHAlign.xlHAlignCenter  '居中
            xs.Range(xs.Cells(1, 1), xs.Cells(1, m_DataTable.Columns.Count)).VerticalAlignment = XlVAlign.xlVAlignBottom  '底端对齐

            ' The print date uses the short date format of the current culture.
            xs.PageSetup.LeftHeader = m_Header & "  打印日期：" & DateTime.Now.ToShortDateString
            xs.PageSetup.LeftFooter = "版权所有:示例软件工作室 QQ:10000000"
            ' &P is Excel's header and footer code for the current page number.
            xs.PageSetup.RightFooter = "第&P页"

            '纸张边距
            xs.PageSetup.HeaderMargin = 28.57142857142857
            xs.PageSetup.FooterMargin = 28.57142857142857

            xs.PageSetup.TopMargin = 42.857142857142854
            xs.PageSetup.BottomMargin = 42.857142857142854

            xs.PageSetup.LeftMargin = 28.57142857142857
            xs.PageSetup.RightMargin = 28.57142857142857

            ' Centring and gridlines apply only to the printed or previewed page, not to the
            ' cells.
            xs.PageSetup.CenterHorizontally = True
            xs.PageSetup.PrintGridlines = True


            ' The progress window closes before the preview so that it does not stay open over
            ' Excel.
            msgFrm.Close()

            excelApp.Caption = m_Title
            ' With alerts off, closing the unsaved workbook after the preview raises no save
            ' prompt.
            excelApp.DisplayAlerts = False
            excelApp.Visible = True
            ' PrintPreview waits until the user closes the preview, and only then do the hide,
            ' close and quit steps run.
            excelApp.ActiveWorkbook.PrintPreview()
            excelApp.Visible = False
            xm.Close(miss, miss, miss)     '关闭工作簿
            excelApp.Quit()


        Catch ex As Exception
            ' The same cleanup as the export methods is used here, with a print-specific error
            ' caption.
            msgFrm.Close()
            If excelApp IsNot Nothing Then excelApp.Quit()
            MsgBox("打印错误:" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try


    End Sub
End Class
End Namespace
