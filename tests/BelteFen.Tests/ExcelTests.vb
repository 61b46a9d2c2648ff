Imports BelteFen.Report

''' <summary>
''' frmLineYFTJ's search, export and print through Report.EmportData and the Excel stand-in.
''' </summary>
Public Class ExcelTests

    <Fact>
    Public Sub LineStatisticsAreFoundExportedAndPrinted()
        frmLogin.Login("admin", "admin")
        Dim db As New DBClass
        ' "T8" plus the time down to milliseconds keeps the line name unique per run.
        Dim line As String = "T8" & Now.ToString("HHmmssfff")
        db.ExecuteSql("insert into dbo.YDT_Lines(sLtdNo,LineID,LineName,LineCode,PX) values('0001',-8,'" & line & "','T8',9999)")
        ' A day row for today with 3 waybills, YFYF 120 and TFYF 30 gives the search something to
        ' find.
        db.ExecuteSql("insert into dbo.YDT_LineYFDay(sLtdNo,LineName,AddedDate,sumPSout,sumYFYFout,sumTFYFout) values('0001','" & line & "','" & Today.ToString("yyyy-MM-dd") & "',3,120,30)")
        Dim f As New frmLineYFTJ
        Try
            f.Show()
            f.cboDaozhan.SelectedValue = line
            f.btnSearch.PerformClick()
            Dim rows = f.dgView.Rows.Cast(Of DataGridViewRow)().ToList()
            Assert.Contains(rows, Function(r) CStr(r.Cells(0).Value) = line AndAlso CInt(r.Cells(1).Value) = 3)
            ' The last grid row is a count footer, not data.
            Assert.EndsWith("条记录", CStr(rows.Last().Cells(0).Value))

            Dim file As String = Path.Combine(Path.GetTempPath(), line & ".xls")
            ' The save dialog gets the temporary path typed in and confirmed; the only message
            ' expected is the export success.
            Dim shown As List(Of String) = Dialogs.Run(Sub() f.tsbEmport.PerformClick(), fileName:=file)
            Assert.Equal({"导出成功!"}, shown)
            ' The file is read as tab-separated text: a title line, the header row, then data
            ' starting with the line name.
            Dim lines As String() = IO.File.ReadAllLines(file)
            Assert.StartsWith("BelteFen运费日报表", lines(0))
            Assert.Equal(f.dgView.Columns(0).HeaderText, lines(1).Split(vbTab)(0))
            Assert.Equal(line, lines(2).Split(vbTab)(0))
            IO.File.Delete(file)

            ' The print click must show no message, and Prints.Run returns the single printed
            ' text.
            Dim printed As String = Prints.Run(Sub() Assert.Empty(Dialogs.Run(Sub() f.tsbPrint.PerformClick()))).Values.Single()
            Assert.StartsWith("日期：", New StringReader(printed).ReadLine())
        Finally
            f.Close()
            ' Cleanup runs even when an assertion fails.
            db.ExecuteSql("delete from dbo.YDT_Lines where sLtdNo='0001' and LineName='" & line & "'")
            db.ExecuteSql("delete from dbo.YDT_LineYFDay where LineName='" & line & "'")
        End Try
    End Sub

    <Fact>
    Public Sub AnEmptyTableExportsNothing()
        ' Exporting an empty table shows no message at all.
        Dim e As New EmportData With {.EDataTable = New DataTable}
        Assert.Empty(Dialogs.Run(Sub() e.RunEmport()))
    End Sub

End Class
