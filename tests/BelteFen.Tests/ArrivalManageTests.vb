''' <summary>
''' Arrivals, part 2: arrivals management, stock, transshipment details, pickup records and transfer
''' collections. Each test logs in to a branch of its own (with one partner) and removes it at the end.
''' </summary>
Public Class ArrivalManageTests
    Implements IDisposable

    ''' <summary>
    ''' A per-instance branch number: "M" plus the last eight digits of the clock ticks,
    ''' zero-padded, so a tick count ending in 1234567 gives "M01234567". Every row the test inserts
    ''' carries it, and Dispose deletes by it.
    ''' </summary>
    Private ReadOnly m_Ltd As String = "M" & (DateTime.Now.Ticks Mod 100000000).ToString("00000000")
    Private ReadOnly m_Partner As String
    Private ReadOnly m_Db As New DBClass
    ''' <summary>
    ''' A date ten days back as yyyy-MM-dd. Rows stamped with it stay out of the screens' default
    ''' date range until a test moves a start date back ten days.
    ''' </summary>
    Private ReadOnly m_Old As String = Today.AddDays(-10).ToString("yyyy-MM-dd")

    ''' <summary>
    ''' The seed rows go in before the login is asserted: a branch, a user whose number and password
    ''' ("pw") are the branch number and "pw", and one partner row. The partner number reuses the
    ''' branch digits with "P", e.g. "P01234567".
    ''' </summary>
    Public Sub New()
        m_Partner = "P" & m_Ltd.Substring(1)
        m_Db.ExecuteSql("Insert Into dbo.YDT_LtdGroups(LtdNo,LtdName,LtdShortName,City) values('" & m_Ltd & "','测试','测试','本城')")
        m_Db.ExecuteSql("Insert Into dbo.YDT_Users(UserNo,UserName,UPassword,LtdNo,UType) values('" & m_Ltd & "','经办','pw','" & m_Ltd & "',0)")
        m_Db.ExecuteSql("Insert Into dbo.YDT_hzGroups(sLtdNo,LtdNo,LtdShortName) values('" & m_Ltd & "','" & m_Partner & "','伙伴')")
        Assert.True(frmLogin.Login(m_Ltd, "pw"))
    End Sub

    ''' <summary>
    ''' xUnit calls this after each test on that test's own instance. It deletes the branch's rows
    ''' from the four tables keyed by sLtdNo, then the user and the branch, and finally logs back in
    ''' as admin for the next test.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each t As String In {"YDT_DHTable", "YDT_DHZDTable", "YDT_ZYHKHTable", "YDT_hzGroups"}
            m_Db.ExecuteSql("Delete From dbo." & t & " Where sLtdNo='" & m_Ltd & "'")
        Next
        m_Db.ExecuteSql("Delete From dbo.YDT_Users Where UserNo='" & m_Ltd & "'")
        m_Db.ExecuteSql("Delete From dbo.YDT_LtdGroups Where LtdNo='" & m_Ltd & "'")
        frmLogin.Login("admin", "admin")
    End Sub

    ''' <summary>
    ''' Inserts one arrival waybill with fixed defaults: LNo 0, attach number = waybill number +
    ''' "H", 2 pieces, YFWay '03'. cols and values must each start with a comma and list the same
    ''' columns in the same order, e.g. ",TFYF,DSYF" with ",12,3".
    ''' </summary>
    Private Sub AddDH(ByVal no As String, ByVal inNo As String, ByVal cols As String, ByVal values As String)
        m_Db.ExecuteSql("Insert Into dbo.YDT_DHTable(sLtdNo,YDNo,LNo,InNo,AttachID,DZText,shUnitName,Jianshu,YFWay" & cols & ")" & _
                        " values('" & m_Ltd & "','" & no & "',0,'" & inNo & "','" & no & "H','远城','李四',2,'03'" & values & ")")
    End Sub

    ''' <summary>
    ''' Inserts a manifest from the partner, with its Qstime used as the arrival date the manage
    ''' screen filters on.
    ''' </summary>
    Private Sub AddZcd(ByVal zcdNo As String, ByVal qsTime As String)
        m_Db.ExecuteSql("Insert Into dbo.YDT_DHZDTable(sLtdNo,ZcdNo,SendLtdNo,TruckNo,Qstime) values('" & m_Ltd & "','" & zcdNo & "','" & m_Partner & "','京A1','" & qsTime & "')")
    End Sub

    <Fact>
    Public Sub PanelButtonBringsItsOpenScreenToTheFront()
        ' Reuses the main window if a previous test left it visible; otherwise it creates and
        ' shows a new one, so the panel always has an MDI parent.
        If fMain Is Nothing OrElse Not fMain.Visible Then
            fMain = New frmMain
            Dialogs.Run(Sub() fMain.Show())
        End If
        Dim panel As New ucDHManage
        Try
            Dialogs.Run(Sub()
                            fMain.ShowPanel(panel)
                            panel.btnDHSearch.PerformClick()
                        End Sub)
            Dim screen As Form = fMain.ActiveMdiChild
            Assert.Equal("到达货管理", screen.Text)
            ' Activating the panel's own form takes the manage screen out of the active slot. The
            ' second click must then bring that same screen back, and Single checks that no second
            ' copy was opened.
            panel.FindForm().Activate()
            Assert.NotSame(screen, fMain.ActiveMdiChild)
            Dialogs.Run(Sub() panel.btnDHSearch.PerformClick())
            Assert.Same(screen, fMain.ActiveMdiChild)
            Assert.Single(fMain.MdiChildren.OfType(Of frmDHManage))
        Finally
            ' Closing every MDI child here keeps screens opened by this test from staying in
            ' fMain, since a later test may reuse that window.
            For Each f As Form In fMain.MdiChildren
                f.Close()
            Next
        End Try
    End Sub

    <Fact>
    Public Sub ManageListsManifestsByArrivalDateWithTheirWaybillsAndAddsANewManifest()
        ' Only manifest A is dated today. B is ten days old, so the default list shows A alone,
        ' along with A's waybill 01.
        AddZcd(m_Ltd & "-A", Today.ToString("yyyy-MM-dd"))
        AddZcd(m_Ltd & "-B", m_Old)
        AddDH(m_Ltd & "01", m_Ltd & "-A", "", "")
        AddDH(m_Ltd & "02", m_Ltd & "-B", "", "")
        Using f As New frmDHManage
            f.Show()
            Assert.Equal({m_Ltd & "-A"}, Column(f.dgZcd, 0))
            Assert.Equal("伙伴", f.dgZcd.Rows(0).Cells(1).Value)
            Assert.Equal({m_Ltd & "01"}, Column(f.dgView, 0))
            Dim shown = Dialogs.Run(Sub() f.tsbNewZcd.PerformClick(), DialogResult.Yes, fill:= _
                            Sub(d)
                                Dim z As frmDHZcdNew = CType(d, frmDHZcdNew)
                                z.cboSourceLtd.SelectedValue = m_Partner
                                z.txtTruck.Text = "京A12345"
                                z.btnSave.PerformClick()
                            End Sub)
            Assert.Equal({"保存成功!"}, shown)
            ' A new manifest is numbered partner-branch-sequence: with branch M01234567 it is
            ' "P01234567-M01234567-000001", listed after A.
            Assert.Equal({m_Ltd & "-A", m_Partner & "-" & m_Ltd & "-000001"}, Column(f.dgZcd, 0))
            ' Moving the start date back ten days brings in B, which makes 3 rows. Row 0 is B, as
            ' selecting it shows its waybill 02.
            f.dtptime11.Value = Today.AddDays(-10)
            f.btnSearch.PerformClick()
            Assert.Equal(3, f.dgZcd.Rows.Count)
            f.dgZcd.CurrentCell = f.dgZcd.Rows(0).Cells(0)
            Assert.Equal({m_Ltd & "02"}, Column(f.dgView, 0))
        End Using
    End Sub

    <Fact>
    Public Sub ChangeAddressSavesTheNewFreightAndCollectFreightOfTheSelectedWaybill()
        AddZcd(m_Ltd & "-A", Today.ToString("yyyy-MM-dd"))
        ' The waybill starts with freight 12, collect freight 3 and HWState 2. The change below
        ' must reset HWState and set YdState.
        AddDH(m_Ltd & "01", m_Ltd & "-A", ",TFYF,DSYF,HWState", ",12,3,2")
        Dim sql As String = "Select TFYF,DSYF,YdState,HWState From dbo.YDT_DHTable Where sLtdNo='" & m_Ltd & "'"
        Dim seen As String = ""
        Using f As New frmDHManage
            f.Show()
            Dim change = Function(newYF As String, newDSYF As String) Dialogs.Run(Sub() f.tsbChangeAddr.PerformClick(), DialogResult.Yes, fill:= _
                            Sub(d)
                                Dim c As frmDHChangeAddr = CType(d, frmDHChangeAddr)
                                ' Captures what the dialog prefills: the attach number, the old
                                ' city (DZText "远城"), the new city (the branch's City "本城") and
                                ' the old freight 12, checked at the next assertions.
                                seen = String.Join("/", {c.txtAttachID.Text, c.txtOldCity.Text, c.txtNewCity.Text, c.txtOldYF.Text})
                                c.txtNewYF.Text = newYF
                                c.txtNewDSYF.Text = newDSYF
                                c.Button1.PerformClick()
                            End Sub)
            ' Two messages are expected: the confirmation, then the success notice, in that order.
            Assert.Equal({"确实要更改吗?", "修改成功!"}, change("30", "6"))
            Assert.Equal(m_Ltd & "01H/远城/本城/12", seen)
            Dim r As DataRow = m_Db.ExecuteSqlDt(sql).Rows(0)
            Assert.Equal({30.0F, 6.0F}, {CSng(r("TFYF")), CSng(r("DSYF"))})
            Assert.Equal({1, 0}, {CInt(r("YdState")), CInt(r("HWState"))})
            Assert.Equal("30", f.dgView.Rows(0).Cells(9).Value)
            ' No new freight keeps the stored one and saves only the collect freight.
            change("0", "2")
            r = m_Db.ExecuteSqlDt(sql).Rows(0)
            Assert.Equal({30.0F, 2.0F}, {CSng(r("TFYF")), CSng(r("DSYF"))})
            ' With the end date moved to yesterday, the list holds no waybill, so the change
            ' button can only report that none is selected.
            f.dtptime12.Value = Today.AddDays(-1)
            f.btnSearch.PerformClick()
            Assert.Equal({"请选择要修改的运单!"}, Dialogs.Run(Sub() f.tsbChangeAddr.PerformClick(), DialogResult.Yes))
        End Using
    End Sub

    <Fact>
    Public Sub StockListsWaybillsNotPickedUpNorSentOnWithTotals()
        ' Only 01 and 02 count as stock: 03 is picked up (HWState 1) and 04 was sent on (IsZY 1).
        ' The totals are 2 waybills, 2+2=4 pieces, freight 12+8=20.0, collect freight 3+0=3.0 and
        ' collection 100+1000.5=1,100.5.
        AddDH(m_Ltd & "01", "x", ",TFYF,DSYF,DaishouHK", ",12,3,100")
        AddDH(m_Ltd & "02", "x", ",TFYF,DSYF,DaishouHK", ",8,0,1000.5")
        AddDH(m_Ltd & "03", "x", ",TFYF,HWState", ",5,1")
        AddDH(m_Ltd & "04", "x", ",TFYF,IsZY", ",5,1")
        Using f As New frmDHKCView
            f.Show()
            Assert.Equal({m_Ltd & "01", m_Ltd & "02"}, Column(f.dgView, 0))
            Assert.Equal({"2", "4", "20.0", "3.0", "1,100.5"}, {f.txtPiaoshu.Text, f.txtJianshu.Text, f.txtTFYF.Text, f.txtDSYF.Text, f.txtDSHK.Text})
            ' Marking 01 as picked up must drop it on refresh. The freight total then falls to
            ' 02's 8.0 alone.
            m_Db.ExecuteSql("Update dbo.YDT_DHTable Set HWState=1 Where sLtdNo='" & m_Ltd & "' And YDNo='" & m_Ltd & "01'")
            f.tsbRefresh.PerformClick()
            Assert.Equal({m_Ltd & "02"}, Column(f.dgView, 0))
            Assert.Equal("8.0", f.txtTFYF.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TransferDetailsListWaybillsSentOnByArrivalDateAndPartner()
        ' A second partner, so the grid can show partner names per waybill and the partner filter
        ' has something to exclude.
        m_Db.ExecuteSql("Insert Into dbo.YDT_hzGroups(sLtdNo,LtdNo,LtdShortName) values('" & m_Ltd & "','Q" & m_Ltd & "','别家')")
        ' Of the four waybills, 04 is never sent on (no IsZY), 03 carries the old date, and 02
        ' belongs to the other partner and is already collected (HKState 1). The default search
        ' should therefore list only 01 and 02.
        AddDH(m_Ltd & "01", "x", ",IsZY,EndLtdNo", ",1,'" & m_Partner & "'")
        AddDH(m_Ltd & "02", "x", ",IsZY,EndLtdNo,HKState", ",1,'Q" & m_Ltd & "',1")
        AddDH(m_Ltd & "03", "x", ",IsZY,EndLtdNo,AddedDate", ",1,'" & m_Partner & "','" & m_Old & "'")
        AddDH(m_Ltd & "04", "x", ",EndLtdNo", ",'" & m_Partner & "'")
        Using f As New frmDHZYManage
            f.Show()
            f.btnSearch.PerformClick()
            Assert.Equal({m_Ltd & "01", m_Ltd & "02"}, Column(f.dgView, 0))
            Assert.Equal({"伙伴", "别家"}, Column(f.dgView, 4))
            Assert.Equal({"未回款", "已回款"}, Column(f.dgView, 13))
            f.cboEndLtd.SelectedValue = m_Partner
            f.dtptime11.Value = Today.AddDays(-10)
            f.btnSearch.PerformClick()
            ' Filtering on the partner drops 02, and the wider date range adds 03, which is listed
            ' ahead of 01.
            Assert.Equal({m_Ltd & "03", m_Ltd & "01"}, Column(f.dgView, 0))
        End Using
    End Sub

    <Fact>
    Public Sub PickupRecordsFindPickedUpWaybillsByPickupDateAndNumber()
        Dim now As String = Today.ToString("yyyy-MM-dd") & " 10:00"
        AddDH(m_Ltd & "01", "x", ",HWState,THDate", ",1,'" & now & "'")
        AddDH(m_Ltd & "02", "x", ",HWState,THDate", ",1,'" & now & "'")
        AddDH(m_Ltd & "03", "x", ",HWState,THDate", ",1,'" & m_Old & "'")
        AddDH(m_Ltd & "04", "x", "", "")
        Using f As New frmTHSearch2
            f.Show()
            f.btnSearch.PerformClick()
            Assert.Equal({m_Ltd & "01", m_Ltd & "02"}, Column(f.dgView, 0))
            ' Column 3 holds only the date part of THDate, with the 10:00 time gone.
            Assert.Equal(Today.ToString("yyyy-MM-dd"), f.dgView.Rows(0).Cells(3).Value)
            ' Searching by an attach number ("…02H") finds its waybill. 04 was never picked up, so
            ' searching for it brings up the no-record message instead.
            f.txtNo.Text = m_Ltd & "02H"
            f.btnSearch.PerformClick()
            Assert.Equal({m_Ltd & "02"}, Column(f.dgView, 0))
            f.txtNo.Text = m_Ltd & "04"
            Assert.Equal({"没有符合条件的提货记录!"}, Dialogs.Run(Sub() f.btnSearch.PerformClick(), DialogResult.Yes))
        End Using
    End Sub

    <Fact>
    Public Sub TransferCollectionSavesFromPickedWaybillsMarksThemAndIsListed()
        AddDH(m_Ltd & "01", "x", ",IsZY,EndLtdNo,DaishouHK,DSYF,TFYF", ",1,'" & m_Partner & "',100,5,20")
        AddDH(m_Ltd & "02", "x", ",IsZY,EndLtdNo,DaishouHK,DSYF,TFYF", ",1,'" & m_Partner & "',50,0,10")
        AddDH(m_Ltd & "03", "x", ",IsZY,EndLtdNo,HKState,HKUPNo", ",1,'" & m_Partner & "',1,'old'")
        ' The expected collection number is the branch number, today as yyMMdd, then sequence 001.
        Dim hkNo As String = m_Ltd & Format(Today, "yyMMdd") & "001"
        ' Each time the pick dialog opens, it takes the next list of row indices and clicks OK on
        ' each. The expected messages show one pick hitting the already-settled waybill 03 and the
        ' last pick repeating a waybill already added.
        Dim picks As New Queue(Of Integer())({New Integer() {2, 0}, New Integer() {1}, New Integer() {0}})
        Dim seen As String = ""
        Dim totals As String = ""
        Using f As New frmDHZYSKManage
            f.Show()
            Dim shown = Dialogs.Run(Sub() f.tsbNewZcd.PerformClick(), DialogResult.Yes, fill:= _
                            Sub(d)
                                If TypeOf d Is frmDHZYHKAddDialog Then
                                    Dim p As frmDHZYHKAddDialog = CType(d, frmDHZYHKAddDialog)
                                    For Each i As Integer In picks.Dequeue()
                                        p.dgView.CurrentCell = p.dgView.Rows(i).Cells(0)
                                        p.btnok.PerformClick()
                                    Next
                                    Exit Sub
                                End If
                                Dim a As frmDHZYHKAdd = CType(d, frmDHZYHKAdd)
                                seen = a.txtHKNo.Text & "/" & a.txtEDName.Text
                                ' Adding and saving before a partner is chosen produce the first
                                ' two expected messages. The three adds that follow consume the
                                ' three queued pick lists.
                                a.btnAdd.PerformClick()
                                a.btnSave.PerformClick()
                                a.cboEndLtd.SelectedValue = m_Partner
                                For i As Integer = 1 To 3
                                    a.btnAdd.PerformClick()
                                Next
                                totals = String.Join("/", {a.txtPiaoshu.Text, a.txtDSHK.Text, a.txtDSYF.Text, a.txtHFJE.Text, a.txtHKJE.Text})
                                a.txtHNote.Text = "转运回款"
                                a.btnSave.PerformClick()
                            End Sub)
            Assert.Equal({"请选择转运单位!", "请添加回款的运单!", "此运单代收款及费用已经结清!", "该运单已添加!", "保存成功!"}, shown)
            Assert.Equal(hkNo & "/经办", seen)
            ' Two waybills: collection 100+50=150, collect freight 5+0=5, freight 20+10=30, and
            ' amount 150+5+30=185.
            Assert.Equal("2/150.0/5.0/30.0/185.0", totals)
            Assert.Equal({hkNo}, Column(f.dgView, 0))
            Assert.Equal({"2", "150", "5", "30", "185", "经办", "转运回款"}, Enumerable.Range(2, 7).Select(Function(c) f.dgView.Rows(0).Cells(c).Value.ToString))
        End Using
        Dim dt As DataTable = m_Db.ExecuteSqlDt("Select YDNo,HKState,HKUPNo From dbo.YDT_DHTable Where sLtdNo='" & m_Ltd & "' Order By YDNo")
        ' Both new waybills now carry the new collection number. 03 keeps "old", and all three end
        ' with HKState 1.
        Assert.Equal({hkNo, hkNo, "old"}, dt.Rows.Cast(Of DataRow).Select(Function(r) r("HKUPNo").ToString))
        Assert.Equal({1, 1, 1}, dt.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("HKState"))))
    End Sub

    <Fact>
    Public Sub ACollectionIsViewedPrintedAndCancelled()
        Dim hkNo As String = m_Ltd & "HK"
        AddDH(m_Ltd & "01", "x", ",IsZY,EndLtdNo,HKState,HKUPNo,DaishouHK", ",1,'" & m_Partner & "',1,'" & hkNo & "',100")
        m_Db.ExecuteSql("Insert Into dbo.YDT_ZYHKHTable(sLtdNo,HKNo,sumPiaoshu,HKJE) values('" & m_Ltd & "','" & hkNo & "',1,100)")
        Using f As New frmDHZYSKManage
            f.Show()
            f.btnSearch.PerformClick()
            Assert.Equal({hkNo}, Column(f.dgView, 0))
            Dim detail As Integer = 0
            Dialogs.Run(Sub() f.tsbZcdView.PerformClick(), DialogResult.Yes, fill:= _
                            Sub(d)
                                ' The detail dialog's first control is its grid. One row matches
                                ' the single waybill linked to this collection.
                                detail = CType(d.Controls(0), DataGridView).Rows.Count
                                d.Close()
                            End Sub)
            Assert.Equal(1, detail)
            ' Printing must produce exactly one printed value, and it must contain the linked
            ' waybill number.
            Assert.Contains(m_Ltd & "01", Prints.Run(Sub() f.tsbPrintZcd.PerformClick()).Values.Single())
            Assert.Equal({"确实要注销回款单" & hkNo & "吗?"}, Dialogs.Run(Sub() f.tsbDelZcd.PerformClick(), DialogResult.Yes))
            Assert.Empty(Column(f.dgView, 0))
        End Using
        ' Cancelling must reopen the waybill: HKState goes back to 0 and HKUPNo is cleared. A
        ' DBNull also prints as "", so either an empty or a null number passes.
        Assert.Equal("0/", m_Db.ExecuteSqlDt("Select HKState,HKUPNo From dbo.YDT_DHTable Where sLtdNo='" & m_Ltd & "'").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString & "/" & r(1).ToString).Single())
    End Sub

End Class
