''' <summary>
''' The setup screens (lines, line types, partners, goods names, line assignment, arrival ratios)
''' and the arrival freight settlement, each test as a user of a company of its own: a numeric
''' LtdNo, since frmLineSet and frmDHBl compare sLtdNo with it unquoted.
''' </summary>
Public Class SetupFormsTests
    Implements IDisposable

    ''' <summary>
    ''' Builds a six-character numeric company number: "9" followed by five digits. The hash is
    ''' masked to 0–16777215, and Mod 100000 keeps 0–99999. For example, a masked hash of 11259375
    ''' gives 59375, so m_Ltd is "959375". Keeping it all digits lets the forms that compare sLtdNo
    ''' unquoted find the test's rows.
    ''' </summary>
    Private ReadOnly m_Ltd As String = "9" & ((Guid.NewGuid().GetHashCode() And &HFFFFFF) Mod 100000).ToString("00000")
    ''' <summary>
    ''' xUnit makes a new instance for each Fact, so each test gets its own DBClass, company and
    ''' user, and Dispose runs after that test alone.
    ''' </summary>
    Private ReadOnly m_Db As New DBClass

    ''' <summary>
    ''' Creates the company before its user, then logs in as that user. The CurrentLtdNo check shows
    ''' that every form opened afterwards reads and writes rows under this test's sLtdNo.
    ''' </summary>
    Public Sub New()
        m_Db.ExecuteSql("insert into dbo.YDT_LtdGroups(LtdNo,LtdName,LtdShortName,IsPass) values('" & m_Ltd & "','测试公司','测试',1)")
        m_Db.ExecuteSql("insert into dbo.YDT_Users(UserNo,UserName,UPassword,LtdNo,UType) values('u" & m_Ltd & "','测试','pw','" & m_Ltd & "',0)")
        Assert.True(frmLogin.Login("u" & m_Ltd, "pw"))
        Assert.Equal(m_Ltd, CurrentLtdNo)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Clears every table the tests write to under sLtdNo, including rows the tests insert
        ' directly. Dispose also runs when an assertion fails, so a failed test still leaves no
        ' rows behind.
        For Each t As String In {"Lines", "LineType", "Group_Lines", "DHBl", "hzGroups", "hzGroups_Month", "GoodsName", "DHZDTable", "DHTable", "YFJSTable"}
            m_Db.ExecuteSql("delete from dbo.YDT_" & t & " where sLtdNo='" & m_Ltd & "'")
        Next
        ' The ParentLtdNo branch also removes the subsidiary and network companies that some tests
        ' add under this company.
        m_Db.ExecuteSql("delete from dbo.YDT_LtdGroups where LtdNo='" & m_Ltd & "' or ParentLtdNo='" & m_Ltd & "'")
        m_Db.ExecuteSql("delete from dbo.YDT_Users where UserNo='u" & m_Ltd & "'")
    End Sub

    ''' <summary>The first value the query gives (@Ltd stands for the test's company), or Nothing.</summary>
    Private Function Cell(ByVal sql As String) As Object
        ' @Ltd is replaced as plain text with the quoted company number, so any query text
        ' containing @Ltd is scoped to this test. Rows(0) is read with no row-count check. The
        ' Assert.Null checks on deleted data therefore pass only when ExecuteSqlDt returns Nothing
        ' for an empty result.
        Dim dt As DataTable = m_Db.ExecuteSqlDt(sql.Replace("@Ltd", "'" & m_Ltd & "'"))
        If dt Is Nothing Then Return Nothing
        Return dt.Rows(0)(0)
    End Function

    Private Shared Function RowValues(ByVal grid As DataGridView, ByVal row As Integer, ByVal ParamArray cells() As Integer) As Object()
        ' Returns the chosen cells of one grid row in the order the indexes are given. For
        ' example, RowValues(grid, 0, 0, 2) gives cell 0 and then cell 2 of the first row, ready
        ' to compare with an expected array.
        Return cells.Select(Function(c) grid.Rows(row).Cells(c).Value).ToArray()
    End Function

    Private Shared Function Delete(ByVal grid As DataGridView, ByVal button As Button) As List(Of String)
        ' The delete buttons act on the current row, so row 0 is made current first. The
        ' confirmation is answered Yes, and the returned texts are the question followed by the
        ' result message.
        grid.CurrentCell = grid.Rows(0).Cells(0)
        Return Dialogs.Run(Sub() button.PerformClick(), DialogResult.Yes)
    End Function

    <Fact>
    Public Sub LinesAddsACityLineEditsFindsAndDeletesIt()
        Using f As New frmLines
            f.Show()
            f.btnNew.PerformClick()
            ' The company has no lines yet, so the first number offered is 1.
            Assert.Equal("1", f.txtLineID.Text)
            f.cboState.SelectedValue = "河北"
            ' Choosing a listed city copies its code into lblLineCode, which is what gets saved as
            ' LineCode.
            f.cboLineName.SelectedValue = "130100"
            Assert.Equal("130100", f.lblLineCode.Text)
            f.txtTel.Text = "0311-1"
            Assert.Equal({"添加成功!"}, Dialogs.Run(Sub() f.btnOK.PerformClick()))
            ' Grid columns 0, 1, 2, 3 and 11 hold the ID, line name, province, code and phone. The
            ' ID comes back as a number, not text.
            Assert.Equal({1, "石家庄", "河北", "130100", "0311-1"}, RowValues(f.dgView, 0, 0, 1, 2, 3, 11))
            Assert.Equal("石家庄", Cell("select LineName from dbo.YDT_Lines where sLtdNo=@Ltd and LineCode='130100'"))

            ' Double-clicking row 0 loads it into the edit fields, which switches OK from adding
            ' to updating.
            DoubleClick(f.dgView, 0)
            Assert.Equal("石家庄", f.cboLineName.Text)
            f.txtPX.Text = "5"
            Assert.Equal({"修改成功!"}, Dialogs.Run(Sub() f.btnOK.PerformClick()))
            Assert.Equal(5, Cell("select PX from dbo.YDT_Lines where sLtdNo=@Ltd and LineID=1"))

            ' Button1 filters by name. "唐山" matches nothing, while "石家" matches the start of 石家庄,
            ' so partial names are found.
            f.txtLineName.Text = "唐山"
            f.Button1.PerformClick()
            Assert.Equal(0, f.dgView.Rows.Count)
            f.txtLineName.Text = "石家"
            f.Button1.PerformClick()
            Assert.Equal(1, f.dgView.Rows.Count)
            Assert.Equal({"确实要删除该线路吗?", "删除成功!"}, Delete(f.dgView, f.btnDel))
            Assert.Equal(0, f.dgView.Rows.Count)
        End Using
        ' Checked after the form is disposed, so it shows the delete reached the table, not just
        ' the grid.
        Assert.Null(Cell("select LineID from dbo.YDT_Lines where sLtdNo=@Ltd"))
    End Sub

    <Fact>
    Public Sub LinesRefuseAMissingProvinceLineOrFeeWayAndADuplicateAndNumberTypedNames()
        Using f As New frmLines
            f.Show()
            f.btnNew.PerformClick()
            ' The checks run in a fixed order (province, then line, then fee way), and each press
            ' of OK stops at the first missing one.
            Assert.Equal({"请选择所属省份!"}, Dialogs.Run(Sub() f.btnOK.PerformClick()))
            f.cboState.SelectedValue = "河北"
            Assert.Equal({"请选择线路!"}, Dialogs.Run(Sub() f.btnOK.PerformClick()))
            ' A name typed in that is not in the city list gets a generated code. The first is
            ' L001, and the next new line in this company gets L002.
            f.cboLineName.Text = "正定开发区"
            Assert.Equal("L001", f.lblLineCode.Text)
            ' The pinyin helper gives each character's initial and turns the space into "*", so
            ' "正定 开发区" becomes "zd*kfq".
            Assert.Equal("zd*kfq", New HZToPY().GetPYString("正定 开发区"))
            ' The fee way is required only once chkIsFee is ticked.
            f.chkIsFee.Checked = True
            Assert.Equal({"请选择手续费收取方式!"}, Dialogs.Run(Sub() f.btnOK.PerformClick()))
            f.cboFeeType.SelectedIndex = 2
            f.txtFee.Text = "3"
            Assert.Equal({"添加成功!"}, Dialogs.Run(Sub() f.btnOK.PerformClick()))
            ' Combo index 2 is stored as FeeType 1. IsFee and FeeType come back as Short values
            ' and dsFee as a Single.
            Assert.Equal({"正定开发区", "L001", 1S, 1S, 3.0F}, m_Db.ExecuteSqlDt("select LineName,LineCode,IsFee,FeeType,dsFee from dbo.YDT_Lines where sLtdNo='" & m_Ltd & "'").Rows(0).ItemArray)

            f.btnNew.PerformClick()
            f.cboState.SelectedValue = "河北"
            Assert.Equal("L002", f.lblLineCode.Text)
            f.cboLineName.SelectedValue = "130100"
            Assert.Equal({"添加成功!"}, Dialogs.Run(Sub() f.btnOK.PerformClick()))
            f.btnNew.PerformClick()
            f.cboState.SelectedValue = "河北"
            f.cboLineName.SelectedValue = "130100"
            ' The second 130100 line is refused, so the table keeps exactly the two lines counted
            ' below.
            Assert.Equal({"该线路已经存在!"}, Dialogs.Run(Sub() f.btnOK.PerformClick()))
        End Using
        Assert.Equal(2, Cell("select count(*) from dbo.YDT_Lines where sLtdNo=@Ltd"))
    End Sub

    <Fact>
    Public Sub LineTypeAddsEditsAndDeletesAType()
        Using f As New frmLineType
            f.Show()
            f.btnNew.PerformClick()
            Assert.Equal("1", f.txtClassNo.Text)
            f.txtClassName.Text = "干线"
            f.txtBl.Text = "5"
            Assert.Equal({"添加成功!"}, Dialogs.Run(Sub() f.btnOK.PerformClick()))
            ' The ratio column shows text with one decimal ("5.0"), while the table stores ZYL as
            ' a Single.
            Assert.Equal({1, "干线", "5.0"}, RowValues(f.dgView, 0, 0, 1, 2))

            DoubleClick(f.dgView, 0)
            f.txtClassName.Text = "支线"
            f.txtBl.Text = "7.5"
            Assert.Equal({"修改成功!"}, Dialogs.Run(Sub() f.btnOK.PerformClick()))
            Assert.Equal({"支线", 7.5F}, m_Db.ExecuteSqlDt("select TypeName,ZYL from dbo.YDT_LineType where sLtdNo='" & m_Ltd & "' and TypeID=1").Rows(0).ItemArray)
            ' A ratio with two decimals survives an edit of the name alone.
            DoubleClick(f.dgView, 0)
            f.txtBl.Text = "7.25"
            Assert.Equal({"修改成功!"}, Dialogs.Run(Sub() f.btnOK.PerformClick()))
            DoubleClick(f.dgView, 0)
            f.txtClassName.Text = "干线"
            Assert.Equal({"修改成功!"}, Dialogs.Run(Sub() f.btnOK.PerformClick()))
            Assert.Equal(7.25F, Cell("select ZYL from dbo.YDT_LineType where sLtdNo=@Ltd"))

            Assert.Equal({"确实要删除该分类吗?", "删除成功!"}, Delete(f.dgView, f.btnDel))
            Assert.Equal(0, f.dgView.Rows.Count)
        End Using
        Assert.Null(Cell("select TypeID from dbo.YDT_LineType where sLtdNo=@Ltd"))
    End Sub

    <Fact>
    Public Sub LineTypeRefusesAnEmptyNameOrRatio()
        Using f As New frmLineType
            f.Show()
            f.btnNew.PerformClick()
            ' The name is checked before the ratio.
            Assert.Equal({"请输入名称!"}, Dialogs.Run(Sub() f.btnOK.PerformClick()))
            f.txtClassName.Text = "干线"
            ' A non-numeric ratio gets the same message as an empty one, and nothing is saved.
            f.txtBl.Text = "五"
            Assert.Equal({"请输入转运比率!"}, Dialogs.Run(Sub() f.btnOK.PerformClick()))
        End Using
        Assert.Null(Cell("select TypeID from dbo.YDT_LineType where sLtdNo=@Ltd"))
    End Sub

    <Fact>
    Public Sub PartnerIsAddedWithItsMonthAndLineRowsEditedAndDeleted()
        ' Partner numbers are the current company ID plus a four-digit counter, starting at 0001.
        Dim no As String = CurrentLtdID & "0001"
        Using f As New frmhzGroups
            f.Show()
            f.btnNew.PerformClick()
            Assert.Equal(no, f.txtLtdNo.Text)
            f.txtLtdName.Text = "石家庄顺达物流"
            f.txtLtdShortName.Text = "顺达"
            f.cboState.SelectedValue = "河北"
            f.cboCity.SelectedValue = "130100"
            f.cbohzType.SelectedValue = "1"
            f.txtYFoutbl.Text = "10"
            f.txtTFInbl.Text = "20"
            Assert.Equal({"添加成功!"}, Dialogs.Run(Sub() f.btnOK.PerformClick()))
            ' Column 3 joins province and city as "河北-石家庄", and the two rates are shown with one
            ' decimal.
            Assert.Equal({no, "顺达", "河北-石家庄", "非网内合作", "合作单位", "10.0", "20.0"}, RowValues(f.dgView, 0, 0, 2, 3, 5, 6, 7, 8))
            ' The value typed in txtTFInbl is the one gethzGroupYFBlin returns for the partner.
            Assert.Equal(20.0F, m_Db.gethzGroupYFBlin(no, m_Ltd))
            ' Adding a partner also creates its row for the current year and month.
            Assert.Equal(1, Cell("select count(*) from dbo.YDT_hzGroups_Month where sLtdNo=@Ltd and CYear=" & Today.Year & " and CMonth=" & Today.Month))
            ' Adding a partner also creates a Group_Lines row with the chosen city's code and
            ' LineType 1.
            Assert.Equal("130100", Cell("select LineCode from dbo.YDT_Group_Lines where sLtdNo=@Ltd and LineType=1"))

            DoubleClick(f.dgView, 0)
            ' Changing the city on an edit rewrites the code in the partner's Group_Lines row
            ' (130100 becomes 130200).
            f.cboCity.SelectedValue = "130200"
            Assert.Equal({"修改成功!"}, Dialogs.Run(Sub() f.btnOK.PerformClick()))
            Assert.Equal("河北-唐山", f.dgView.Rows(0).Cells(3).Value)
            Assert.Equal("130200", Cell("select LineCode from dbo.YDT_Group_Lines where sLtdNo=@Ltd"))

            f.btnNew.PerformClick()
            ' With one partner present, the next number offered is 0002.
            Assert.Equal(CurrentLtdID & "0002", f.txtLtdNo.Text)
            Assert.Equal({"确实要删除该单位吗?", "删除成功!"}, Delete(f.dgView, f.btnDel))
            Assert.Equal(0, f.dgView.Rows.Count)
        End Using
        ' The delete removes the partner from all three tables, not just hzGroups.
        For Each t As String In {"hzGroups", "hzGroups_Month", "Group_Lines"}
            Assert.Null(Cell("select LtdNo from dbo.YDT_" & t & " where sLtdNo=@Ltd"))
        Next

        ' The city replaced is the edited unit's, whichever row is selected when OK is pressed.
        m_Db.ExecuteSql("insert into dbo.YDT_hzGroups(sLtdNo,LtdNo,LtdName,LtdShortName,State,City,Code) values('" & m_Ltd & "','A" & m_Ltd & "','甲物流','甲','河北','石家庄','130100'),('" & m_Ltd & "','B" & m_Ltd & "','乙物流','乙','河北','唐山','130200')")
        m_Db.ExecuteSql("insert into dbo.YDT_Group_Lines(sLtdNo,LtdNo,LineCode,LineType) values('" & m_Ltd & "','A" & m_Ltd & "','130100',1)")
        Using f As New frmhzGroups
            f.Show()
            ' Loads partner A for editing, then moves the current row to B before saving.
            DoubleClick(f.dgView, Column(f.dgView, 0).IndexOf("A" & m_Ltd))
            f.dgView.CurrentCell = f.dgView.Rows(Column(f.dgView, 0).IndexOf("B" & m_Ltd)).Cells(0)
            f.cboCity.SelectedValue = "130300"
            ' With the database unreachable, OK shows the connection message. The next press still
            ' saves A's change, so the failed attempt leaves the loaded edit in place.
            Assert.Equal({"不能连接到数据库,请检查数据连接!"}, Offline(Sub() f.btnOK.PerformClick()))
            Assert.Equal({"修改成功!"}, Dialogs.Run(Sub() f.btnOK.PerformClick()))
        End Using
        Assert.Equal("130300", Cell("select LineCode from dbo.YDT_Group_Lines where sLtdNo=@Ltd"))
    End Sub

    <Fact>
    Public Sub SubsidiaryAlsoEntersTheCompanyTable()
        ' mLtdType is set before Show so the form opens in subsidiary mode: the type combo reads
        ' 子公司 and the partner-type combo is disabled.
        Using f As New frmhzGroups With {.mLtdType = 1}
            f.Show()
            Assert.Equal("子公司", f.cboLtdType.Text)
            Assert.False(f.cbohzType.Enabled)
            f.btnNew.PerformClick()
            ' Network search is disabled for subsidiaries.
            Assert.False(f.btnNet.Enabled)
            f.txtLtdName.Text = "唐山分公司"
            f.txtLtdShortName.Text = "唐山"
            f.cboState.SelectedValue = "河北"
            f.cboCity.SelectedValue = "130200"
            Assert.Equal({"添加成功!"}, Dialogs.Run(Sub() f.btnOK.PerformClick()))
            Assert.Equal("子公司", f.dgView.Rows(0).Cells(6).Value)
        End Using
        Dim dt As DataTable = m_Db.ExecuteSqlDt("select LtdNo,LtdShortName,Code,LtdType from dbo.YDT_LtdGroups where ParentLtdNo='" & m_Ltd & "'")
        ' A subsidiary also gets a company row under ParentLtdNo, numbered like a partner, with
        ' LtdType 1. Dispose removes it through that ParentLtdNo.
        Assert.Equal({CurrentLtdID & "0001", "唐山", "130200", 1S}, dt.Rows(0).ItemArray)
        ' Its hzGroups row has hzType 0.
        Assert.Equal(0S, Cell("select hzType from dbo.YDT_hzGroups where sLtdNo=@Ltd"))
    End Sub

    <Fact>
    Public Sub NetworkSearchFillsAPartnerFromTheCompanyTable()
        Dim no As String = "N" & m_Ltd
        ' The company to be found is stored under ParentLtdNo so that Dispose removes it.
        m_Db.ExecuteSql("insert into dbo.YDT_LtdGroups(LtdNo,ParentLtdNo,LtdName,LtdShortName,State,City,Code) values('" & no & "','" & m_Ltd & "','保定快运','保定','河北','保定','130600')")
        Using f As New frmhzGroups
            f.Show()
            f.btnNew.PerformClick()
            f.txtLtdNo.Text = "X" & m_Ltd
            ' An unknown number only shows the not-found message.
            Assert.Equal({"没有找到该单位!"}, Dialogs.Run(Sub() f.btnNet.PerformClick()))
            f.txtLtdNo.Text = no
            ' A known number fills name, short name and city from the company table and sets the
            ' partner type to 网内合作.
            f.btnNet.PerformClick()
            Assert.Equal({"保定快运", "保定", "保定", "网内合作"}, {f.txtLtdName.Text, f.txtLtdShortName.Text, f.cboCity.Text, f.cbohzType.Text})
            Assert.Equal({"添加成功!"}, Dialogs.Run(Sub() f.btnOK.PerformClick()))
        End Using
        Assert.Equal("保定", m_Db.gethzGroupShortName(no, m_Ltd))
    End Sub

    <Fact>
    Public Sub PartnerRefusesMissingFieldsAndRates()
        Using f As New frmhzGroups
            f.Show()
            f.btnNew.PerformClick()
            ' The rate is made non-numeric so it becomes the final failing check once every other
            ' field is filled.
            f.txtTFInbl.Text = "十"
            Dim shown As New List(Of String)
            ' Each step fills one more field, in validation order. The first empties the number
            ' that btnNew filled in.
            Dim steps As Action() = {
                Sub() f.txtLtdNo.Text = "",
                Sub() f.txtLtdNo.Text = CurrentLtdID & "0001",
                Sub() f.txtLtdName.Text = "顺达物流",
                Sub() f.txtLtdShortName.Text = "顺达",
                Sub() f.cboState.SelectedValue = "河北",
                Sub() f.cboCity.SelectedValue = "130100",
                Sub() f.cbohzType.SelectedValue = "1"}
            ' OK is pressed after each step, so each step yields the one message for the next
            ' missing field. Seven steps give the seven messages asserted below.
            For Each s As Action In steps
                s()
                shown.AddRange(Dialogs.Run(Sub() f.btnOK.PerformClick()))
            Next
            Assert.Equal({"单位编号不能为空!", "单位名称不能为空!", "单位简称不能为空!", "请选择省份!", "请选择城市!", "请选择合作类型!", "请输入运费提成!"}, shown)
        End Using
        Assert.Null(Cell("select LtdNo from dbo.YDT_hzGroups where sLtdNo=@Ltd"))
    End Sub

    <Fact>
    Public Sub GoodsNameAddsEditsAndDeletesAName()
        Using f As New frmGoodsName
            f.Show()
            f.btnNew.PerformClick()
            ' New goods numbers begin with the logged-in user's number.
            Dim no As String = f.txtEDNo.Text
            Assert.StartsWith("u" & m_Ltd, no)
            f.txtEDName.Text = "电器"
            f.txtNote.Text = "易碎"
            f.chkStoped.Checked = True
            Assert.Equal({"添加成功!"}, Dialogs.Run(Sub() f.btnOK.PerformClick()))
            ' The ticked chkStoped shows as 1S in column 2.
            Assert.Equal({no, "电器", 1S, "易碎"}, RowValues(f.dgView, 0, 0, 1, 2, 3))

            DoubleClick(f.dgView, 0)
            f.txtEDName.Text = "家电"
            f.chkStoped.Checked = False
            Assert.Equal({"修改成功!"}, Dialogs.Run(Sub() f.btnOK.PerformClick()))
            ' The saved row carries the company and user of the login and IsPublic 0. The
            ' untouched note is kept through the edit.
            Assert.Equal({"家电", "易碎", m_Ltd, "u" & m_Ltd, 0S}, m_Db.ExecuteSqlDt("select GName,GNote,sLtdNo,UserNo,IsPublic from dbo.YDT_GoodsName where GNo='" & no & "'").Rows(0).ItemArray)

            Assert.Equal({"确实要删除该货物名称吗?", "删除成功!"}, Delete(f.dgView, f.btnDel))
            Assert.Equal(0, f.dgView.Rows.Count)

            ' After the 99th name the numbers go on with three digits.
            m_Db.ExecuteSql("insert into dbo.YDT_GoodsName(GNo,GName,sLtdNo,UserNo) values('u" & m_Ltd & "99','灯具','" & m_Ltd & "','u" & m_Ltd & "')")
            f.btnNew.PerformClick()
            Assert.Equal("u" & m_Ltd & "100", f.txtEDNo.Text)
            f.txtEDName.Text = "箱包"
            Assert.Equal({"添加成功!"}, Dialogs.Run(Sub() f.btnOK.PerformClick()))
            f.btnNew.PerformClick()
            Assert.Equal("u" & m_Ltd & "101", f.txtEDNo.Text)
            ' These rows are removed here because the form is still open and its grid holds them.
            m_Db.ExecuteSql("delete from dbo.YDT_GoodsName where sLtdNo='" & m_Ltd & "'")
        End Using
        Assert.Null(Cell("select GNo from dbo.YDT_GoodsName where sLtdNo=@Ltd"))
    End Sub

    <Fact>
    Public Sub GoodsNameRefusesNoNumberOrName()
        Using f As New frmGoodsName
            f.Show()
            ' Pressing OK before New fails on the empty number.
            Assert.Equal({"编号不能为空!"}, Dialogs.Run(Sub() f.btnOK.PerformClick()))
            f.btnNew.PerformClick()
            ' After New fills the number, the name is checked next.
            Assert.Equal({"请输入名称!"}, Dialogs.Run(Sub() f.btnOK.PerformClick()))
        End Using
        Assert.Null(Cell("select GNo from dbo.YDT_GoodsName where sLtdNo=@Ltd"))
    End Sub

    ''' <summary>Partner P, lines 130100 石家庄 and 130200 唐山, line types 1 干线 and 2 支线.</summary>
    Private Function AddPartnerAndLines(Optional ByVal yfBlin As Single = 0) As String
        Dim p As String = "P" & m_Ltd
        m_Db.ExecuteSql("insert into dbo.YDT_hzGroups(sLtdNo,LtdNo,LtdName,LtdShortName,YFBlin) values('" & m_Ltd & "','" & p & "','顺达物流','顺达'," & yfBlin & ")")
        m_Db.ExecuteSql("insert into dbo.YDT_Lines(sLtdNo,LineID,LineName,State,LineCode) values('" & m_Ltd & "',1,'石家庄','河北','130100')")
        m_Db.ExecuteSql("insert into dbo.YDT_Lines(sLtdNo,LineID,LineName,State,LineCode) values('" & m_Ltd & "',2,'唐山','河北','130200')")
        m_Db.ExecuteSql("insert into dbo.YDT_LineType(sLtdNo,TypeID,TypeName) values('" & m_Ltd & "',1,'干线')")
        m_Db.ExecuteSql("insert into dbo.YDT_LineType(sLtdNo,TypeID,TypeName) values('" & m_Ltd & "',2,'支线')")
        Return p
    End Function

    <Fact>
    Public Sub LineSetAssignsALineToAPartnerEditsAndDeletesIt()
        Dim p As String = AddPartnerAndLines()
        Using f As New frmLineSet
            f.Show()
            f.cboEndLtdNo.SelectedValue = p
            ' The grid always ends with a summary row whose column 1 holds the record count, so an
            ' empty list still has row 0.
            Assert.Equal("共0条记录", f.dgView.Rows(0).Cells(1).Value)
            f.btnNew.PerformClick()
            f.cboLines.SelectedValue = "130100"
            f.cboLineType.SelectedValue = "1"
            Assert.Equal({"添加成功!"}, Dialogs.Run(Sub() f.btnOK.PerformClick()))
            ' Columns 0–5 are partner number, short name, line code, line name, type name and
            ' stopped flag (否/是).
            Assert.Equal({p, "顺达", "130100", "石家庄", "干线", "否"}, RowValues(f.dgView, 0, 0, 1, 2, 3, 4, 5))

            DoubleClick(f.dgView, 0)
            f.cboLineType.SelectedValue = "2"
            f.chkStop.Checked = True
            Assert.Equal({"修改成功!"}, Dialogs.Run(Sub() f.btnOK.PerformClick()))
            Assert.Equal({"支线", "是"}, RowValues(f.dgView, 0, 4, 5))
            ' The table keeps LineType as an Integer and IsStop as a Short.
            Assert.Equal({2, 1S}, m_Db.ExecuteSqlDt("select LineType,IsStop from dbo.YDT_Group_Lines where sLtdNo='" & m_Ltd & "'").Rows(0).ItemArray)

            Assert.Equal({"确实要删除该线路设置吗?", "删除成功!"}, Delete(f.dgView, f.btnDel))
            Assert.Equal("共0条记录", f.dgView.Rows(0).Cells(1).Value)
        End Using
        Assert.Null(Cell("select LtdNo from dbo.YDT_Group_Lines where sLtdNo=@Ltd"))

        ' A row of another partner than the one chosen is edited as it was listed.
        m_Db.ExecuteSql("insert into dbo.YDT_hzGroups(sLtdNo,LtdNo,LtdShortName) values('" & m_Ltd & "','Q" & m_Ltd & "','通达')")
        m_Db.ExecuteSql("insert into dbo.YDT_Group_Lines(sLtdNo,LtdNo,LineCode,LineType) values('" & m_Ltd & "','Q" & m_Ltd & "','130100',1)")
        m_Db.ExecuteSql("insert into dbo.YDT_Group_Lines(sLtdNo,LtdNo,LineCode,LineType,IsStop) values('" & m_Ltd & "','" & p & "','130200',2,1)")
        Using f As New frmLineSet
            f.Show()
            ' No partner is chosen on this form, yet double-clicking Q's row loads Q, its line and
            ' type. The unset IsStop reads as unticked.
            DoubleClick(f.dgView, Column(f.dgView, 0).IndexOf("Q" & m_Ltd))
            Assert.Equal({"Q" & m_Ltd, "130100", "1", False}, {f.cboEndLtdNo.SelectedValue, f.cboLines.SelectedValue, f.cboLineType.SelectedValue, f.chkStop.Checked})
        End Using
    End Sub

    <Fact>
    Public Sub LineSetRefusesMissingChoicesAndADuplicate()
        Dim p As String = AddPartnerAndLines()
        m_Db.ExecuteSql("insert into dbo.YDT_Group_Lines(sLtdNo,LtdNo,LineCode,LineType) values('" & m_Ltd & "','" & p & "','130100',1)")
        Using f As New frmLineSet
            f.Show()
            ' With one row listed, the summary row is row 1.
            Assert.Equal("共1条记录", f.dgView.Rows(1).Cells(1).Value)
            f.btnNew.PerformClick()
            ' The checks run in order: partner, then line, then line type.
            Assert.Equal({"请选择合作单位!"}, Dialogs.Run(Sub() f.btnOK.PerformClick()))
            f.cboEndLtdNo.SelectedValue = p
            Assert.Equal({"请选择线路!"}, Dialogs.Run(Sub() f.btnOK.PerformClick()))
            f.cboLines.SelectedValue = "130100"
            Assert.Equal({"请选择线路类型!"}, Dialogs.Run(Sub() f.btnOK.PerformClick()))
            f.cboLineType.SelectedValue = "2"
            ' Duplicates are judged by partner and line alone. A different type on the same line
            ' is still refused, and the stored type stays 1.
            Assert.Equal({"该线路已经存在!"}, Dialogs.Run(Sub() f.btnOK.PerformClick()))
        End Using
        Assert.Equal(1, Cell("select LineType from dbo.YDT_Group_Lines where sLtdNo=@Ltd"))
    End Sub

    <Fact>
    Public Sub ArrivalRatioIsSavedEditedAndDeleted()
        Dim p As String = AddPartnerAndLines()
        Using f As New frmDHBl
            f.Show()
            f.cboEndLtdNo.SelectedValue = p
            f.btnNew.PerformClick()
            ' New offers a ratio of 20 before any line is chosen.
            Assert.Equal("20", f.txtbL.Text)
            f.cboLines.SelectedValue = "130100"
            f.txtbL.Text = "15"
            Assert.Equal({"添加成功!"}, Dialogs.Run(Sub() f.btnOK.PerformClick()))
            ' The ratio column holds a Single (15.0F), not formatted text.
            Assert.Equal({p, "顺达", "130100", "石家庄", 15.0F}, RowValues(f.dgView, 0, 0, 1, 2, 3, 4))

            DoubleClick(f.dgView, 0)
            f.txtbL.Text = "12.5"
            Assert.Equal({"修改成功!"}, Dialogs.Run(Sub() f.btnOK.PerformClick()))
            ' The grid row is updated in place after an edit, and the table holds the same 12.5.
            Assert.Equal(12.5F, f.dgView.Rows(0).Cells(4).Value)
            Assert.Equal(12.5F, Cell("select Bl from dbo.YDT_DHBl where sLtdNo=@Ltd and LineCode='130100'"))

            Assert.Equal({"确实要删除该分成比吗?", "删除成功!"}, Delete(f.dgView, f.btnDel))
            Assert.Equal("共0条记录", f.dgView.Rows(0).Cells(1).Value)
        End Using
        Assert.Null(Cell("select Bl from dbo.YDT_DHBl where sLtdNo=@Ltd"))

        ' A row of another company than the one chosen is edited as it was listed.
        m_Db.ExecuteSql("insert into dbo.YDT_hzGroups(sLtdNo,LtdNo,LtdShortName) values('" & m_Ltd & "','Q" & m_Ltd & "','通达')")
        m_Db.ExecuteSql("insert into dbo.YDT_DHBl(sLtdNo,LtdNo,LineCode,Bl) values('" & m_Ltd & "','Q" & m_Ltd & "','130100',20)")
        m_Db.ExecuteSql("insert into dbo.YDT_DHBl(sLtdNo,LtdNo,LineCode,Bl) values('" & m_Ltd & "','" & p & "','130200',30)")
        Using f As New frmDHBl
            f.Show()
            DoubleClick(f.dgView, Column(f.dgView, 0).IndexOf("Q" & m_Ltd))
            ' The ratio loads back as the text "20".
            Assert.Equal({"Q" & m_Ltd, "130100", "20"}, {f.cboEndLtdNo.SelectedValue, f.cboLines.SelectedValue, f.txtbL.Text})
        End Using
    End Sub

    <Fact>
    Public Sub ArrivalRatioRefusesMissingChoicesAndADuplicate()
        Dim p As String = AddPartnerAndLines()
        m_Db.ExecuteSql("insert into dbo.YDT_DHBl(sLtdNo,LtdNo,LineCode,Bl) values('" & m_Ltd & "','" & p & "','130100',20)")
        Using f As New frmDHBl
            f.Show()
            ' With one row listed, the summary row is row 1.
            Assert.Equal("共1条记录", f.dgView.Rows(1).Cells(1).Value)
            f.btnNew.PerformClick()
            Assert.Equal({"请选择合作单位!"}, Dialogs.Run(Sub() f.btnOK.PerformClick()))
            f.cboEndLtdNo.SelectedValue = p
            Assert.Equal({"请选择线路!"}, Dialogs.Run(Sub() f.btnOK.PerformClick()))
            f.cboLines.SelectedValue = "130100"
            ' As on the line-assignment form, one ratio is allowed for each partner and line.
            Assert.Equal({"该线路已经存在!"}, Dialogs.Run(Sub() f.btnOK.PerformClick()))
        End Using
        Assert.Equal(20.0F, Cell("select Bl from dbo.YDT_DHBl where sLtdNo=@Ltd"))
    End Sub

    ''' <summary>
    ''' An arrival manifest from partner p (truck fee 100) with a collect waybill (TFYF 500, ZYF 50),
    ''' a paid one (YFYF 1000, ZYF 200) and a free one.
    ''' </summary>
    Private Function AddArrivalManifest(ByVal p As String) As String
        ' The manifest number joins the partner, the company and a six-digit sequence.
        Dim z As String = p & "-" & m_Ltd & "-000001"
        m_Db.ExecuteSql("insert into dbo.YDT_DHZDTable(sLtdNo,ZcdNo,SendLtdNo,TruckFee) values('" & m_Ltd & "','" & z & "','" & p & "',100)")
        ' Each string supplies YDNo, YFWay0, TFYF, ZYF, YFYF and YFWay, in that order.
        For Each w As String In {"'YD1',1,500,50,0,'03'", "'YD2',0,0,200,1000,'01'", "'YD3',0,0,0,0,'05'"}
            m_Db.ExecuteSql("insert into dbo.YDT_DHTable(sLtdNo,InNo,YDNo,YFWay0,TFYF,ZYF,YFYF,YFWay) values('" & m_Ltd & "','" & z & "'," & w & ")")
        Next
        Return z
    End Function

    <Fact>
    Public Sub ArrivalFreightSettlementMarksTheManifestAndRecordsTheResult()
        ' The partner's YFBlin is 10, which the settlement shows as its 10% rate.
        Dim p As String = AddPartnerAndLines(10)
        Dim z As String = AddArrivalManifest(p)
        Dim z2 As String = p & "-" & m_Ltd & "-000002"
        ' A second manifest with no waybills stays unsettled and is used to check which row leaves
        ' the list.
        m_Db.ExecuteSql("insert into dbo.YDT_DHZDTable(sLtdNo,ZcdNo,SendLtdNo,TruckFee) values('" & m_Ltd & "','" & z2 & "','" & p & "',0)")
        Using f As New frmDHYFJS
            f.Show()
            ' Saving with no manifest picked is refused.
            Assert.Equal({"单据编号不能为空!"}, Dialogs.Run(Sub() f.btnSave.PerformClick()))
            f.cboEndLtd.SelectedValue = p
            ' Picking the partner lists its unsettled manifests, with status in column 0 and
            ' number in column 2.
            Assert.Equal({"未结算", z}, RowValues(f.dgZYData, 0, 0, 2))
            Assert.Contains("10%", f.lblJSWay.Text)
            ' Double-clicking the manifest loads all three waybills, the free one included.
            DoubleClick(f.dgZYData, 0)
            Assert.Equal(3, f.dgView.Rows.Count)
            Dim totals As Func(Of String()) = Function() {f.txtYFYF.Text, f.txtTFYF.Text, f.txtZYF.Text, f.txtDFJE.Text, f.txtXSJE.Text, f.txtTC.Text, f.txtYSJE.Text}
            ' YFYF 1000 and TFYF 500 come from the paid and collect waybills, and ZYF 250 is 50 +
            ' 200. These totals and the commission of 115 are what the save records.
            Assert.Equal({"1000.0", "500.0", "250.0", "200.0", "450.0", "115.0", "-135.0"}, totals())
            ' Recalculating gives the same figures, so totals loaded by the double-click match a
            ' fresh run.
            f.btnReJS.PerformClick()
            Assert.Equal({"1000.0", "500.0", "250.0", "200.0", "450.0", "115.0", "-135.0"}, totals())
            Assert.Equal({"不能连接到数据库,请检查数据连接!"}, Offline(Sub() f.btnSave.PerformClick()))
            ' The saved manifest leaves the list, whichever row is selected.
            f.dgZYData.CurrentCell = f.dgZYData.Rows(1).Cells(0)
            Assert.Equal({"保存成功"}, Dialogs.Run(Sub() f.btnSave.PerformClick()))
            ' Only z2 is left, both in the list and after a refetch, because z is now marked
            ' settled.
            Assert.Equal({z2}, Column(f.dgZYData, 2))
            f.btngetData.PerformClick()
            Assert.Equal({z2}, Column(f.dgZYData, 2))
        End Using
        Assert.Equal(1S, Cell("select IsYFJS from dbo.YDT_DHZDTable where sLtdNo=@Ltd and ZcdNo='" & z & "'"))
        ' The settlement row keeps the partner, rate 10, commission 115, YSJE 0 and YFJE 135. It
        ' is saved unclosed (IsJZ 0), ready for the month screen.
        Assert.Equal(New Object() {p, 10.0F, 115.0F, 0.0F, 135.0F, 1S, 0S}, m_Db.ExecuteSqlDt("select hzLtdNo,TCBl,sumTC,YSJE,YFJE,YDType,IsJZ from dbo.YDT_YFJSTable where sLtdNo='" & m_Ltd & "' and ZcdNo='" & z & "'").Rows(0).ItemArray)
    End Sub

    <Fact>
    Public Sub ArrivalFreightMonthListsTheSettlementsAndClosesOne()
        Dim p As String = AddPartnerAndLines(10)
        Dim z As String = AddArrivalManifest(p)
        ' Inserted directly with no date column. The date filters below find it only when their
        ' range includes today.
        m_Db.ExecuteSql("insert into dbo.YDT_YFJSTable(sLtdNo,ZcdNo,hzLtdNo,sumYFYF,sumTC,YFJE,YDType) values('" & m_Ltd & "','" & z & "','" & p & "',1000,115,135,1)")
        Using f As New frmDHYFMonth
            f.Show()
            f.cboEndLtd.SelectedValue = p
            f.btnSearch.PerformClick()
            Assert.Equal(z, f.dgView.Rows(0).Cells(0).Value)
            f.chkZDTime.Checked = True
            ' A range starting tomorrow excludes today's settlement.
            f.dtptime11.Value = Today.AddDays(1)
            f.btnSearch.PerformClick()
            Assert.Equal(0, f.dgView.Rows.Count)
            f.dtptime11.Value = Today.AddDays(-1)
            f.dtptime12.Value = Today
            ' State "0" lists settlements not yet closed.
            f.cboState.SelectedValue = "0"
            f.btnSearch.PerformClick()
            ' Columns 0, 2, 8 and 10 show number, YFYF, commission and YFJE as one-decimal text.
            Assert.Equal({z, "1000.0", "115.0", "135.0"}, RowValues(f.dgView, 0, 0, 2, 8, 10))
            ' The summary row follows the data and counts the tickets.
            Assert.Equal("合计共1票", f.dgView.Rows(1).Cells(1).Value)

            f.dgView.CurrentCell = f.dgView.Rows(0).Cells(0)
            ' Closing asks for confirmation. Once it is closed, the record drops out of the open
            ' list and appears under state "1".
            Assert.Equal({"确实要结清该单据的运费吗?"}, Dialogs.Run(Sub() f.tsbMonthYF.PerformClick(), DialogResult.Yes))
            Assert.Equal(0, f.dgView.Rows.Count)
            f.cboState.SelectedValue = "1"
            f.btnSearch.PerformClick()
            Assert.Equal(z, f.dgView.Rows(0).Cells(0).Value)
            ' The printout of the closed list contains the manifest number.
            Assert.Contains(z, Prints.Run(Sub() f.btnPrint1.PerformClick()).Values.Single())

            ' Totals of large amounts keep their cents.
            m_Db.ExecuteSql("insert into dbo.YDT_DHZDTable(sLtdNo,ZcdNo,SendLtdNo) values('" & m_Ltd & "','Z1','" & p & "'),('" & m_Ltd & "','Z2','" & p & "')")
            ' A Single holds about seven significant digits, so summing two 600000.3 values in
            ' Single precision would lose the .6 that this total keeps.
            m_Db.ExecuteSql("insert into dbo.YDT_YFJSTable(sLtdNo,ZcdNo,hzLtdNo,sumYFYF,YDType) values('" & m_Ltd & "','Z1','" & p & "',600000.3,1),('" & m_Ltd & "','Z2','" & p & "',600000.3,1)")
            f.cboState.SelectedValue = "0"
            f.btnSearch.PerformClick()
            ' z is now closed, so Z1 and Z2 fill rows 0 and 1 and the summary is row 2.
            Assert.Equal({"合计共2票", "1200000.6"}, RowValues(f.dgView, 2, 1, 2))
        End Using
        Assert.Equal(1S, Cell("select IsJZ from dbo.YDT_YFJSTable where sLtdNo=@Ltd"))
    End Sub

    <Fact>
    Public Sub TransferWaybillPickerReturnsAnOpenWaybillAndRefusesASettledOne()
        Dim dt As New DataTable
        ' Thirteen text columns, except C2, which is a date.
        For c As Integer = 0 To 12
            dt.Columns.Add("C" & c, If(c = 2, GetType(Date), GetType(String)))
        Next
        dt.Rows.Add("YD1", "1", Today, "北京", "甲", "乙", "100", "10", "01", "备注", "未结", "0", "A1")
        ' The second waybill's C11 is "1", which marks it as settled.
        dt.Rows.Add("YD2", "1", Today, "天津", "丙", "丁", "200", "20", "03", "", "已结", "1", "A2")
        Using f As New frmDHZYHKAddDialog With {.myDTList = dt}
            f.Show()
            ' Column 1 joins C1 and C12 as "1-A1". C8 "01" is shown as 现付, and columns 9 and 10
            ' show C10 then C9.
            Assert.Equal({"1-A1", "现付", "未结", "备注"}, RowValues(f.dgView, 0, 1, 8, 9, 10))
            f.dgView.CurrentCell = f.dgView.Rows(1).Cells(0)
            ' Choosing the settled waybill shows the message and leaves DialogResult at None, so
            ' the dialog stays open.
            Assert.Equal({"此运单代收款及费用已经结清!"}, Dialogs.Run(Sub() f.btnok.PerformClick()))
            Assert.Equal(DialogResult.None, f.DialogResult)
            f.dgView.CurrentCell = f.dgView.Rows(0).Cells(0)
            f.btnok.PerformClick()
            Assert.Equal(DialogResult.OK, f.DialogResult)
            ' Accepting the open waybill returns OK and its row index, 0, in myXH.
            Assert.Equal(0, f.myXH)
        End Using
    End Sub

End Class
