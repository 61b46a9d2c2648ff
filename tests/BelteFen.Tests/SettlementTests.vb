''' <summary>
''' Freight settlement (ucCWManage, part 1) on rows of its own: partner T14A of branch 0001, its
''' manifests and waybills numbered T14…, removed before and after each test.
''' </summary>
Public Class SettlementTests
    Implements IDisposable

    ''' <summary>
    ''' The manifest the tests build, of branch 0001 and partner T14A.
    ''' </summary>
    Private Const ZcdNo As String = "0001-T14A-000001"

    Public Sub New()
        Assert.True(frmLogin.Login("admin", "admin"))
        ' Leftovers of an interrupted run are removed first, so the inserts cannot collide with
        ' them.
        Cleanup()
        ' T14A has YFBlout 10, the 10% the commission below uses; T14Y has 30.
        Exec("insert into dbo.YDT_hzGroups(sLtdNo,LtdNo,LtdName,LtdShortName,YFBlout) values('0001','T14A','T14A','T14甲',10),('0001','T14Y','T14Y','T14乙',30)")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Cleanup()
    End Sub

    ''' <summary>
    ''' Rows are matched on their T14 marks. Manifests are matched with '%T14%' because their
    ''' numbers begin with the branch.
    ''' </summary>
    Private Shared Sub Cleanup()
        Exec("delete from dbo.YDT_hzGroups where LtdNo like 'T14%'")
        Exec("delete from dbo.YDT_FCTable where ZcdNo like '%T14%'")
        Exec("delete from dbo.YDT_YFJSTable where ZcdNo like '%T14%'")
        Exec("delete from dbo.YDT_YDFTable where YDNo like 'T14%'")
        Exec("delete from dbo.YDT_DHTable where YDNo like 'T14%'")
        Exec("delete from dbo.YDT_YFModifyRecord where YDNo like 'T14%'")
        Exec("delete from dbo.YDT_Group_Lines where LtdNo like 'T14%'")
        Exec("delete from dbo.YDT_LineType where sLtdNo='0001' And TypeID=1414")
        Exec("delete from dbo.YDT_Guests where GuestNo like 'T14%'")
        Exec("delete from dbo.YDT_LineYFDay where LineName like 'T14%'")
    End Sub

    Private Shared Function Exec(ByVal sql As String) As Integer
        Return New DBClass().ExecuteSql(sql)
    End Function

    ''' <summary>A waybill of branch 0001 on manifest outNo.</summary>
    Private Shared Sub AddYD(ByVal ydNo As String, ByVal outNo As String, ByVal yfWay As String, ByVal yfyf As Single, ByVal tfyf As Single, ByVal zyf As Single, Optional ByVal fwState As Short = 0, Optional ByVal dzCode As String = "440100")
        ' YFWay0 is derived from the payment way by YDTCommon, so the pair agrees. IsZD 1 and
        ' outNo put the waybill on the manifest, and the default destination is the one the agreed
        ' line in the second test covers.
        Exec(String.Format("insert into dbo.YDT_YDFTable(sLtdNo,YDNo,LNo,outNo,IsZD,DZCode,DZText,YFWay,YFWay0,YFYF,TFYF,ZYF,FWState) values('0001','{0}',1,'{1}',1,'{8}','广州','{2}',{3},{4},{5},{6},{7})", _
                           ydNo, outNo, yfWay, YDTCommon.strYFWayToYFWay0(yfWay), yfyf, tfyf, zyf, fwState, dzCode))
    End Sub

    <Fact>
    Public Sub ActualSettlementTotalsTheManifestAndMarksItSettled()
        Exec("insert into dbo.YDT_FCTable(sLtdNo,ZcdNo,EndLtdNo,TruckFee) values('0001','" & ZcdNo & "','T14A',100)")
        AddYD("T14000001", ZcdNo, "01", 300, 0, 20)
        AddYD("T14000002", ZcdNo, "03", 0, 500, 30)
        AddYD("T14000003", ZcdNo, "05", 200, 0, 0)
        AddYD("T14000004", ZcdNo, "011", 100, 0, 0, 1)
        Dim f As New frmYFJS0
        f.Show()
        ' With no manifest loaded, save is refused because the document number is empty.
        Assert.Equal({"单据编号不能为空!"}, Dialogs.Run(Sub() f.btnSave.PerformClick()))
        f.cboEndLtd.SelectedValue = "T14A"
        Assert.Equal(1, f.dgZYData.Rows.Count)
        ' Double-clicking the manifest row loads it and its totals.
        DoubleClick(f.dgZYData, 0, 2)
        ' The free waybill is left out and the half-paid one counts half: 300 + 50 paid, 500 collect,
        ' commission (350 + 500 - 50 - 100) * 10% = 70, balance 70 - 350.
        Assert.Equal({"350.0", "500.0", "50.0", "70.0", "-280.0"}, {f.txtYFYF.Text, f.txtTFYF.Text, f.txtZYF.Text, f.txtTC.Text, f.txtYSJE.Text})
        ' Another partner's rate never settles the open manifest.
        f.cboEndLtd.SelectedValue = "T14Y"
        ' Choosing another partner drops the loaded manifest, so it has to be loaded again below.
        Assert.Equal({"单据编号不能为空!"}, Dialogs.Run(Sub() f.btnSave.PerformClick()))
        f.cboEndLtd.SelectedValue = "T14A"
        DoubleClick(f.dgZYData, 0, 2)
        f.txtZYF.Text = "150.0"
        f.btnReJS.PerformClick()
        ' With the fees set to 150, the commission becomes (350 + 500 - 150 - 100) * 10% = 60, and
        ' the balance 60 - 350 = -290.
        Assert.Equal({"60.0", "-290.0"}, {f.txtTC.Text, f.txtYSJE.Text})
        Assert.Equal({"不能连接到数据库,请检查数据连接!"}, Offline(Sub() f.btnSave.PerformClick()))
        Assert.Equal({"保存成功"}, Dialogs.Run(Sub() f.btnSave.PerformClick()))
        ' A settled manifest leaves the list of open ones.
        Assert.Equal(0, f.dgZYData.Rows.Count)
        f.Close()
        Assert.Equal(1, CInt(Value("select IsYFJS from dbo.YDT_FCTable where ZcdNo='" & ZcdNo & "'")))
        Dim js As DataRow = New DBClass().ExecuteSqlDt("select * from dbo.YDT_YFJSTable where ZcdNo='" & ZcdNo & "'").Rows(0)
        ' The -290 balance is stored as YSJE 0 and YFJE 290.
        Assert.Equal({"T14A", "150", "60", "0", "290"}, {CStr(js("hzLtdNo")), CStr(js("sumZYF")), CStr(js("sumTC")), CStr(js("YSJE")), CStr(js("YFJE"))})
    End Sub

    <Fact>
    Public Sub AgreedSettlementChargesTheTransferFeeAtThePartnersLineRate()
        Exec("insert into dbo.YDT_FCTable(sLtdNo,ZcdNo,EndLtdNo,TruckFee) values('0001','" & ZcdNo & "','T14A',100)")
        ' Type 1414 with ZYL 10 is given to T14A for destination 440100. The fourth waybill goes
        ' elsewhere and so gets no fee.
        Exec("insert into dbo.YDT_LineType(sLtdNo,TypeID,TypeName,ZYL) values('0001',1414,'T14协议',10)")
        Exec("insert into dbo.YDT_Group_Lines(sLtdNo,LtdNo,LineCode,LineType) values('0001','T14A','440100',1414)")
        ' The 99 stored as ZYF is replaced by the line rate, as the grid shows.
        AddYD("T14000001", ZcdNo, "01", 300, 0, 99)
        AddYD("T14000002", ZcdNo, "03", 0, 500, 99)
        AddYD("T14000003", ZcdNo, "05", 200, 0, 0)
        AddYD("T14000004", ZcdNo, "01", 100, 0, 99, 0, "110000")
        Dim f As New frmYFJS1
        f.Show()
        f.cboEndLtd.SelectedValue = "T14A"
        DoubleClick(f.dgZYData, 0, 2)
        ' 10% of 300 and of 500 on the agreed line, nothing off it; the free waybill is shown but left out:
        ' commission (400 + 500 - 80 - 100) * 10% = 72.
        Assert.Equal({"30.0", "50.0", "20.0", "0.0"}, f.dgView.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(10).Value)).ToArray)
        ' Paid 300 + 100, leaving out the free waybill; collect 500; fees 30 + 50 = 80; balance 72
        ' - 400 = -328.
        Assert.Equal({"400.0", "500.0", "80.0", "72.0", "-328.0"}, {f.txtYFYF.Text, f.txtTFYF.Text, f.txtZYF.Text, f.txtTC.Text, f.txtYSJE.Text})
        Assert.Equal({"不能连接到数据库,请检查数据连接!"}, Offline(Sub() f.btnSave.PerformClick()))
        f.cboEndLtd.SelectedValue = "T14Y"
        Assert.Equal({"单据编号不能为空!"}, Dialogs.Run(Sub() f.btnSave.PerformClick()))
        f.cboEndLtd.SelectedValue = "T14A"
        DoubleClick(f.dgZYData, 0, 2)
        Assert.Equal({"保存成功"}, Dialogs.Run(Sub() f.btnSave.PerformClick()))
        Assert.Equal(0, f.dgZYData.Rows.Count)
        f.Close()
        Assert.Equal(1, CInt(Value("select IsYFJS from dbo.YDT_FCTable where ZcdNo='" & ZcdNo & "'")))
        Dim js As DataRow = New DBClass().ExecuteSqlDt("select * from dbo.YDT_YFJSTable where ZcdNo='" & ZcdNo & "'").Rows(0)
        ' Stored as in the first test: YSJE 0 and YFJE 328.
        Assert.Equal({"T14A", "80", "72", "0", "328"}, {CStr(js("hzLtdNo")), CStr(js("sumZYF")), CStr(js("sumTC")), CStr(js("YSJE")), CStr(js("YFJE"))})
    End Sub

    <Fact>
    Public Sub MonthlyListShowsThePartnersSettlementsAndSettlesTheSelectedOne()
        Const ZcdNo2 As String = "0001-T14A-000002"
        ' Two manifests of T14A, with truck fees 100 and 50 and a settlement already recorded for
        ' each.
        Exec("insert into dbo.YDT_FCTable(sLtdNo,ZcdNo,EndLtdNo,TruckFee,ZDTime) values('0001','" & ZcdNo & "','T14A',100,'2025-03-01'),('0001','" & ZcdNo2 & "','T14A',50,'2025-03-02')")
        Exec("insert into dbo.YDT_YFJSTable(sLtdNo,ZcdNo,hzLtdNo,sumYFYF,sumTFYF,sumZYF,sumTC,YSJE,YFJE,YDType) values" & _
             "('0001','" & ZcdNo & "','T14A',350,500,50,70,0,280,0),('0001','" & ZcdNo2 & "','T14A',100,300,0,25,0,75,0)")
        Dim f As New frmYFMonth
        f.Show()
        f.cboEndLtd.SelectedValue = "T14A"
        f.btnSearch.PerformClick()
        ' A total row with an empty number closes the list.
        Assert.Equal({ZcdNo2, ZcdNo, ""}, f.dgView.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)).ToArray)
        ' The total row sums paid 350 + 100, collect 500 + 300, truck fees 100 + 50 and YFJE 280 +
        ' 75.
        Assert.Equal({"合计共2票", "450.0", "800.0", "150.0", "355.0"}, {f.dgView.Rows(2).Cells(1).Value, f.dgView.Rows(2).Cells(2).Value, f.dgView.Rows(2).Cells(3).Value, f.dgView.Rows(2).Cells(4).Value, f.dgView.Rows(2).Cells(8).Value})
        f.dgView.ClearSelection()
        f.dgView.Rows(1).Selected = True
        ' Settling asks first, answered Yes, and marks only the selected row.
        Assert.Equal({"确定要结清选中的运费吗?"}, Dialogs.Run(Sub() f.tsbMonthYF.PerformClick(), DialogResult.Yes))
        Assert.Equal({"未结帐", "已结帐"}, {f.dgView.Rows(0).Cells(10).Value, f.dgView.Rows(1).Cells(10).Value})
        ' State "0" keeps only what is unsettled: the second manifest and the total row.
        f.cboState.SelectedValue = "0"
        f.btnSearch.PerformClick()
        Assert.Equal({ZcdNo2, ""}, f.dgView.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)).ToArray)
        f.Close()
        Assert.Equal(1, CInt(Value("select IsJZ from dbo.YDT_YFJSTable where ZcdNo='" & ZcdNo & "'")))
    End Sub

    <Fact>
    Public Sub CustomersMonthTotalsOnlyHisWaybillsOfThatMonth()
        Exec("insert into dbo.YDT_Guests(sLtdNo,GuestNo,GuestName) values('0001','T14G','T14客户')")
        ' Two waybills of the customer in the month, one on the first day of the next month, and
        ' one of another customer in the month.
        Exec("insert into dbo.YDT_YDFTable(sLtdNo,YDNo,LNo,tyUnitNo,shoulitime,Jianshu,YFWay,YFYF,TFYF) values" & _
             "('0001','T14000011',1,'T14G','2025-03-05',2,'01',100,0),('0001','T14000012',1,'T14G','2025-03-31 18:00',3,'03',0,200)," & _
             "('0001','T14000013',1,'T14G','2025-04-01',1,'01',50,0),('0001','T14000014',1,'0','2025-03-10',1,'01',70,0)")
        Dim f As New frmGuestYJYF
        f.Show()
        Assert.Equal({"请选择客户!"}, Dialogs.Run(Sub() f.btnSearch.PerformClick()))
        f.cboGuests.SelectedValue = "T14G"
        f.dtpMonth.Value = New Date(2025, 3, 15)
        f.btnSearch.PerformClick()
        ' The waybill at 18:00 on the month's last day is counted, so the month runs to the end of
        ' that day.
        Assert.Equal({"T14000011", "T14000012", "合计共2票"}, f.dgView.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)).ToArray)
        ' Pieces 2 + 3 = 5, paid 100, collect 200, together 300.
        Assert.Equal({"5", "100.0", "200.0", "300.0"}, {CStr(f.dgView.Rows(2).Cells(6).Value), f.dgView.Rows(2).Cells(8).Value, f.dgView.Rows(2).Cells(9).Value, f.txtSumYF.Text})
        f.Close()
    End Sub

    Private Shared Sub AddDayYD()
        ' Teller T14u1 has two waybills on the day and one on the next; T14u2 has one on the day.
        Exec("insert into dbo.YDT_YDFTable(sLtdNo,YDNo,LNo,UserNo,shoulitime,DZText,Jianshu,YFWay,YFYF,TFYF,DSYF,DaishouHK) values" & _
             "('0001','T14000021',1,'T14u1','2001-02-03 09:00','T14线',2,'01',100,0,0,500),('0001','T14000022',1,'T14u1','2001-02-03 17:00','T14线',1,'03',0,200,10,0)," & _
             "('0001','T14000023',1,'T14u2','2001-02-03 10:00','T14线',4,'01',50,0,0,0),('0001','T14000024',1,'T14u1','2001-02-04 08:00','T14线',1,'01',70,0,0,0)")
    End Sub

    <Fact>
    Public Sub DayEndListsEveryTellerWithSubtotalsAndOpensTheCorrection()
        AddDayYD()
        Dim f As New frmRQAllSearch
        f.Show()
        f.dtpDate.Value = New Date(2001, 2, 3)
        f.btnSearch.PerformClick()
        Assert.Equal({"T14u1", "T14u1", "T14u1 小计", "T14u2", "T14u2 小计", "合计"}, f.dgView.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)).ToArray)
        ' T14u1's subtotal: 2 waybills, 2 + 1 = 3 pieces, 100 paid, 200 collect, DSYF 10 and
        ' collection 500.
        Assert.Equal({"2票", "3", "100.0", "200.0", "10.0", "500.0"}, {3, 7, 9, 10, 11, 12}.Select(Function(c) CStr(f.dgView.Rows(2).Cells(c).Value)).ToArray)
        ' Grand total: 3 waybills, 100 + 50 paid and 200 collect; the next day's waybill is not
        ' included.
        Assert.Equal({"3票", "150.0", "200.0"}, {f.dgView.Rows(5).Cells(3).Value, f.dgView.Rows(5).Cells(9).Value, f.dgView.Rows(5).Cells(10).Value})
        f.dgView.CurrentCell = f.dgView.Rows(2).Cells(1)
        ' On a subtotal row the correction opens nothing.
        Assert.Empty(Dialogs.Run(Sub() f.tsbModify.PerformClick()))
        f.dgView.CurrentCell = f.dgView.Rows(3).Cells(1)
        ' On a waybill row it opens the correction window. Dialogs.Run records the window by its
        ' title and closes it with Cancel.
        Assert.Equal({"修改运单运费"}, Dialogs.Run(Sub() f.tsbModify.PerformClick(), DialogResult.Cancel))
        f.Close()
    End Sub

    <Fact>
    Public Sub FreightCorrectionIsCheckedAgainstThePaymentWayAndRecorded()
        AddDayYD()
        Dim f As New frmYFModify
        ' The waybill is named before Show, which loads it.
        f.m_YDNo = "T14000021"
        f.m_LNo = 1
        f.m_DZText = "T14线"
        f.Show()
        Assert.Equal({"100", "01"}, {f.txtYFYF.Text, f.cboYFWay.SelectedValue})
        ' Deducting from the collection needs the collection to cover the new freight.
        f.txtYFYF.Text = "600"
        f.cboYFWay.SelectedValue = "02"
        ' The collection of 500 does not cover the new freight of 600.
        Assert.Equal({"代收款金额太小,运费不能从中扣除,请选择其他付款方式!"}, Dialogs.Run(Sub() f.Button1.PerformClick()))
        f.txtYFYF.Text = "120"
        f.txtNote.Text = "改价"
        f.cboYFWay.SelectedValue = "031"
        ' Way 031 needs a collect amount as well.
        Assert.Equal({"请输入提付运费!"}, Dialogs.Run(Sub() f.Button1.PerformClick()))
        f.cboYFWay.SelectedValue = "01"
        Assert.Equal({"不能连接到数据库,请检查数据连接!"}, Offline(Sub() f.Button1.PerformClick()))
        Assert.Equal({"操作成功!"}, Dialogs.Run(Sub() f.Button1.PerformClick()))
        Assert.Equal(DialogResult.OK, f.DialogResult)
        f.Close()
        Assert.Equal(120, CSng(Value("select YFYF from dbo.YDT_YDFTable where YDNo='T14000021'")))
        Dim rec As DataRow = New DBClass().ExecuteSqlDt("select * from dbo.YDT_YFModifyRecord where YDNo='T14000021'").Rows(0)
        Assert.Equal({"100", "120", "01", "admin", "改价"}, {CStr(rec("oldYFYF")), CStr(rec("newYFYF")), CStr(rec("newYFWay")), CStr(rec("OPUserNo")), CStr(rec("YFNote"))})
        ' The day's route total loses the old freight and gains the new one.
        Assert.Equal(20, CSng(Value("select sumYFYFout from dbo.YDT_LineYFDay where LineName='T14线'")))

        ' A free-freight customer's waybill may go free within his limit.
        Exec("update dbo.YDT_YDFTable set tyUnitNo='T14G1' where YDNo='T14000023'")
        ' State 1 with PFJE 100: this customer's freight may go free up to 100.
        Exec("insert into dbo.YDT_Guests(sLtdNo,GuestNo,GuestName,state,PFJE) values('0001','T14G1','T14客户',1,100)")
        f = New frmYFModify With {.m_YDNo = "T14000023", .m_LNo = 1, .m_DZText = "T14线"}
        f.Show()
        f.cboYFWay.SelectedValue = "05"
        f.txtYFYF.Text = "150"
        ' Freight of 150 exceeds the 100.
        Assert.Equal({"本次运费金额超出了免费范围,请选择其他付款方式!"}, Dialogs.Run(Sub() f.Button1.PerformClick()))
        f.Close()
        ' A waybill that does not load cannot be saved.
        f = New frmYFModify With {.m_YDNo = "T14999999", .m_LNo = 1}
        ' Loading fails during Show with an error message, and saving stays disabled.
        Assert.Equal({"加载数据错误!"}, Dialogs.Run(Sub() f.Show()))
        Assert.False(f.Button1.Enabled)
        f.Close()
    End Sub

    <Fact>
    Public Sub TransshipmentSettlesTheBranchsCodFreightLessItsTransferFeeAllOrNothing()
        Exec("insert into dbo.YDT_hzGroups(sLtdNo,LtdNo,LtdName,LtdShortName) values('0001','T14B','T14B','T14乙')")
        ' Only rows of T14B marked IsZY 1 count. The row with IsZY 0 and the row of T14A do not.
        Exec("insert into dbo.YDT_DHTable(sLtdNo,YDNo,LNo,EndLtdNo,IsZY,DSYF,ZYF) values" & _
             "('0001','T14000031',1,'T14B',1,300,50),('0001','T14000032',1,'T14B',1,100,120),('0001','T14000033',1,'T14B',0,80,0),('0001','T14000034',1,'T14A',1,60,10)")
        Dim f As New frmDHZYYF
        f.Show()
        Assert.Equal({"请选择转运单位!"}, Dialogs.Run(Sub() f.btnSave.PerformClick()))
        f.cboEndLtd.SelectedValue = "T14B"
        Assert.Equal({"T14000031", "T14000032"}, Column(f.dgView, 0))
        ' DSYF less ZYF per row: 300 - 50 = 250 and 100 - 120 = -20.
        Assert.Equal({"250.0", "-20.0"}, Column(f.dgView, 10))
        ' 2 waybills, 300 + 100 = 400, 50 + 120 = 170, and a difference of 230.
        Assert.Equal({"2", "400.0", "170.0", "230.0"}, {f.txtPiaoshu.Text, f.txtDSYF.Text, f.txtZYF.Text, f.txtCE.Text})
        ' Settled meanwhile elsewhere: nothing of this settlement is kept.
        Exec("update dbo.YDT_DHTable set IsZYJS=1 where YDNo='T14000032'")
        Assert.Equal({"保存失败!运单T14000032已结算"}, Dialogs.Run(Sub() f.btnSave.PerformClick()))
        ' The first waybill stays unsettled after the failed save.
        Assert.Equal(0, CInt(Value("select IsZYJS from dbo.YDT_DHTable where YDNo='T14000031'")))
        ' A new search drops the waybill settled elsewhere, leaving 250.
        f.btnSearch.PerformClick()
        Assert.Equal({"保存成功!结算差额250.0"}, Dialogs.Run(Sub() f.btnSave.PerformClick()))
        Assert.Empty(Column(f.dgView, 0))
        f.Close()
        ' The other partner's waybill is untouched.
        Assert.Equal({"1", "0"}, {CStr(Value("select IsZYJS from dbo.YDT_DHTable where YDNo='T14000031'")), CStr(Value("select IsZYJS from dbo.YDT_DHTable where YDNo='T14000034'"))})
    End Sub

    <Fact>
    Public Sub ReturnedGoodsCodFreightSettlesTheTickedWaybills()
        ' Only HWState 2 with a nonzero DSYF is listed, as the grid check shows: the HWState 1 row
        ' and the zero-DSYF row are left out.
        Exec("insert into dbo.YDT_YDFTable(sLtdNo,YDNo,LNo,HWState,DSYF,DSFType) values" & _
             "('0001','T14000041',1,2,30,1),('0001','T14000042',1,2,20,0),('0001','T14000043',1,1,40,0),('0001','T14000044',1,2,0,0)")
        Dim f As New frmYDFFHYF
        f.Show()
        ' Only this test's waybills stay ticked (the database is shared); 42 is unticked by hand.
        For Each r As DataGridViewRow In f.dgView.Rows
            If CStr(r.Cells(1).Value) <> "T14000041" Then
                r.Cells(0).Value = False
                ' After the value change, the cell is made current and put through an edit; the
                ' totals below then count only the ticked row.
                f.dgView.CurrentCell = r.Cells(0)
                f.dgView.BeginEdit(False)
                f.dgView.EndEdit()
            End If
        Next
        Assert.Equal({"T14000041", "T14000042"}, Column(f.dgView, 1).Where(Function(s) s.StartsWith("T14")).ToArray)
        ' 1 waybill and its 30.0.
        Assert.Equal({"1", "30.0"}, {f.txtPiaoshu.Text, f.txtDSYF.Text})
        Assert.Equal({"结算成功!"}, Dialogs.Run(Sub() f.btnSave.PerformClick()))
        Assert.Equal({"T14000042"}, Column(f.dgView, 1).Where(Function(s) s.StartsWith("T14")).ToArray)
        f.Close()
        Assert.Equal({"1", "0"}, {CStr(Value("select HKFState from dbo.YDT_YDFTable where YDNo='T14000041'")), CStr(Value("select HKFState from dbo.YDT_YDFTable where YDNo='T14000042'"))})
        ' Settling stamps today's date on the waybill.
        Assert.Equal(Today, CDate(Value("select HKFFDate from dbo.YDT_YDFTable where YDNo='T14000041'")).Date)
    End Sub

End Class
