''' <summary>
''' The shared helpers' rules (YDTCommon, NetReport) and the DBClass members that compute.
''' </summary>
Public Class SharedTests

    <Fact>
    Public Sub NumbersAmountsAndCodesAreWrittenAsTheFormsReadThem()
        ' hjNumber groups thousands with commas and keeps only the decimals the value needs, so
        ' 1234.5 becomes "1,234.5" and not "1,234.50".
        Assert.Equal("1,234.5", hjNumber(1234.5))
        ' With a second argument of 2, strNumber pads to two decimals, so 12 becomes "12.00".
        Assert.Equal("12.00", strNumber(12, 2))
        ' Zero and DBNull both come out as empty text, so a form shows a blank box instead of 0.
        Assert.Equal("", strNumber(0))
        Assert.Equal("", strNumber(DBNull.Value))
        ' Whatever decimals strNumber picks for 12.5, the text has to parse back to the same
        ' Single.
        Assert.Equal(12.5F, Single.Parse(strNumber(12.5F)))
        ' getDXJE writes the amount in Chinese capital numerals. A whole amount ends in 整, and
        ' 1005.5 keeps 零 for its empty hundreds and ends in 伍角 for the half. Zero still gives 零元整.
        Assert.Equal("壹佰伍拾元整", getDXJE(150))
        Assert.Equal("壹仟零伍元伍角", getDXJE(1005.5))
        Assert.Equal("零元整", getDXJE(0))
        ' strYFWay maps payment code "03" to its label 提付, and DBNull to empty text.
        Assert.Equal("提付", strYFWay("03"))
        Assert.Equal("", strYFWay(DBNull.Value))
        ' The three-character code "031" becomes 2, the value a saved waybill with this code holds
        ' in YFWay0.
        Assert.Equal(2, strYFWayToYFWay0("031"))
        ' CleanInput drops spaces, quotes, semicolons and # anywhere in the text, so " a'b;1 2# "
        ' shrinks to "ab12".
        Assert.Equal("ab12", CleanInput(" a'b;1 2# "))
        Assert.Equal("否", strState(0))
    End Sub

    <Fact>
    Public Sub RightsPassTheAdministratorAndUsersHoldingTheCode()
        ' User type 0 passes any right even with an empty list. Type 1 passes only when the code
        ' appears in the comma-separated list: 0302 yes, 0303 no.
        Assert.True(chkQX2(0, "0302", ""))
        Assert.True(chkQX2(1, "0302", "0301,0302"))
        Assert.False(chkQX2(1, "0303", "0301,0302"))
    End Sub

    <Fact>
    Public Sub NextNumbersFollowTheHighestOfTheBranch()
        ' This runs against the real database. The branch code carries the time so that rows left
        ' by other runs don't shift the expected serials.
        Dim db As New DBClass
        Dim ltd As String = "T4" & Now.ToString("HHmmss")
        ' With no rows for the branch, the first waybill number is the branch code followed by
        ' 000001.
        Assert.Equal(ltd & "000001", db.getTopYDNo(ltd, "admin"))
        ' Numbers follow the highest stored one, not a count: a lone 000041 makes the next 000042.
        db.ExecuteSql("insert into dbo.YDT_YDFTable(sLtdNo,YDNo,LNo) values('" & ltd & "','" & ltd & "000041',0)")
        Assert.Equal(ltd & "000042", db.getTopYDNo(ltd, "admin"))
        ' Delivery list numbers have the form station-branch-serial, and -000007 is followed by
        ' -000008.
        Assert.Equal("0009-" & ltd & "-000001", db.getTopDHNo(ltd, "0009"))
        db.ExecuteSql("insert into dbo.YDT_DHZDTable(sLtdNo,ZcdNo) values('" & ltd & "','0009-" & ltd & "-000007')")
        Assert.Equal("0009-" & ltd & "-000008", db.getTopDHNo(ltd, "0009"))
        ' Bank payment numbers are the prefix, today's yyMMdd and a three-digit serial starting at
        ' 001; 009 is followed by 010.
        Dim bankNo As String = "u" & Format(Today, "yyMMdd")
        Assert.Equal(bankNo & "001", db.getTopHKBankNo("u", "", ltd))
        db.ExecuteSql("insert into dbo.YDT_HKFFZDTable(sLtdNo,ZcdNo) values('" & ltd & "','" & bankNo & "009')")
        Assert.Equal(bankNo & "010", db.getTopHKBankNo("u", "", ltd))
        db.ExecuteSql("delete from dbo.YDT_YDFTable where sLtdNo='" & ltd & "'")
        db.ExecuteSql("delete from dbo.YDT_DHZDTable where sLtdNo='" & ltd & "'")
        db.ExecuteSql("delete from dbo.YDT_HKFFZDTable where sLtdNo='" & ltd & "'")
    End Sub

    <Fact>
    Public Sub LineFeesAndPartnerRatiosComeFromTheirRows()
        Dim db As New DBClass
        ' Time-stamped branch code, for the same reason as in the numbering test.
        Dim ltd As String = "T5" & Now.ToString("HHmmss")
        db.ExecuteSql("insert into dbo.YDT_Lines(sLtdNo,LineID,LineName,LineCode,IsFee,FeeType,dsFee) values('" & ltd & "',1,'杭州','330100',1,2,1.5)")
        db.ExecuteSql("insert into dbo.YDT_hzGroups(sLtdNo,LtdNo,LtdShortName,YFBlout,YFBlin) values('" & ltd & "','0007','杭州站',30,40)")
        ' The route is found by its code 330100 within the branch. The reader comes back open and
        ' is closed here before the next calls.
        Dim reader As SqlClient.SqlDataReader = db.getLineFee(ltd, "330100")
        Assert.True(reader.Read())
        Assert.Equal(1.5F, CSng(reader("dsFee")))
        Assert.Equal(2, CInt(reader("FeeType")))
        reader.Close()
        ' Both ratios are read per partner and branch. Partner 0008 has no row, so its ratio is 0.
        Assert.Equal(30.0F, db.gethzGroupYFBlout("0007", ltd))
        Assert.Equal(40.0F, db.gethzGroupYFBlin("0007", ltd))
        Assert.Equal(0.0F, db.gethzGroupYFBlin("0008", ltd))
        Assert.Equal("杭州站", db.gethzGroupShortName("0007", ltd))
        db.ExecuteSql("delete from dbo.YDT_Lines where sLtdNo='" & ltd & "'")
        db.ExecuteSql("delete from dbo.YDT_hzGroups where sLtdNo='" & ltd & "'")
    End Sub

End Class
