Imports System.Configuration

''' <summary>
''' Local receiving (ucBDSH's screens), logged in as admin. Each test uses a partner of its own on the
''' server and deletes its waybills and manifests from the local file, which other tests share.
''' </summary>
Public Class LocalReceivingTests
    Implements IDisposable

    ''' <summary>
    ''' Partner number built from the time of day down to milliseconds, so each test instance (xUnit
    ''' builds one per test) has a partner of its own; the tests number their waybills as this value
    ''' plus a digit.
    ''' </summary>
    Private ReadOnly m_Ltd As String = "T" & DateTime.Now.ToString("HHmmssfff")
    ''' <summary>
    ''' Connection to the local file; rows are seeded and read through it, with values bound to the
    ''' ? markers in order.
    ''' </summary>
    Private ReadOnly m_Local As DBClassOLE

    Public Sub New()
        Dim file As String = Path.Combine(Application.StartupPath, ConfigurationManager.AppSettings("OleDbFile"))
        Try
            ' A select with Where 1=0 returns no rows but fails when YDT_FCTable has no TruckNo
            ' column. It runs on a throwaway instance before m_Local is made, and on failure the
            ' file at that path is deleted.
            Call New DBClassOLE().ExecuteSqlDt("Select TruckNo From YDT_FCTable Where 1=0")
        Catch ex As Exception
            ' A file made by an older schema is replaced.
            IO.File.Delete(file)
        End Try
        m_Local = New DBClassOLE
        Assert.True(frmLogin.Login("admin", "admin"))
        ' The partner is made on the server under branch 0001 so the forms' partner lists can
        ' select m_Ltd; its short name is what the manifest list shows.
        Call New DBClass().ExecuteSql("Insert Into dbo.YDT_hzGroups(sLtdNo,LtdNo,LtdShortName) values('0001','" & m_Ltd & "','测试分部')")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Both deletes match on EndLtdNo, which covers the waybill the first test saves through
        ' the form as well as those AddWaybill inserts.
        m_Local.ExecuteSql("Delete From YDT_YDFTable Where EndLtdNo=?", m_Ltd)
        m_Local.ExecuteSql("Delete From YDT_FCTable Where EndLtdNo=?", m_Ltd)
        Call New DBClass().ExecuteSql("Delete From dbo.YDT_hzGroups Where LtdNo='" & m_Ltd & "'")
    End Sub

    <Fact>
    Public Sub AWaybillIsSavedModifiedPrintedAndDeleted()
        Using f As New frmTuoyunLocal
            f.Show()
            ' The number shown before saving is kept: after the save the label moves on to a new
            ' number, and the saved row is found by the old one.
            Dim no As String = f.lblYDNo.Text
            f.txtAttachID.Text = "A-2"
            f.cboDaozhan.Text = "杭州"
            f.cboEndLtd.SelectedValue = m_Ltd
            f.cboshUnit.Text = "乙"
            f.txtJianshu.Text = "2"
            f.txtYFYF.Text = "10"
            f.cboYFWay.SelectedValue = "01"
            ' Dialogs.Run returns the text of each message box the action raised, so exactly one
            ' success message is expected.
            Assert.Equal({"保存成功!"}, Dialogs.Run(Sub() f.btnSave.PerformClick()))
            Assert.NotEqual(no, f.lblYDNo.Text)
            ' The values are compared as boxed objects, so the literals carry the types the local
            ' file returns: Long for Jianshu and Single for YFYF. A plain 2 would not equal 2L.
            Assert.Equal({"A-2", "杭州", "乙", 2L, 10.0F, "01", "admin"}, Row("Select AttachID,DZText,shUnitName,Jianshu,YFYF,YFWay,UserNo From YDT_YDFTable Where YDNo=?", no))

            ' The grid's menu items act on the current row, so the row is selected again before
            ' each of modify, print and delete.
            SelectRow(f.dgView, no)
            f.tlmModify.PerformClick()
            Assert.Equal("确定修改", f.btnSave.Text)
            Assert.Equal("A-2", f.txtAttachID.Text)
            f.txtJianshu.Text = "5"
            Assert.Equal({"修改成功!"}, Dialogs.Run(Sub() f.btnSave.PerformClick()))
            Assert.Equal({5L, "杭州", "01"}, Row("Select Jianshu,DZText,YFWay From YDT_YDFTable Where YDNo=?", no))

            SelectRow(f.dgView, no)
            ' The print must raise no message. Its file is the CrtYDOne one that contains the
            ' number, and the freight is written with its amount in capitals.
            Dim text As String = Printed("CrtYDOne", no, Sub() f.tlmPrint.PerformClick())
            Assert.Contains("txtJianshu: 5", text)
            Assert.Contains("txtYF: 10.0 (壹拾元整)", text)

            SelectRow(f.dgView, no)
            ' Delete asks first, answered Yes, then reports success. Afterwards ExecuteSqlDt gives
            ' Nothing, not an empty table, for the missing row.
            Assert.Equal({"确实要删除该运单吗?", "删除成功!"}, Dialogs.Run(Sub() f.tlmDelete.PerformClick(), DialogResult.Yes))
            Assert.Null(m_Local.ExecuteSqlDt("Select YDNo From YDT_YDFTable Where YDNo=?", no))
        End Using
    End Sub

    <Fact>
    Public Sub AWaybillWithoutReceiverPartnerOrOnAManifestIsRefused()
        Using f As New frmTuoyunLocal
            f.Show()
            f.txtAttachID.Text = "A-1"
            f.cboDaozhan.Text = "杭州"
            f.txtJianshu.Text = "1"
            Assert.Equal({"请选择接收单位!"}, Dialogs.Run(Sub() f.btnSave.PerformClick()))
            AddWaybill(m_Ltd & "1", Today, 1, 5)
            ' IsZD=1 marks the inserted waybill as already on a manifest, which is what blocks
            ' modify and delete below.
            m_Local.ExecuteSql("Update YDT_YDFTable Set IsZD=1 Where YDNo=?", m_Ltd & "1")
            ' SelectRow uses First and throws when no row matches, so the inserted row has to be
            ' in the grid once a new waybill is started.
            f.tsbNewYD.PerformClick()
            SelectRow(f.dgView, m_Ltd & "1")
            Assert.Equal({"该运单已装车或已上传,不能修改!"}, Dialogs.Run(Sub() f.tlmModify.PerformClick()))
            Assert.Equal({"确实要删除该运单吗?", "该运单已装车或已上传,不能删除!"}, Dialogs.Run(Sub() f.tlmDelete.PerformClick(), DialogResult.Yes))
        End Using
        Assert.NotNull(m_Local.ExecuteSqlDt("Select YDNo From YDT_YDFTable Where YDNo=?", m_Ltd & "1"))
    End Sub

    <Fact>
    Public Sub AManifestIsMadeAndTwoWaybillsPutOnIt()
        AddWaybill(m_Ltd & "1", Today, 2, 10)
        AddWaybill(m_Ltd & "2", Today, 3, 20)
        ' Branch, partner, then a six-digit sequence that starts at 1 for the new partner.
        Dim zcdNo As String = "0001-" & m_Ltd & "-000001"
        Using f As New frmZDLocal
            f.Show()
            f.cboEndLtd.SelectedValue = m_Ltd
            Assert.Equal(zcdNo, f.txtZcdNo.Text)
            f.txtTruck.Text = "粤A12345"
            f.txtCYRen.Text = "张三"
            f.txtFee.Text = "300"
            Dim dialogNo As String = ""
            ' Save opens the add-waybills dialog. fill ticks only the rows whose column 1 starts
            ' with m_Ltd, because the local file is shared with other tests, and then confirms.
            Dim shown As List(Of String) = Dialogs.Run(Sub() f.btnSave.PerformClick(), fill:= _
                                                       Sub(d)
                                                           Dim a As frmZDAppendYDLocal = CType(d, frmZDAppendYDLocal)
                                                           dialogNo = a.lblNo.Text
                                                           For i As Integer = 0 To a.dgView.Rows.Count - 1
                                                               If a.dgView.Rows(i).Cells(1).Value.ToString.StartsWith(m_Ltd) Then Tick(a.dgView, i)
                                                           Next
                                                           a.btnOK.PerformClick()
                                                       End Sub)
            Assert.Equal(zcdNo, dialogNo)
            Assert.Contains("保存成功!", shown)
            Assert.Equal("", f.txtZcdNo.Text)
        End Using
        Assert.Equal({1L, zcdNo}, Row("Select IsZD,outNo From YDT_YDFTable Where YDNo=?", m_Ltd & "1"))
        Assert.Equal({1L, zcdNo}, Row("Select IsZD,outNo From YDT_YDFTable Where YDNo=?", m_Ltd & "2"))
        ' 2 waybills, 2 + 3 = 5 pieces and 10 + 20 = 30 freight.
        Assert.Equal({"粤A12345", "张三", 300.0F, 2L, 5L, 30.0F}, Row("Select TruckNo,CYRen,TruckFee,Piaoshu,Jianshu,YFYF From YDT_FCTable Where ZcdNo=?", zcdNo))
    End Sub

    <Fact>
    Public Sub ManifestsAreListedByDateWithTheirWaybillsAndPrinted()
        Dim zcdNo As String = "0001-" & m_Ltd & "-000001"
        m_Local.ExecuteSql("Insert Into YDT_FCTable(ZcdNo,ZDTime,EndLtdNo,TruckNo,Piaoshu,Jianshu) values(?,?,?,'粤B1',1,2)", zcdNo, New Date(2003, 3, 5, 9, 0, 0), m_Ltd)
        AddWaybill(m_Ltd & "1", New Date(2003, 3, 5), 2, 10)
        m_Local.ExecuteSql("Update YDT_YDFTable Set IsZD=1,outNo=? Where YDNo=?", zcdNo, m_Ltd & "1")
        Using f As New frmZDManageLocal
            f.Show()
            f.dtpStart.Value = New Date(2003, 3, 5)
            f.dtpEnd.Value = New Date(2003, 3, 5)
            f.btnSearch.PerformClick()
            SelectRow(f.dgView, zcdNo)
            Assert.Equal("测试分部", f.dgView.CurrentRow.Cells(2).Value)
            f.tsbZcdView.PerformClick()
            Assert.Equal(m_Ltd & "1", Assert.Single(f.dgYD.Rows.Cast(Of DataGridViewRow)()).Cells(0).Value)
            Dim text As String = Printed("CtrTruck1", zcdNo, Sub() f.tsbPrintZcd.PerformClick())
            Assert.Contains("txtTruckNo: 粤B1", text)
            ' Each waybill line of the print gives the number, attach ID, destination, receiver
            ' and pieces, all as AddWaybill wrote them.
            Assert.Contains("txtYDList: " & m_Ltd & "1 A-1 北京 乙 2件", text)
            f.dtpStart.Value = New Date(2003, 3, 6)
            f.dtpEnd.Value = New Date(2003, 3, 6)
            f.btnSearch.PerformClick()
            Assert.DoesNotContain(zcdNo, f.dgView.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(0).Value)))
        End Using
    End Sub

    <Fact>
    Public Sub TheSearchFindsByNumberAndByDateWithTotals()
        AddWaybill(m_Ltd & "1", New Date(2003, 4, 7), 2, 10)
        AddWaybill(m_Ltd & "2", New Date(2003, 4, 8), 3, 20)
        AddWaybill(m_Ltd & "3", New Date(2003, 4, 9), 4, 40)
        Using f As New frmLocalYDSearch
            f.Show()
            f.dtpStart.Value = New Date(2003, 4, 7)
            f.dtpEnd.Value = New Date(2003, 4, 8)
            f.btnSearch.PerformClick()
            Assert.Equal({m_Ltd & "1", m_Ltd & "2"}, f.dgView.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(0).Value)))
            Assert.StartsWith("统计：票数:2  件数:5  已付运费:30.0", f.lblInfo.Text)
            ' With a number entered, the search finds the third waybill although the date range
            ' still leaves out its day.
            f.txtYDNo.Text = m_Ltd & "3"
            f.btnSearch.PerformClick()
            Assert.Equal(m_Ltd & "3", Assert.Single(f.dgView.Rows.Cast(Of DataGridViewRow)()).Cells(0).Value)
            Assert.Equal("40", f.dgView.Rows(0).Cells(10).Value)
        End Using
    End Sub

    ''' <summary>
    ''' Inserts the waybill at 10:00 of day. EndLtdNo m_Ltd is what lets Dispose remove it.
    ''' </summary>
    Private Sub AddWaybill(ByVal ydNo As String, ByVal day As Date, ByVal jianshu As Integer, ByVal yfyf As Single)
        m_Local.ExecuteSql("Insert Into YDT_YDFTable(YDNo,shoulitime,AttachID,SourceLtdNo,EndLtdNo,DZText,tyUnitName,shUnitName,GoodsName,Jianshu,YFYF,YFWay,UserNo) values(?,?,'A-1','0001',?,'北京','甲','乙','电器',?,?,'01','admin')",
            ydNo, day.AddHours(10), m_Ltd, jianshu, yfyf)
    End Sub

    ''' <summary>
    ''' Values of the first row; a query with no rows throws here, since ExecuteSqlDt then gives
    ''' Nothing.
    ''' </summary>
    Private Function Row(ByVal sql As String, ByVal key As String) As Object()
        Return m_Local.ExecuteSqlDt(sql, key).Rows(0).ItemArray
    End Function

    ''' <summary>
    ''' Makes column 0 of the first row whose key matches the current cell; it throws when none
    ''' matches.
    ''' </summary>
    Private Shared Sub SelectRow(ByVal grid As DataGridView, ByVal key As String)
        grid.CurrentCell = grid.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(0).Value) = key).Cells(0)
    End Sub

    ''' <summary>The text of the print the action makes: the new file of that report naming key.</summary>
    Private Shared Function Printed(ByVal report As String, ByVal key As String, ByVal print As Action) As String
        ' The inner assert requires the print to raise no message while Prints.Run collects the
        ' files it writes.
        Dim made As Dictionary(Of String, String) = Prints.Run(Sub() Assert.Empty(Dialogs.Run(print)))
        ' Single throws unless exactly one file of that report contains key.
        Return made.Where(Function(p) p.Key.StartsWith(report & "-")).Single(Function(p) p.Value.Contains(key)).Value
    End Function

End Class
