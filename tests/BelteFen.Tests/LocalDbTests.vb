Imports System.Configuration
Imports BelteFen.Data.Core

''' <summary>
''' The local receiving database: each test starts without the local file (the code makes it on
''' first use) and deletes it at the end.
''' </summary>
Public Class LocalDbTests
    Implements IDisposable

    ''' <summary>
    ''' Manifest number used for the local YDT_FCTable row in the append tests.
    ''' </summary>
    Private Const ZcdNo As String = "0001-0002-000001"
    ''' <summary>
    ''' The local file's name comes from the OleDbFile setting, under the application's startup
    ''' folder.
    ''' </summary>
    Private ReadOnly m_File As String = Path.Combine(Application.StartupPath, ConfigurationManager.AppSettings("OleDbFile"))

    Public Sub New()
        ' Deleting here and in Dispose means every test starts without the file and must let the
        ' code create it.
        File.Delete(m_File)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        File.Delete(m_File)
    End Sub

    <Fact>
    Public Sub DBClassOLEMakesTheFileAndRoundTrips()
        ' The first statement on a fresh DBClassOLE creates the file.
        Assert.Equal(1, New DBClassOLE().ExecuteSql("Insert Into YDT_GoodsName(GNo,GName,GNote,XuHao) values('0701','电器','易碎',1)"))
        Assert.True(File.Exists(m_File))

        Dim db As New DBClassOLE
        Dim dt As DataTable = db.ExecuteSqlDt("Select GNo,GName,GNote,XuHao From YDT_GoodsName")
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal("电器", dt.Rows(0)("GName"))
        Assert.Equal(1, CInt(dt.Rows(0)("XuHao")))
        ' No match gives Nothing, as on the server.
        Assert.Null(db.ExecuteSqlDt("Select GNo From YDT_GoodsName Where GNo='0702'"))
        Assert.Equal(1, db.ExecuteSql("Update YDT_GoodsName Set GName='家电' Where GNo='0701'"))
        Assert.Equal("家电", db.ExecuteSqlDt("Select GName From YDT_GoodsName").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub DBClassOLEReportsTheFailingStatement()
        Dim ex As AppException = Assert.Throws(Of AppException)(Sub() Call New DBClassOLE().ExecuteSql("Update NoSuchTable Set X=1"))
        ' The error message includes the statement that failed.
        Assert.Contains("Update NoSuchTable Set X=1", ex.Message)
    End Sub

    <Fact>
    Public Sub PartnerNameComesFromTheLocalTable()
        Dim db As New DBClassOLE
        db.ExecuteSql("Insert Into YDT_hzGroups(LtdNo,LtdShortName) values('0002','北京分部')")
        Assert.Equal("北京分部", db.gethzLtdName("0002"))
        Assert.Equal("", db.gethzLtdName("0003"))
        ' A key with quotes and an Or clause finds no name either, so the result is an empty
        ' string, not the first row.
        Assert.Equal("", db.gethzLtdName("0002' Or '1'='1"))
    End Sub

    <Fact>
    Public Sub GoodsNameFormAddsAndEdits()
        ' New numbers are the user number followed by a sequence: user "07" with sequence 1 gives
        ' "0701".
        CurrentUserNo = "07"
        Using f As New frmGoodsNameLocal
            f.Show()
            f.btnNew.PerformClick()
            Assert.Equal("0701", f.txtEDNo.Text)
            f.txtEDName.Text = "电器"
            f.txtNote.Text = "易碎"
            Assert.Equal({"添加成功!"}, Dialogs.Run(Sub() f.btnOK.PerformClick()))
            Assert.Equal("电器", f.dgView.Rows(0).Cells(1).Value)

            ' A double-click loads row 0 for editing, so the next OK updates instead of adding.
            DoubleClick(f.dgView, 0)
            f.txtEDName.Text = "家电"
            Assert.Equal({"修改成功!"}, Dialogs.Run(Sub() f.btnOK.PerformClick()))
            Assert.Equal("家电", f.dgView.Rows(0).Cells(1).Value)
        End Using
        Dim dt As DataTable = New DBClassOLE().ExecuteSqlDt("Select GNo,GName,GNote,XuHao From YDT_GoodsName")
        ' XuHao reads back as a Long.
        Assert.Equal({"0701", "家电", "易碎", 1L}, dt.Rows(0).ItemArray)

        ' After the 99th name the numbers go on with three digits.
        Call New DBClassOLE().ExecuteSql("Update YDT_GoodsName Set GNo='0799',XuHao=99")
        Using f As New frmGoodsNameLocal
            f.Show()
            f.btnNew.PerformClick()
            f.txtEDName.Text = "灯具"
            Assert.Equal({"添加成功!"}, Dialogs.Run(Sub() f.btnOK.PerformClick()))
            f.btnNew.PerformClick()
            Assert.Equal("07101", f.txtEDNo.Text)
        End Using
    End Sub

    <Fact>
    Public Sub GoodsNameFormDeletesTheSelectedNameOnlyWhenConfirmed()
        Dim db As New DBClassOLE
        db.ExecuteSql("Insert Into YDT_GoodsName(GNo,GName,GNote,XuHao) values('0701','电器','',1)")
        db.ExecuteSql("Insert Into YDT_GoodsName(GNo,GName,GNote,XuHao) values('0702','家具','',2)")
        Using f As New frmGoodsNameLocal
            f.Show()
            f.dgView.CurrentCell = f.dgView.Rows(1).Cells(0)
            ' Row 1 ('0702') is selected. Answering No keeps both rows, and answering Yes deletes
            ' only that row.
            Assert.Equal({"确实要删除该货物名称吗?"}, Dialogs.Run(Sub() f.btnDel.PerformClick(), DialogResult.No))
            Assert.Equal(2, f.dgView.Rows.Count)
            Assert.Equal({"确实要删除该货物名称吗?", "删除成功!"}, Dialogs.Run(Sub() f.btnDel.PerformClick(), DialogResult.Yes))
            Assert.Equal({"0701"}, f.dgView.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value.ToString))
        End Using
        Assert.Equal({"0701"}, db.ExecuteSqlDt("Select GNo From YDT_GoodsName").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString))
    End Sub

    <Fact>
    Public Sub AppendPutsTheTickedWaybillsOnTheManifest()
        ' YD1 and YD2 are headed to '0002' and YD3 to '0003'; the dialog lists only the two for
        ' '0002'.
        AddWaybill("YD1", "0002", 2, 10)
        AddWaybill("YD2", "0002", 3, 20)
        AddWaybill("YD3", "0003", 1, 5)
        Call New DBClassOLE().ExecuteSql("Insert Into YDT_FCTable(ZcdNo) values('" & ZcdNo & "')")
        Using f As New frmZDAppendYDLocal With {.mZcdNo = ZcdNo}
            f.Show()
            Assert.Equal(2, f.dgView.Rows.Count)
            ' Only row 0 (YD1) is ticked.
            Tick(f.dgView, 0)
            Assert.Equal({"保存成功!"}, Dialogs.Run(Sub() f.btnOK.PerformClick()))
            Assert.Equal(DialogResult.OK, f.DialogResult)
        End Using
        Dim db As New DBClassOLE
        Assert.Equal({"YD1", 1L, ZcdNo}, db.ExecuteSqlDt("Select YDNo,IsZD,outNo From YDT_YDFTable Where YDNo='YD1'").Rows(0).ItemArray)
        Assert.Equal(0L, db.ExecuteSqlDt("Select IsZD From YDT_YDFTable Where YDNo='YD2'").Rows(0)(0))
        ' The manifest totals now match YD1 alone: 1 waybill, 2 pieces, YFYF 10.
        Assert.Equal({1L, 2L, 10.0F}, db.ExecuteSqlDt("Select Piaoshu,Jianshu,YFYF From YDT_FCTable").Rows(0).ItemArray)
    End Sub

    <Fact>
    Public Sub AppendUndoesAllWhenAWaybillIsAlreadyOnAManifest()
        AddWaybill("YD1", "0002", 2, 10)
        AddWaybill("YD2", "0002", 3, 20)
        Call New DBClassOLE().ExecuteSql("Insert Into YDT_FCTable(ZcdNo) values('" & ZcdNo & "')")
        Using f As New frmZDAppendYDLocal With {.mZcdNo = ZcdNo}
            f.Show()
            Tick(f.dgView, 0)
            Tick(f.dgView, 1)
            ' Another manifest takes YD2 while this dialog is open.
            Call New DBClassOLE().ExecuteSql("Update YDT_YDFTable Set IsZD=1,outNo='0001-0002-000009' Where YDNo='YD2'")
            ' The failure message names YD2.
            Assert.Equal({"保存失败!YD2"}, Dialogs.Run(Sub() f.btnOK.PerformClick()))
        End Using
        Dim db As New DBClassOLE
        ' YD1, which was ticked with it, is returned to IsZD 0 and an empty outNo.
        Assert.Equal({0L, ""}, db.ExecuteSqlDt("Select IsZD,outNo From YDT_YDFTable Where YDNo='YD1'").Rows(0).ItemArray)
        Assert.Equal("0001-0002-000009", db.ExecuteSqlDt("Select outNo From YDT_YDFTable Where YDNo='YD2'").Rows(0)(0))
        ' The manifest's waybill count stays 0.
        Assert.Equal(0L, db.ExecuteSqlDt("Select Piaoshu From YDT_FCTable").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub AppendFailsWithoutTheManifestRow()
        AddWaybill("YD1", "0002", 2, 10)
        Using f As New frmZDAppendYDLocal With {.mZcdNo = ZcdNo}
            f.Show()
            Tick(f.dgView, 0)
            ' Without a YDT_FCTable row for the manifest, the save fails and the ticked waybill
            ' keeps IsZD 0.
            Assert.Equal({"保存失败,请重新操作!"}, Dialogs.Run(Sub() f.btnOK.PerformClick()))
        End Using
        Assert.Equal(0L, New DBClassOLE().ExecuteSqlDt("Select IsZD From YDT_YDFTable").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub UploadMovesLocalWaybillsToTheServerAndMarksThem()
        ' The uploaded rows take the current partner number and city, which the server check below
        ' expects.
        CurrentLtdNo = "0001"
        CurrentCity = "广州"
        ' The "UP" prefix plus the time keeps these waybill numbers unique on the shared server.
        Dim n As String = "UP" & DateTime.Now.ToString("HHmmssfff")
        AddWaybill(n & "1", "0002", 2, 10)
        AddWaybill(n & "2", "0002", 3, 20)
        Dim server As New DBClass
        Try
            Using f As New frmYDUpload
                f.Show()
                Assert.Equal(2, f.dgView.Rows.Count)
                ' Button2 uploads both waybills, and Button1 then reloads a list that no longer
                ' shows them.
                Assert.Equal({"上传成功!"}, Dialogs.Run(Sub() f.Button2.PerformClick()))
                f.Button1.PerformClick()
                Assert.Equal(0, f.dgView.Rows.Count)
            End Using
            ' Uploaded local rows are marked with IsUpload 1.
            Assert.Equal(2, New DBClassOLE().ExecuteSqlDt("Select YDNo From YDT_YDFTable Where IsUpload=1").Rows.Count)
            Dim dt As DataTable = server.ExecuteSqlDt("Select YDNo,sLtdNo,qyCity,Jianshu,YFYF From YDT_YDFTable Where YDNo Like '" & n & "%' Order By YDNo")
            Assert.Equal(2, dt.Rows.Count)
            ' Row 1 is the second waybill, now owned by '0001' with city 广州.
            Assert.Equal({n & "2", "0001", "广州"}, {dt.Rows(1)(0), dt.Rows(1)(1), dt.Rows(1)(2)})
            Assert.Equal(3, CInt(dt.Rows(1)("Jianshu")))
            Assert.Equal(20.0F, CSng(dt.Rows(1)("YFYF")))
        Finally
            server.ExecuteSql("Delete From YDT_YDFTable Where YDNo Like '" & n & "%'")
        End Try
    End Sub

    <Fact>
    Public Sub UploadLeavesAWaybillTheServerRefusesUnmarked()
        CurrentLtdNo = "0001"
        CurrentCity = "广州"
        Dim n As String = "UQ" & DateTime.Now.ToString("HHmmssfff")
        AddWaybill(n, "0002", 2, 10)
        Dim server As New DBClass
        ' A server row with the same number already exists, so the upload of this waybill fails.
        server.ExecuteSql("Insert Into YDT_YDFTable(sLtdNo,YDNo) values('0001','" & n & "')")
        Try
            Using f As New frmYDUpload
                f.Show()
                Dim shown As List(Of String) = Dialogs.Run(Sub() f.Button2.PerformClick())
                Assert.StartsWith("上传失败!", Assert.Single(shown))
            End Using
            ' The refused waybill stays unmarked locally.
            Assert.Equal(0L, New DBClassOLE().ExecuteSqlDt("Select IsUpload From YDT_YDFTable").Rows(0)(0))
        Finally
            server.ExecuteSql("Delete From YDT_YDFTable Where YDNo='" & n & "'")
        End Try
    End Sub

    Private Shared Sub AddWaybill(ByVal ydNo As String, ByVal endLtdNo As String, ByVal jianshu As Integer, ByVal yfyf As Single)
        ' Each local waybill is entered at a fixed time from '0001' with payment way '01' and user
        ' '07'; only the number, destination, pieces and YFYF vary.
        Call New DBClassOLE().ExecuteSql("Insert Into YDT_YDFTable(YDNo,shoulitime,SourceLtdNo,EndLtdNo,DZText,tyUnitName,shUnitName,GoodsName,Jianshu,YFYF,YFWay,UserNo) values('" &
            ydNo & "','2024-05-01 10:30:00','0001','" & endLtdNo & "','北京','甲','乙','电器'," & jianshu & "," & yfyf & ",'01','07')")
    End Sub

End Class
