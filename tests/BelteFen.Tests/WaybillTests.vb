''' <summary>
''' Waybill entry and the teller's day-end, as the teller of a branch of its own ("W9", one route
''' 杭州), so every waybill here is the test's own.
''' </summary>
Public Class WaybillTests
    Implements IDisposable

    ''' <summary>
    ''' Dispose runs first to clear any W9 rows a broken earlier run left behind. Setup then creates
    ''' the branch, the teller w9op and the one route 杭州 (code 330100, phone 0571-1), and logs in as
    ''' that teller. xUnit builds a new instance for each test, so every test starts from this state
    ''' and Dispose clears it afterwards.
    ''' </summary>
    Public Sub New()
        Dispose()
        Dim db As New DBClass
        db.ExecuteSql("insert into dbo.YDT_LtdGroups(LtdNo,LtdName,LtdShortName,IsPass) values('W9','W9分部','W9',1)")
        db.ExecuteSql("insert into dbo.YDT_Users(UserNo,UserName,UPassword,LtdNo,UType) values('w9op','w9op','pw','W9',1)")
        db.ExecuteSql("insert into dbo.YDT_Lines(sLtdNo,LineID,LineName,State,LineCode,tel) values('W9',1,'杭州','浙江','330100','0571-1')")
        Assert.True(frmLogin.Login("w9op", "pw"))
    End Sub

    ''' <summary>
    ''' Waybills and day totals go before routes, guests, the user and the branch.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Dim db As New DBClass
        db.ExecuteSql("delete from dbo.YDT_YDFTable where sLtdNo='W9'")
        db.ExecuteSql("delete from dbo.YDT_LineYFDay where sLtdNo='W9'")
        db.ExecuteSql("delete from dbo.YDT_Lines where sLtdNo='W9'")
        db.ExecuteSql("delete from dbo.YDT_Guests where sLtdNo='W9'")
        db.ExecuteSql("delete from dbo.YDT_Users where UserNo='w9op'")
        db.ExecuteSql("delete from dbo.YDT_LtdGroups where LtdNo='W9'")
    End Sub

    ''' <summary>
    ''' The extra condition is appended after the branch filter, so it has to start with " and ", or
    ''' be empty for all of the branch's waybills.
    ''' </summary>
    Private Shared Function Rows(ByVal where As String) As DataTable
        Return New DBClass().getTable("select * from dbo.YDT_YDFTable where sLtdNo='W9'" & where)
    End Function

    ''' <summary>Fills frmTuoyun0 for 杭州 as a teller does and presses 确定保存; returns the messages.</summary>
    Private Shared Function Enter(ByVal f As frmTuoyun0, ByVal shUnit As String, ByVal jianshu As String, ByVal yfWay As String, ByVal yf As String, ByVal tf As String) As List(Of String)
        ' The route is chosen by its code; the other boxes take plain text.
        f.cboDaozhan.SelectedValue = "330100"
        f.cbotyUnit.Text = "张三"
        f.txttyUnitTel.Text = "111"
        f.cboshUnit.Text = shUnit
        f.txtshTel.Text = "222"
        f.cboGoodsName.Text = "电器"
        f.txtJianshu.Text = jianshu
        f.txtYFYF.Text = yf
        f.cboYFWay.SelectedValue = yfWay
        f.txtTFYF.Text = tf
        ' Returns the messages shown during the save. An empty list means the save raised no
        ' message.
        Return Dialogs.Run(Sub() f.btnSave.PerformClick())
    End Function

    <Fact>
    Public Sub SavedWaybillIsListedWithItsFreightAndTheNextNumberComes()
        Using f As New frmTuoyun0
            f.Show()
            Dim no As String = f.lblYDNo.Text
            ' W9 has no waybills yet, so the form offers the branch's first number.
            Assert.Equal("W9000001", no)
            ' Code 031 (现付+提付) here means 100 paid now and 30 paid on delivery.
            Assert.Empty(Enter(f, "李四", "5", "031", "100", "30"))
            ' The cells become text in column order. The assertion below checks columns 0, 1, 4,
            ' 5, 7 and 9 to 14.
            Dim cells = f.dgView.Rows(0).Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value.ToString).ToArray
            Assert.Equal({no, "0", "杭州", "张三", "李四", "电器", "5", "100", "现付+提付", "30", ""}, {cells(0), cells(1), cells(4), cells(5), cells(7), cells(9), cells(10), cells(11), cells(12), cells(13), cells(14)})
            Dim r As DataRow = Rows("").Rows(0)
            ' In the stored row, code 031 became YFWay0 2, the route's phone was copied into Tel,
            ' and the teller's user number was recorded.
            Assert.Equal(2, CInt(r("YFWay0")))
            Assert.Equal("0571-1", r("Tel"))
            Assert.Equal("w9op", r("UserNo"))
            ' After the save the form moves to the next number and clears the consignee for the
            ' next entry.
            Assert.Equal("W9000002", f.lblYDNo.Text)
            Assert.Equal("", f.cboshUnit.Text)
        End Using
        ' frmNewYD shows the same next number, and the last waybill it shows begins with the one
        ' just saved.
        Using n As New frmNewYD
            n.Show()
            Assert.Equal("W9000002", n.lblYDNo.Text)
            Assert.StartsWith("W9000001", n.lblLastYD.Text)
        End Using
    End Sub

    <Fact>
    Public Sub EmptyConsigneeOrTextPiecesAreRefused()
        Using f As New frmTuoyun0
            f.Show()
            ' Each bad entry gets exactly one message: an empty consignee, pieces given as "五",
            ' then zero freight. None of them writes a row.
            Assert.Equal({"请输入收货人!"}, Enter(f, "", "5", "01", "100", "0"))
            Assert.Equal({"件数输入错误:不能使用非数值型的字符!"}, Enter(f, "李四", "五", "01", "100", "0"))
            Assert.Equal({"运费输入错误:不能使用小于等于零的值!"}, Enter(f, "李四", "5", "01", "0", "0"))
            Assert.Equal(0, Rows("").Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub DeleteAndModifyWorkOnTheListedWaybill()
        Using f As New frmTuoyun0
            f.Show()
            Enter(f, "李四", "5", "01", "100", "0")
            Enter(f, "王五", "3", "01", "50", "0")
            Using m As New frmYDFModify0
                ' The waybill number and LNo are set before Show, so the form opens on that row.
                m.mYDNo = "W9000001"
                m.mLNo = 0
                m.Show()
                Assert.Equal("李四", m.txtshUnitName.Text)
                m.txtshUnitName.Text = "李四新"
                m.txtJianshu.Text = "6"
                Assert.Equal({"修改成功!"}, Dialogs.Run(Sub() m.btnOK.PerformClick()))
                ' A successful change also ends the dialog with OK.
                Assert.Equal(DialogResult.OK, m.DialogResult)
            End Using
            ' The new consignee name and the piece count 6 both reached the table.
            Assert.Equal(6, CInt(Rows(" and shUnitName='李四新'").Rows(0)("Jianshu")))

            ' Selecting the second listed row picks W9000002 for the delete.
            f.dgView.CurrentCell = f.dgView.Rows(1).Cells(0)
            ' Delete asks for confirmation, and Yes removes the waybill from both the grid and the
            ' table.
            Assert.Equal({"确实要删除该运单吗?", "删除成功!"}, Dialogs.Run(Sub() f.tsmdelete.PerformClick(), DialogResult.Yes))
            Assert.Equal(1, f.dgView.Rows.Count)
            Assert.Equal(0, Rows(" and YDNo='W9000002'").Rows.Count)
            ' Once the remaining waybill has IsZD=1, delete refuses it as already departed and the
            ' row stays.
            Call New DBClass().ExecuteSql("update dbo.YDT_YDFTable set IsZD=1 where sLtdNo='W9'")
            Assert.Equal({"确实要删除该运单吗?", "删除失败,运单已发车!"}, Dialogs.Run(Sub() f.tsmdelete.PerformClick(), DialogResult.Yes))
            Assert.Equal(1, Rows("").Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub SavedWaybillsAddToTheirRoutesDayTotalsAndADeleteTakesOneOff()
        Dim day As Func(Of Object()) = Function()
                                           ' Single expects exactly one day row for the branch, so
                                           ' both saves must add to the same 杭州 row for today.
                                           Dim r As DataRow = New DBClass().getTable("select * from dbo.YDT_LineYFDay where sLtdNo='W9'").Rows.Cast(Of DataRow).Single()
                                           Return {r("LineName"), CDate(r("AddedDate")), CInt(r("sumPSout")), CSng(r("sumYFYFout")), CSng(r("sumTFYFout"))}
                                       End Function
        Using f As New frmTuoyun0
            f.Show()
            Enter(f, "李四", "5", "031", "100", "30")
            Enter(f, "王五", "3", "01", "50", "0")
            ' Two saves on 杭州 today give a count of 2, paid 100+50=150 and on delivery 30+0=30.
            Assert.Equal({"杭州", Today, 2, 150.0F, 30.0F}, day())
            ' Deleting the first waybill (100 paid, 30 on delivery) takes its share off and leaves
            ' 1, 50 and 0.
            f.dgView.CurrentCell = f.dgView.Rows(0).Cells(0)
            Assert.Equal({"确实要删除该运单吗?", "删除成功!"}, Dialogs.Run(Sub() f.tsmdelete.PerformClick(), DialogResult.Yes))
            Assert.Equal({"杭州", Today, 1, 50.0F, 0.0F}, day())
        End Using
    End Sub

    <Fact>
    Public Sub DayEndTotalsTheTellersWaybills()
        Using f As New frmTuoyun0
            f.Show()
            Enter(f, "李四", "5", "031", "100", "30")
            Enter(f, "王五", "3", "01", "50", "0")
        End Using
        Using r As New frmRiqing
            r.Show()
            Assert.Equal(2, r.dgView.Rows.Count)
            ' Pieces are 5+3=8, paid 100+50=150.0 and on delivery 30.0. The other fees are 0.0
            ' because Enter fills none of them.
            Assert.Equal("统计：票数:2  件数:8  已付运费:150.0  提付运费:30.0  代收运费:0.0  代收货款:0.0  直送费:0.0  保价费:0.0", r.lblInfo.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SavingWithPrintingWritesTheWaybillAndItsLabels()
        ' Prints.Run collects each report printed during the action, keyed by a name that begins
        ' with the report's name.
        Dim made As Dictionary(Of String, String) = Prints.Run(Sub()
                                                                   Using f As New frmTuoyun0
                                                                       f.Show()
                                                                       f.chkPrintXP.Checked = True
                                                                       f.chkPrintBQ.Checked = True
                                                                       ' Ticking both boxes asks for the waybill and for
                                                                       ' labels, with two labels.
                                                                       f.txtBQSL.Text = "2"
                                                                       Assert.Empty(Enter(f, "李四", "5", "031", "100", "30"))
                                                                   End Using
                                                               End Sub)
        ' Takes the single output whose key starts with the report name and splits it into lines,
        ' whatever line ending it uses.
        Dim lines As Func(Of String, String()) = Function(name) made.Single(Function(p) p.Key.StartsWith(name)).Value.Split({vbCrLf, vbLf, vbCr}, StringSplitOptions.None)
        Dim yd As String() = lines("CrtYDOne-")
        Assert.Contains("txtYDNo: W9000001", yd)
        Assert.Contains("txtshUnit: 李四", yd)
        ' The printed freight is 100 now plus 30 on delivery, 130.0, with the amount also written
        ' in capital numerals.
        Assert.Contains("txtYF: 130.0 (壹佰叁拾元整)", yd)
        Assert.Contains("txtYFWay: 现付+提付", yd)
        Dim bq As String() = lines("CrtBiaoQian-")
        ' The first line names the label printer. Two labels give two destination lines.
        Assert.Equal("TSC TTP-244 Plus", bq(0))
        Assert.Equal(2, bq.Count(Function(l) l = "txtDaozhan: 杭州"))
    End Sub

    <Fact>
    Public Sub ACompanyWithPrintTypeOnePrintsTheTwoCopyWaybill()
        ' The branch's print type changes, then the teller logs in again before printing.
        Call New DBClass().ExecuteSql("update dbo.YDT_LtdGroups set PrintType=1 where LtdNo='W9'")
        Assert.True(frmLogin.Login("w9op", "pw"))
        Dim made As Dictionary(Of String, String) = Prints.Run(Sub()
                                                                   Using f As New frmTuoyun0
                                                                       f.Show()
                                                                       f.chkPrintXP.Checked = True
                                                                       Assert.Empty(Enter(f, "李四", "5", "031", "100", "30"))
                                                                   End Using
                                                               End Sub)
        ' With print type 1 only one report is made, the two-copy layout. Its second copy's fields
        ' carry the suffix 1.
        Dim yd As String() = made.Single().Value.Split({vbCrLf, vbLf, vbCr}, StringSplitOptions.None)
        Assert.StartsWith("CrtYDTwo1-", made.Single().Key)
        Assert.Contains("txtYDNo: W9000001", yd)
        Assert.Contains("txtYDNo1: W9000001", yd)
        Assert.Contains("txtshUnit1: 李四", yd)
        Assert.Contains("txtYF: 130.0 (壹佰叁拾元整)", yd)
    End Sub

    <Fact>
    Public Sub SecondScreenRefusesAMissingDestinationAndSavesAndListsTheWaybill()
        ' This customer is the one picked from the list at the end of the test.
        Call New DBClass().ExecuteSql("insert into dbo.YDT_Guests(sLtdNo,GuestNo,GuestName,telephone,mobile) values('W9','W9G1','王五','0571-2','139')")
        Using f As New frmTuoyun1
            f.Show()
            f.cbotyUnit.Text = "张三"
            f.cboshUnit.Text = "李四"
            f.txtGoodsName.Text = "电器"
            ' The digit is appended to whatever the form already put in txtAttachID.
            f.txtAttachID.Text &= "4"
            f.txtJianshu.Text = "4"
            ' Index 3 of the payment list is what gets stored as YFWay0 2 with YFWay 01 and listed
            ' as 现付.
            f.cboYFWay0.SelectedIndex = 3
            f.txtYFYF.Text = "60"
            f.txtTFYF.Text = "20"
            ' With no destination chosen, the save is refused and nothing is listed.
            Assert.Equal({"请选择到站!"}, Dialogs.Run(Sub() f.btnSave.PerformClick()))
            Assert.Equal(0, f.dgView.Rows.Count)

            f.cboDaozhan.SelectedValue = "330100"
            Assert.Empty(Dialogs.Run(Sub() f.btnSave.PerformClick()))
            Dim cells = f.dgView.Rows(0).Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value.ToString).ToArray
            Assert.Equal({"W9000001", "0", "杭州", "张三", "李四", "电器", "4", "60", "现付", "20"}, {cells(0), cells(1), cells(4), cells(5), cells(7), cells(9), cells(10), cells(11), cells(12), cells(13)})
            Dim r As DataRow = Rows("").Rows(0)
            ' On this screen the package state is filled in as 完好, and YFDaozhan comes from the
            ' route's name.
            Assert.Equal({"2", "01", "完好", "杭州", "w9op"}, {r("YFWay0").ToString, r("YFWay"), r("PackageState"), r("YFDaozhan"), r("UserNo")})
            Assert.Equal("W9000002", f.lblYDNo.Text)

            ' A customer picked from the list stays picked when his phone box is left.
            f.cbotyUnit.SelectedValue = "W9G1"
            ' Picking a customer fills the phone box with the telephone and mobile, joined by two
            ' spaces.
            Assert.Equal("0571-2  139", f.txttyUnitTel.Text)
            ' OnLeave is protected, so reflection raises Leave on the phone box. The picked
            ' customer has to stay selected afterwards.
            GetType(Control).GetMethod("OnLeave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.txttyUnitTel, {EventArgs.Empty})
            Assert.Equal("W9G1", f.cbotyUnit.SelectedValue)
        End Using
    End Sub

End Class
