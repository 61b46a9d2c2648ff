''' <summary>
''' Cash-on-delivery payouts: review (frmHKFFPass), bank transfer (frmHKFFBank), payout over the
''' counter (frmHKFFMen), the payout records (frmHKFFSearch) and the customers' accounts.
''' Each test makes its own customers, line and waybills under a unique prefix and deletes them.
''' </summary>
Public Class PayoutTests
    Implements IDisposable

    Private ReadOnly db As New DBClass
    ''' <summary>
    ''' P followed by at most nine digits from the clock ticks. Every customer, waybill and line
    ''' code a test makes starts with it, which is how Dispose finds them.
    ''' </summary>
    Private ReadOnly p As String = "P" & (DateTime.Now.Ticks Mod 1000000000).ToString

    Public Sub New()
        Assert.True(frmLogin.Login("admin", "admin"))
        ' The main window is made once and reused, because the bank form opens its lists as
        ' children of fMain. Dialogs.Run absorbs any message shown at start-up.
        If fMain Is Nothing OrElse Not fMain.Visible Then
            fMain = New frmMain
            Dialogs.Run(Sub() fMain.Show())
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The open windows are closed before their rows are deleted.
        For Each f As Form In fMain.MdiChildren
            f.Close()
        Next
        ' Payout heads are found through the payout rows, so they are deleted before those rows.
        db.ExecuteSql("delete from dbo.YDT_HKFFZDTable where ZcdNo in (select ZcdNo from dbo.YDT_HKFFTable where YDNo like '" & p & "%')")
        db.ExecuteSql("delete from dbo.YDT_HKFFTable where YDNo like '" & p & "%'")
        db.ExecuteSql("delete from dbo.YDT_HKQSDTable where YDNo like '" & p & "%'")
        db.ExecuteSql("delete from dbo.YDT_YDFTable where YDNo like '" & p & "%'")
        db.ExecuteSql("delete from dbo.YDT_Guests where GuestNo like '" & p & "%'")
        db.ExecuteSql("delete from dbo.YDT_Lines where LineCode='" & p & "'")
    End Sub

    ''' <summary>A customer, and the line p whose fee is flat (feeType 0) or per mille (1).</summary>
    Private Sub Guest(ByVal no As String, ByVal isZZ As Integer, Optional ByVal feeType As Integer = 0, Optional ByVal fee As Single = 5)
        db.ExecuteSql("insert into dbo.YDT_Guests(sLtdNo,GuestNo,GuestName,IsZZ,CardNo) values('0001','" & p & no & "','客户" & p & no & "'," & isZZ & ",'" & If(isZZ = 1, "6222" & p, "") & "')")
        ' The line p is replaced on each call, so the last Guest call's fee settings apply to all
        ' of the test's waybills.
        db.ExecuteSql("delete from dbo.YDT_Lines where LineCode='" & p & "'")
        db.ExecuteSql("insert into dbo.YDT_Lines(sLtdNo,LineID,LineName,LineCode,IsFee,FeeType,dsFee) values('0001'," & (DateTime.Now.Ticks Mod 1000000000) & ",'杭州','" & p & "',1," & feeType & "," & fee & ")")
    End Sub

    ''' <summary>A waybill of customer no whose collected money (dshk, dsyf) waits for payout.</summary>
    Private Sub Waybill(ByVal no As String, ByVal guestNo As String, ByVal isZZ As Integer, ByVal isPass As Integer, ByVal dshk As Single,
                        Optional ByVal dsyf As Single = 0, Optional ByVal dsfType As Integer = 0, Optional ByVal yfWay As String = "01", Optional ByVal yfyf As Single = 0)
        ' DZCode p ties the waybill to the line p and its fee. The collected and actually
        ' collected amounts are set equal, and HKFState 0 leaves the money waiting for payout.
        db.ExecuteSql("insert into dbo.YDT_YDFTable(sLtdNo,YDNo,LNo,DZCode,DZText,tyUnitNo,tyUnitName,shUnitName,YFWay,YFYF,DSYF,ssDSYF,DSFType,DaishouHK,ssDaishouHK,IsZZ,HKState,HKFState) values('0001','" &
                      p & no & "',1,'" & p & "','杭州','" & p & guestNo & "','客户" & p & guestNo & "','收货人'," & "'" & yfWay & "'," & yfyf & "," & dsyf & "," & dsyf & "," & dsfType & "," & dshk & "," & dshk & "," & isZZ & ",1,0)")
        ' IsPass decides whether the waybill counts as reviewed.
        db.ExecuteSql("insert into dbo.YDT_HKQSDTable(sLtdNo,YDNo,LNo,IsPass) values('0001','" & p & no & "',1," & isPass & ")")
    End Sub

    Private Shared Function GridRows(ByVal dg As DataGridView, ByVal col As Integer, ByVal prefix As String) As List(Of DataGridViewRow)
        ' Appending "" turns an empty cell into text. The prefix keeps out rows of other data in
        ' the shared database.
        Return dg.Rows.Cast(Of DataGridViewRow).Where(Function(r) CStr(r.Cells(col).Value & "").StartsWith(prefix)).ToList()
    End Function

    <Fact>
    Public Sub ABankPayoutPaysTwoWaybillsLessDeductedFreightAndFee()
        Guest("G", 1)
        Waybill("A", "G", 1, 1, 500, 20, 0, "02", 10)
        Waybill("B", "G", 1, 1, 300, 8, 1)
        Dim f As New frmHKFFBank
        f.Show()
        f.cboGuests.SelectedValue = p & "G"
        Assert.Equal(2, f.dgView.Rows.Count)
        Assert.Equal("800.0", f.txtYFJE.Text)
        ' With the database unreachable, save reports the connection failure; the next click saves
        ' for real.
        Assert.Equal({"不能连接到数据库,请检查数据连接!"}, Offline(Sub() f.btnOK.PerformClick()))
        Assert.Equal({"保存成功!"}, Dialogs.Run(Sub() f.btnOK.PerformClick()))
        f.Close()
        Assert.Equal(2, Value("select count(*) from dbo.YDT_YDFTable where YDNo like '" & p & "%' and HKFState=1"))
        ' The two payouts, 505 and 295, add up to the 800 in the head below.
        Assert.Equal(505.0F, Value("select YFJE from dbo.YDT_HKFFTable where FFType=1 and YDNo='" & p & "A'"))
        Assert.Equal(295.0F, Value("select YFJE from dbo.YDT_HKFFTable where FFType=1 and YDNo='" & p & "B'"))
        Dim head As DataRow = db.ExecuteSqlDt("select * from dbo.YDT_HKFFZDTable where GuestNo='" & p & "G'").Rows(0)
        Assert.Equal({2.0F, 800.0F, 1.0F}, {CSng(head("sumPiaoshu")), CSng(head("sumYFJE")), CSng(head("HKFFType"))})

        ' Large totals keep their cents.
        Guest("H", 1)
        ' As Single, each amount is 600000.3125 and their sum is 1200000.625, which the N1 format
        ' shows as 1200000.6. The expected text uses the same format, so digit grouping follows
        ' the current culture.
        Waybill("D", "H", 1, 1, 600000.3)
        Waybill("E", "H", 1, 1, 600000.3)
        f = New frmHKFFBank
        f.Show()
        f.cboGuests.SelectedValue = p & "H"
        Assert.Equal(1200000.6.ToString("N1"), f.txtDSHK.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub AReviewedWaybillIsPaidOutByHandAndFoundAmongTheManualPayouts()
        ' A customer without an account, on a line whose fee is per mille (type 1) at 3.
        Guest("M", 0, 1, 3)
        Waybill("C", "M", 0, 0, 200)
        Dim men As New frmHKFFMen
        men.Show()
        men.txtGuest.Text = "客户" & p & "M"
        men.btnSearch.PerformClick()
        ' The waybill is not yet reviewed, so the counter payout lists nothing for him.
        Assert.Equal(0, men.dgView.Rows.Count)

        Dim pass As New frmHKFFPass
        pass.Show()
        Assert.Equal({"请选择运单!"}, Dialogs.Run(Sub() pass.btnPass.PerformClick()))
        ' Column 0 is the tick box and column 1 the waybill number.
        GridRows(pass.dgView, 1, p).Single().Cells(0).Value = True
        Assert.Equal({"复核成功!共1票"}, Dialogs.Run(Sub() pass.btnPass.PerformClick()))
        Assert.Empty(GridRows(pass.dgView, 1, p))
        ' Value returns a boxed object, so the literal is a Short to match the column; an Integer
        ' 1 would not be equal.
        Assert.Equal(1S, Value("select IsPass from dbo.YDT_HKQSDTable where YDNo='" & p & "C'"))
        pass.Close()

        men.btnSearch.PerformClick()
        Dim row As DataGridViewRow = men.dgView.Rows.Cast(Of DataGridViewRow).Single()
        ' Fee 1.0, and 199.0 to pay, that is 200 less the fee.
        Assert.Equal({"1.0", "199.0"}, {row.Cells(11).Value, row.Cells(12).Value})
        Assert.Equal({"请选择运单!"}, Dialogs.Run(Sub() men.btnOK.PerformClick()))
        row.Cells(0).Value = True
        Assert.Contains("应付金额：199.0", men.lblHJ.Text)
        Assert.Equal({"请输入领款人!"}, Dialogs.Run(Sub() men.btnOK.PerformClick()))
        men.txtLKRen.Text = "张三"
        men.txtZJHM.Text = "330100199001011234"
        Assert.StartsWith("保存成功!", Dialogs.Run(Sub() men.btnOK.PerformClick()).Single())
        Assert.Equal(0, men.dgView.Rows.Count)
        men.Close()
        Assert.Equal(1S, Value("select HKFState from dbo.YDT_YDFTable where YDNo='" & p & "C'"))
        Dim head As DataRow = db.ExecuteSqlDt("select * from dbo.YDT_HKFFZDTable where GuestNo='" & p & "M'").Rows(0)
        Assert.Equal({"张三", "2", "199"}, {CStr(head("LKRen")), CStr(head("HKFFType")), CStr(head("sumYFJE"))})
        Assert.Equal(2S, Value("select FFType from dbo.YDT_HKFFTable where YDNo='" & p & "C'"))

        ' m_FFType is set before Show, which fills the grid with type-2 payouts. A later change
        ' takes effect only on the next search.
        Dim search As New frmHKFFSearch With {.m_FFType = 2}
        search.Show()
        Assert.Equal("张三", GridRows(search.dgView, 0, CStr(head("ZcdNo"))).Single().Cells(2).Value)
        search.m_FFType = 1
        search.btnSearch.PerformClick()
        Assert.Empty(GridRows(search.dgView, 0, CStr(head("ZcdNo"))))
        search.Close()
    End Sub

    <Fact>
    Public Sub TheBankRefusesConsignorsWithoutAnAccountAndKeepsNothingOfARefusedList()
        Guest("N", 0)
        Waybill("D", "N", 0, 1, 100)
        Guest("Z", 1)
        Waybill("E", "Z", 1, 1, 100)
        Waybill("F", "Z", 1, 1, 50)
        Dim f As New frmHKFFBank
        f.Show()
        Dim guests As DataTable = f.cboGuests.DataSource
        ' A customer without an account is not offered for bank payout.
        Assert.DoesNotContain(p & "N", guests.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("No"))))
        f.cboGuests.SelectedValue = p & "Z"
        Assert.Equal(2, f.dgView.Rows.Count)
        ' One of the listed waybills stops qualifying behind the form's back.
        db.ExecuteSql("update dbo.YDT_YDFTable set IsZZ=0 where YDNo='" & p & "F'")
        ' The whole list is refused: no waybill is marked paid and none gets a payout row.
        Assert.Equal({"保存失败!该货款暂未审核或已转账!"}, Dialogs.Run(Sub() f.btnOK.PerformClick()))
        Assert.Equal(0, Value("select count(*) from dbo.YDT_YDFTable where YDNo like '" & p & "%' and HKFState=1"))
        Assert.Equal(0, Value("select count(*) from dbo.YDT_HKFFTable where YDNo like '" & p & "%'"))

        f.tsbNoZZYD.PerformClick()
        ' The list opens as the only window of its type among fMain's children. It holds the
        ' customer without an account and the waybill just changed.
        Dim noZZ As frmHKNoZZhang = fMain.MdiChildren.OfType(Of frmHKNoZZhang).Single()
        Assert.Equal("代收款未转帐清单查询", noZZ.Text)
        Assert.Equal({p & "D", p & "F"}, GridRows(noZZ.dgView, 0, p).Select(Function(r) CStr(r.Cells(0).Value)).OrderBy(Function(s) s))

        f.tsbZZManage.PerformClick()
        Dim zz As frmGuestZZManage = fMain.MdiChildren.OfType(Of frmGuestZZManage).Single()
        Dim row As DataGridViewRow = GridRows(zz.dgView, 0, p & "N").Single()
        ' Column 3 is the account flag and column 4 the card number; saving writes both to the
        ' customer.
        row.Cells(3).Value = True
        row.Cells(4).Value = "6222000011112222"
        Assert.Equal({"保存成功!"}, Dialogs.Run(Sub() zz.tsbSave.PerformClick()))
        Dim g As DataRow = db.ExecuteSqlDt("select IsZZ,CardNo from dbo.YDT_Guests where GuestNo='" & p & "N'").Rows(0)
        Assert.Equal({"1", "6222000011112222"}, {CStr(g("IsZZ")), CStr(g("CardNo"))})
        f.Close()
    End Sub
End Class
