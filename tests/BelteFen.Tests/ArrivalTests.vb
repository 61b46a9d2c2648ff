''' <summary>
''' Arrivals, part 1 (ucDHManage): network sign-in, manual entry, pickup and network distribution.
''' Each test works on its own partner number and removes its rows at the end.
''' </summary>
Public Class ArrivalTests
    Implements IDisposable

    ''' <summary>
    ''' The partner number is "A" plus the last eight digits of the clock's tick count, zero-padded.
    ''' For example, ticks ending in …56789012 give "A56789012". Every row the tests write carries
    ''' it, as a partner number or as a waybill or manifest prefix, so Dispose can find those rows
    ''' again.
    ''' </summary>
    Private ReadOnly m_Ltd As String = "A" & (DateTime.Now.Ticks Mod 100000000).ToString("00000000")
    Private ReadOnly m_Db As New DBClass

    Public Sub New()
        ' The login must succeed before anything is written; a False result fails the test class's
        ' construction.
        Assert.True(frmLogin.Login("admin", "admin"))
        ' Registers the fresh number as a partner under sLtdNo '0001'. The tests then pick it by
        ' SelectedValue in the forms' partner combo boxes.
        m_Db.ExecuteSql("Insert Into dbo.YDT_hzGroups(sLtdNo,LtdNo,LtdShortName) values('0001','" & m_Ltd & "','测试" & m_Ltd & "')")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Rows are removed by partner number, by waybill prefix, or for manifests by '%{0}%'.
        ' Manifest numbers hold the partner either first ("A…-0001-000001") or in the middle
        ' ("0001-A…-000001").
        For Each sql As String In {"Delete From dbo.YDT_hzGroups Where LtdNo='{0}'", _
                                   "Delete From dbo.YDT_YDFTable Where YDNo Like '{0}%'", _
                                   "Delete From dbo.YDT_DHTable Where YDNo Like '{0}%'", _
                                   "Delete From dbo.YDT_HKQSDTable Where YDNo Like '{0}%'", _
                                   "Delete From dbo.YDT_DHZDTable Where ZcdNo Like '%{0}%'", _
                                   "Delete From dbo.YDT_FCTable Where ZcdNo Like '%{0}%'", _
                                   "Delete From dbo.YDT_Group_Lines Where LtdNo='{0}'", _
                                   "Delete From dbo.YDT_hzGroupDay Where LtdNo='{0}'", _
                                   "Delete From dbo.YDT_hzGroups_Month Where LtdNo='{0}'"}
            m_Db.ExecuteSql(String.Format(sql, m_Ltd))
        Next
    End Sub

    ''' <summary>
    ''' Writes a sent waybill owned by sLtdNo and headed to endLtdNo. Its AttachID is the number
    ''' plus "H", and it has 3 pieces, payment way '03' and YFYF fixed at 5. isZD, TFYF and
    ''' DaishouHK vary per test.
    ''' </summary>
    Private Sub AddWaybill(ByVal sLtdNo As String, ByVal no As String, ByVal endLtdNo As String, ByVal isZD As Integer, ByVal tfyf As Single, ByVal dshk As Single)
        m_Db.ExecuteSql(String.Format("Insert Into dbo.YDT_YDFTable(sLtdNo,YDNo,LNo,AttachID,SourceLtdNo,EndLtdNo,DZText,tyUnitName,shUnitName,GoodsName,Jianshu,YFWay,TFYF,YFYF,DaishouHK,IsZD,outNo)" & _
            " values('{0}','{1}',0,'{1}H','{0}','{2}','北京','张三','李四','电器',3,'03',{3},5,{4},{5},'')", sLtdNo, no, endLtdNo, tfyf, dshk, isZD))
    End Sub

    ''' <summary>Makes this partner's next arrival manifest in frmDHZcdNew, opened by the screen's button.</summary>
    Private Sub NewArrivalManifest(ByVal btnNewZcd As Button)
        ' The button opens frmDHZcdNew modally, and fill fills and saves it inside that dialog's
        ' own loop. Contains is used because the save message need not be the only text shown.
        Assert.Contains("保存成功!", Dialogs.Run(Sub() btnNewZcd.PerformClick(), fill:= _
                                                 Sub(d)
                                                     Dim z As frmDHZcdNew = CType(d, frmDHZcdNew)
                                                     z.cboSourceLtd.SelectedValue = m_Ltd
                                                     z.txtTruck.Text = "京A12345"
                                                     z.btnSave.PerformClick()
                                                 End Sub))
    End Sub

    <Fact>
    Public Sub NetworkSignInCopiesTheTickedWaybillsOntoANewArrivalManifest()
        ' Of the four waybills, 01 and 02 end at '0001' with IsZD 1. 03 has IsZD 0 and 04 ends at
        ' '0009'. The grid check below shows that only the first two are offered for sign-in.
        AddWaybill(m_Ltd, m_Ltd & "01", "0001", 1, 12, 100)
        AddWaybill(m_Ltd, m_Ltd & "02", "0001", 1, 8, 0)
        AddWaybill(m_Ltd, m_Ltd & "03", "0001", 0, 8, 0)
        AddWaybill(m_Ltd, m_Ltd & "04", "0009", 1, 8, 0)
        Using f As New frmGetYD
            f.Show()
            NewArrivalManifest(f.btnNewZcd)
            ' This is the first manifest from this new partner to '0001', so its sequence is
            ' 000001.
            Dim zcdNo As String = m_Ltd & "-0001-000001"
            Assert.Equal(zcdNo, f.cboZcdNo.SelectedValue)
            Assert.Equal({m_Ltd & "01", m_Ltd & "02"}, Column(f.dgView, 1))
            f.dgView.CurrentCell = f.dgView.Rows(0).Cells(1)
            ' The tick values are written straight into the check-box cells of both rows.
            f.dgView.Rows(0).Cells(0).Value = True
            f.dgView.Rows(1).Cells(0).Value = True
            Assert.Equal({"签收成功!"}, Dialogs.Run(Sub() f.btnSave.PerformClick()))
            ' Signed-in waybills leave the list, so after the save it is empty.
            Assert.Equal(New String() {}, Column(f.dgView, 1))
            ' The copies are found by the manifest number in InNo. Ordering by YDNo puts waybill
            ' 01 (TFYF 12, DaishouHK 100) in row 0.
            Dim dt As DataTable = m_Db.ExecuteSqlDt("Select YDNo,SourceLtdNo,TFYF,DaishouHK,IsDown From dbo.YDT_DHTable Where sLtdNo='0001' And InNo='" & zcdNo & "' Order By YDNo")
            Assert.Equal(2, dt.Rows.Count)
            Assert.Equal(m_Ltd, dt.Rows(0)("SourceLtdNo"))
            Assert.Equal(12.0F, CSng(dt.Rows(0)("TFYF")))
            Assert.Equal(100.0F, CSng(dt.Rows(0)("DaishouHK")))
            Assert.Equal(1, CInt(dt.Rows(1)("IsDown")))
            ' A second save with nothing ticked only shows the selection warning.
            Assert.Equal({"请选择要签收的运单!"}, Dialogs.Run(Sub() f.btnSave.PerformClick()))
        End Using
    End Sub

    <Fact>
    Public Sub ManualEntryPutsATypedWaybillOnTheManifest()
        Using f As New frmGetYDMen
            f.Show()
            NewArrivalManifest(f.btnNewZcd)
            Dim zcdNo As String = m_Ltd & "-0001-000001"
            Assert.Equal(zcdNo, f.cboZcdNo.SelectedValue)
            ' Saving before a waybill number is typed stops at the warning.
            Assert.Equal({"请输入运单号!"}, Dialogs.Run(Sub() f.btnSave.PerformClick()))
            f.txtYDNo.Text = m_Ltd & "11"
            f.txtShUnitName.Text = "李四"
            f.txtJianshu.Text = "2"
            f.cboYFWay.SelectedValue = "03"
            f.txtTFYF.Text = "15"
            f.txtDSHK.Text = "200"
            Assert.Equal({"保存成功!"}, Dialogs.Run(Sub() f.btnSave.PerformClick()))
            Assert.Equal("", f.txtYDNo.Text)
            Assert.Equal({m_Ltd & "11"}, Column(f.dgView, 0))
            Dim dt As DataTable = m_Db.ExecuteSqlDt("Select * From dbo.YDT_DHTable Where sLtdNo='0001' And YDNo='" & m_Ltd & "11'")
            Assert.Equal(zcdNo, dt.Rows(0)("InNo"))
            Assert.Equal(m_Ltd, dt.Rows(0)("SourceLtdNo"))
            ' Payment way '03' chosen in the combo box shows up as YFWay0 = 1 in the arrival row.
            Assert.Equal(1, CInt(dt.Rows(0)("YFWay0")))
            Assert.Equal(15.0F, CSng(dt.Rows(0)("TFYF")))
            Assert.Equal(200.0F, CSng(dt.Rows(0)("DaishouHK")))

            ' The same number is typed again with another payment way. The save must fail with a
            ' single message that starts with the failure text.
            f.txtYDNo.Text = m_Ltd & "11"
            f.cboYFWay.SelectedValue = "01"
            Dim shown As List(Of String) = Dialogs.Run(Sub() f.btnSave.PerformClick())
            Assert.StartsWith("保存失败!", shown.Single())
        End Using
    End Sub

    <Fact>
    Public Sub PickupCollectsAndMarksTheWaybillAndRefusesAnUnknownNumber()
        Dim no As String = m_Ltd & "31"
        ' The source partner's waybill and its arrival row at '0001' share the number. The arrival
        ' row has TFYF 12, DSYF 3 and DaishouHK 100, and InNo 'x' stands for an arbitrary
        ' manifest.
        AddWaybill(m_Ltd, no, "0001", 1, 12, 100)
        m_Db.ExecuteSql("Insert Into dbo.YDT_DHTable(sLtdNo,YDNo,LNo,InNo,AttachID,SourceLtdNo,EndLtdNo,shUnitName,Jianshu,YFWay,TFYF,DSYF,DaishouHK)" & _
                        " values('0001','" & no & "',0,'x','" & no & "H','" & m_Ltd & "','0001','李四',3,'03',12,3,100)")
        Using f As New frmTihuo
            f.Show()
            f.txtNo.Text = m_Ltd & "99"
            ' An unknown number finds nothing, and OK before any successful search only warns.
            Assert.Equal({"没有找到该运单!"}, Dialogs.Run(Sub() f.btnSearch.PerformClick()))
            Assert.Equal({"请先查询要提货的运单!"}, Dialogs.Run(Sub() f.btnOK.PerformClick()))
            ' The search is run by the attach number (waybill number plus "H") and shows no
            ' message.
            f.txtNo.Text = no & "H"
            Assert.Equal(New String() {}, Dialogs.Run(Sub() f.btnSearch.PerformClick()))
            Assert.Equal({no}, Column(f.dgView, 0))
            ' The total 115.0 equals TFYF 12 + DSYF 3 + DaishouHK 100 of the arrival row.
            Assert.Equal("115.0", f.txtHJ.Text)
            ' OK first asks for confirmation with the total, and is answered OK, then reports
            ' success.
            Assert.Equal({"应收合计:115.0元,确认提货吗?", "提货成功!"}, Dialogs.Run(Sub() f.btnOK.PerformClick()))
            Assert.Equal(0, f.dgView.Rows.Count)
            ' A collected waybill is no longer found by the same search.
            Assert.Equal({"没有找到该运单!"}, Dialogs.Run(Sub() f.btnSearch.PerformClick()))
        End Using
        ' Pickup marks the arrival row as delivered (HWState) and paid (HKState), with today's
        ' date.
        Dim dh As DataRow = m_Db.ExecuteSqlDt("Select HWState,HKState,THDate From dbo.YDT_DHTable Where sLtdNo='0001' And YDNo='" & no & "'").Rows(0)
        Assert.Equal(1, CInt(dh("HWState")))
        Assert.Equal(1, CInt(dh("HKState")))
        Assert.Equal(Today, CDate(dh("THDate")).Date)
        ' The source partner's waybill is marked too, and it records DSYF 3 and the collected
        ' amount 100 as ss values.
        Dim yd As DataRow = m_Db.ExecuteSqlDt("Select HKState,ssDSYF,ssDaishouHK,HWState From dbo.YDT_YDFTable Where sLtdNo='" & m_Ltd & "' And YDNo='" & no & "'").Rows(0)
        Assert.Equal(1, CInt(yd("HKState")))
        Assert.Equal(1, CInt(yd("HWState")))
        Assert.Equal(3.0F, CSng(yd("ssDSYF")))
        Assert.Equal(100.0F, CSng(yd("ssDaishouHK")))
        ' One unpassed row for this waybill is expected in YDT_HKQSDTable.
        Assert.Equal(1, m_Db.ExecuteCount("Select Count(*) From dbo.YDT_HKQSDTable Where sLtdNo='" & m_Ltd & "' And YDNo='" & no & "' And IsPass=0"))
    End Sub

    <Fact>
    Public Sub DistributionMakesAManifestAndAppendsTwoWaybillsWithDayAndMonthStatistics()
        ' Here '0001' owns both waybills and sends them to the test partner with IsZD 0. TFYF is
        ' 12 and 8, and DaishouHK is 100 and 0.
        AddWaybill("0001", m_Ltd & "21", m_Ltd, 0, 12, 100)
        AddWaybill("0001", m_Ltd & "22", m_Ltd, 0, 8, 0)
        ' The manifest number is sender '0001', destination partner, then sequence 000001.
        Dim zcdNo As String = "0001-" & m_Ltd & "-000001"
        Using f As New frmYDNetOut
            f.Show()
            ' New without a destination only warns.
            Assert.Equal({"请选择到达单位!"}, Dialogs.Run(Sub() f.btnNew.PerformClick()))
            f.cboEndLtd.SelectedValue = m_Ltd
            f.txtTruck.Text = "京B54321"
            Assert.Equal({"保存成功!"}, Dialogs.Run(Sub() f.btnNew.PerformClick()))
            Dim row As Integer = Column(f.dgView, 0).IndexOf(zcdNo)
            ' The append dialog is opened directly with the new manifest's number, state 1 and the
            ' time shown in grid column 2.
            Using a As New frmZDAppendYD With {.mZcdNo = zcdNo, .mState = 1, .mFCTime = f.dgView.Rows(row).Cells(2).Value.ToString}
                a.Show()
                a.tsbSellect.PerformClick()
                ' With the connection string pointed at a closed port, OK reports the connection
                ' failure. The next dialog still lists both waybills, so this attempt appended
                ' nothing.
                Assert.Equal({"不能连接到数据库,请检查数据连接!"}, Offline(Sub() a.btnOK.PerformClick()))
            End Using
            f.dgView.CurrentCell = f.dgView.Rows(row).Cells(0)
            ' This time btnAppend opens the dialog modally, and fill selects all rows and confirms
            ' inside it.
            Dim shown = Dialogs.Run(Sub() f.btnAppend.PerformClick(), fill:= _
                                    Sub(d)
                                        Dim a As frmZDAppendYD = CType(d, frmZDAppendYD)
                                        Assert.Equal(2, a.dgView.Rows.Count)
                                        a.tsbSellect.PerformClick()
                                        a.btnOK.PerformClick()
                                    End Sub)
            Assert.Contains("保存成功!", shown)
            ' The manifest's row is looked up again instead of reusing the earlier index.
            row = Column(f.dgView, 0).IndexOf(zcdNo)
            Assert.Equal("2", f.dgView.Rows(row).Cells(5).Value.ToString)
            ' Column 5 counts the waybills (2) and column 8 sums their TFYF: 12 + 8 = 20.
            Assert.Equal("20", f.dgView.Rows(row).Cells(8).Value.ToString)
        End Using
        ' Both waybills now carry IsZD 1 and the manifest number in outNo.
        Assert.Equal(2, m_Db.ExecuteCount("Select Count(*) From dbo.YDT_YDFTable Where sLtdNo='0001' And IsZD=1 And outNo='" & zcdNo & "'"))
        ' The day statistics hold 2 waybills, TFYF 20, and 100 for the collected amount (100 + 0),
        ' dated today.
        Dim day As DataRow = m_Db.ExecuteSqlDt("Select sumPSout,sumTFYFout,DSKJEout,AddedDate From dbo.YDT_hzGroupDay Where sLtdNo='0001' And LtdNo='" & m_Ltd & "'").Rows(0)
        Assert.Equal(2, CInt(day("sumPSout")))
        Assert.Equal(20.0F, CSng(day("sumTFYFout")))
        Assert.Equal(100.0F, CSng(day("DSKJEout")))
        Assert.Equal(Today, CDate(day("AddedDate")))
        ' The month row for this year and month holds the same count and the 100 in DSKYSYE.
        Dim month As DataRow = m_Db.ExecuteSqlDt("Select CYear,CMonth,sumPSout,DSKYSYE From dbo.YDT_hzGroups_Month Where sLtdNo='0001' And LtdNo='" & m_Ltd & "'").Rows(0)
        Assert.Equal(Today.Year, CInt(month("CYear")))
        Assert.Equal(Today.Month, CInt(month("CMonth")))
        Assert.Equal(2, CInt(month("sumPSout")))
        Assert.Equal(100.0F, CSng(month("DSKYSYE")))
    End Sub

End Class
