Imports System.Data.SqlClient
Imports BelteFen.Data.Core

''' <summary>
''' BelteFen.Data.Core's DbObject as the program uses it, against the SQL Server stand-in.
''' </summary>
Public Class DataCoreTests

    ''' <summary>
    ''' Wraps DbObject so the tests can reach its RunProcedure overloads through public methods.
    ''' </summary>
    Private Class ProcedureDb
        Inherits DbObject
        Public Sub New()
            MyBase.New(YDTCommon.GetConnString())
        End Sub
        Public Function Reader(ByVal name As String) As SqlDataReader
            ' The overload without a row count returns a reader.
            Return RunProcedure(name, New IDataParameter() {})
        End Function
        Public Function Run(ByVal name As String) As Integer
            ' The overload with a row-count argument returns an Integer.
            Return RunProcedure(name, New IDataParameter() {}, 0)
        End Function
        Public Function UpdateLineYFDay(ByVal lineName As String, ByVal amount As Single) As Integer
            Dim rows As Integer
            ' Only the line name and the YFYF amount vary. The partner is "T3", TFYF is 0 and the
            ' date is today.
            Dim paras() As IDataParameter = {New SqlParameter("@LineName", lineName), New SqlParameter("@sLtdNo", "T3"),
                New SqlParameter("@sumYFYFout", amount), New SqlParameter("@sumTFYFout", 0.0F), New SqlParameter("@sDate", Today)}
            ' The result of RunProcedure is returned; the test expects 0 from the first call.
            Return RunProcedure("dbo.yd_UpdateLineYFDay", paras, rows)
        End Function
    End Class

    <Fact>
    Public Sub StatementsQueriesAndReadersGoThroughTheServer()
        Dim db As New DbObject(YDTCommon.GetConnString())
        ' Removes leftovers from an earlier run so the counts below start from zero.
        db.ExecuteSql("delete from dbo.YDT_GoodsName where GNo like 'T3%'")
        Assert.Equal(1, db.ExecuteSql("insert into dbo.YDT_GoodsName(GNo,GName) values('T301','箱包')"))
        Assert.Equal(1, db.ExecuteSql("insert into dbo.YDT_GoodsName(GNo,GName) values('T302','灯具')"))
        Assert.Equal(2, db.ExecuteSql("update dbo.YDT_GoodsName set GNote='x' where GNo like 'T3%'"))
        ' A query with no rows gives Nothing, not an empty table.
        Assert.Null(db.ExecuteSqlDt("select GName from dbo.YDT_GoodsName where GNo='T399'"))
        Assert.Equal("灯具", db.ExecuteSqlDt("select Top 1 GName from dbo.YDT_GoodsName where GNo like 'T3%' order by GNo desc").Rows(0)("GName"))
        Assert.Equal(2, db.ExecuteCount("select count(*) from dbo.YDT_GoodsName where GNo like 'T3%'"))
        ' As asserted, ExeccuteScalar gives 1 when the query finds a row and 0 when it finds none.
        Assert.Equal(1, db.ExeccuteScalar("select GNo from dbo.YDT_GoodsName where GNo='T301'"))
        Assert.Equal(0, db.ExeccuteScalar("select GNo from dbo.YDT_GoodsName where GNo='T399'"))
        Dim ds As DataSet = db.ExecuteSqlDs("select GNo from dbo.YDT_GoodsName where GNo like 'T3%'", "g")
        ' The second fill appends to the same table "g", so it holds 2 + 1 = 3 rows.
        db.ExecuteSqlDs("select GNo from dbo.YDT_GoodsName where GNo='T301'", ds, "g")
        Assert.Equal(3, ds.Tables("g").Rows.Count)
        Dim reader As SqlDataReader = db.ExecuteSqlReader("select GName from dbo.YDT_GoodsName where GNo='T301'")
        Assert.True(reader.Read())
        Assert.Equal("箱包", reader("GName"))
        ' The reader is closed before the next command uses the connection.
        reader.Close()
        Assert.Equal(2, db.ExecuteSql("delete from dbo.YDT_GoodsName where GNo like 'T3%'"))
    End Sub

    <Fact>
    Public Sub ABadStatementRaisesAppExceptionWithTheServerMessage()
        Dim db As New DbObject(YDTCommon.GetConnString())
        ' A failing statement surfaces as AppException carrying the server's text, which names the
        ' missing table.
        Dim ex As AppException = Assert.Throws(Of AppException)(Function() db.ExecuteSql("update dbo.YDT_NoSuchTable set a=1"))
        Assert.Contains("ydt_nosuchtable", ex.Message.ToLower())
        Assert.Equal(0, db.ExecuteCount("select count(*) from dbo.YDT_GoodsName where GNo='T399'"))
        ' A failed reader or procedure leaves the shared connection closed for the next call.
        Assert.Throws(Of AppException)(Function() db.ExecuteSqlReader("select a from dbo.YDT_NoSuchTable"))
        Assert.Equal(0, db.ExecuteCount("select count(*) from dbo.YDT_GoodsName where GNo='T399'"))
        Dim procs As New ProcedureDb
        ' Procedure failures reach the caller as SqlException rather than AppException.
        Assert.ThrowsAny(Of SqlException)(Function() procs.Reader("dbo.yd_NoSuchProc"))
        Assert.ThrowsAny(Of SqlException)(Function() procs.Run("dbo.yd_NoSuchProc"))
        Assert.Equal(0, procs.ExecuteCount("select count(*) from dbo.YDT_GoodsName where GNo='T399'"))
        ' A new connection string is the one the next call uses.
        Dim moved As New DbObject("Data Source=127.0.0.1,1;Initial Catalog=none;User ID=sa;Password=x;Connect Timeout=2")
        moved.ConnectionString = YDTCommon.GetConnString()
        Assert.Equal(0, moved.ExecuteCount("select count(*) from dbo.YDT_GoodsName where GNo='T399'"))
    End Sub

    <Fact>
    Public Sub ATransactionRollsBackItsParameterisedCommand()
        Using conn As New SqlConnection(YDTCommon.GetConnString())
            conn.Open()
            ' Insert and rollback go straight through SqlClient, and a separate DBClass then
            ' checks that the row is absent.
            Dim tx As SqlTransaction = conn.BeginTransaction()
            Dim cmd As New SqlCommand("insert into dbo.YDT_GoodsName(GNo,GName) values(@GNo,@GName)", conn, tx)
            cmd.Parameters.AddWithValue("@GNo", "T398")
            cmd.Parameters.AddWithValue("@GName", "回滚")
            Assert.Equal(1, cmd.ExecuteNonQuery())
            tx.Rollback()
        End Using
        Assert.Null(New DBClass().ExecuteSqlDt("select GNo from dbo.YDT_GoodsName where GNo='T398'"))
    End Sub

    <Fact>
    Public Sub AProcedureAddsToTheDayStatistics()
        Dim db As New ProcedureDb
        ' "T3" plus eight hex characters from a new GUID gives a line name no other run shares.
        Dim line As String = "T3" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Assert.Equal(0, db.UpdateLineYFDay(line, 10))
        db.UpdateLineYFDay(line, -4)
        Dim dt As DataTable = db.ExecuteSqlDt("select sumYFYFout from dbo.YDT_LineYFDay where LineName='" & line & "'")
        ' 10 followed by -4 leaves 6, so the procedure adds to the day's existing row instead of
        ' replacing it.
        Assert.Equal(6.0F, CSng(dt.Rows(0)(0)))
        db.ExecuteSql("delete from dbo.YDT_LineYFDay where LineName='" & line & "'")
    End Sub

End Class
