' Runs SQL text or stored procedures on one SqlConnection built from the string given to the
' constructor, and returns row counts, tables, datasets, readers or single values. Every method
' shares that one connection and opens and closes it around its own work, either directly or
' through the adapter's Fill, so calls must not overlap. A reader returned by ExecuteSqlReader or
' by the reader overload of RunProcedure keeps the connection open until the caller closes that
' reader. Most public methods rethrow failures as AppException with the SQL text in the message,
' which also writes it to the error log. The protected stored-procedure methods let exceptions
' pass unchanged; BuildQueryCommand and BuildIntCommand assemble the commands they execute.
Imports System.Data.SqlClient
Public Class DbObject
#Region "基本"
    Private myConnectionString As String      'sql server连接语句
    Protected myConnection As SqlConnection        '数据库连接     
    Public Sub New(ByVal newConnectionString As String)

        myConnectionString = newConnectionString
        myConnection = New SqlConnection(myConnectionString)
    End Sub

    Public Property ConnectionString() As String
        Get
            Return myConnectionString
        End Get
        Set(ByVal Value As String)
            ' A blank or whitespace-only value is ignored, so both the stored string and the live
            ' connection keep their previous setting.
            If Value.Trim <> "" Then
                myConnectionString = Value
                myConnection.ConnectionString = Value
            End If
        End Set
    End Property


#End Region

#Region "执行sql语句,没有数据返回"
    ''' <summary>
    ''' 当数据库碰到更新、删除、新增命令时用资料集处理会发生异常，
    ''' 解决的方法就是另外打造一个执行不需要数据集返回的语法错误，
    ''' 所以针对delete、update、insert的sql用SqlCommand中的excutenonquery()
    ''' </summary>
    ''' <param name="mySql"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ExecuteSql(ByVal mySql As String) As Integer
        Dim myCommand As New SqlCommand(mySql, myConnection)
        Try
            myConnection.Open()
            ' The return value is the number of rows affected, for example 3 for an UPDATE that
            ' matches three rows.
            ExecuteSql = myCommand.ExecuteNonQuery()
            myConnection.Close()
        Catch ex As Exception
            Throw New AppException("执行sql语句:" & mySql & " " & _
                "发生错误:" & ex.Message)
        Finally
            ' Runs after both success and failure, so the shared connection is closed before the
            ' next call opens it.
            If myConnection.State <> ConnectionState.Closed Then
                myConnection.Close()
            End If
            myCommand.Dispose()
        End Try
    End Function

    Public Function ExecuteSqlDt(ByVal msql As String) As DataTable

        '定義一個DataAdapter
        Dim myAdapter As New SqlDataAdapter(msql, myConnection)
        Dim myds As DataSet
        Dim mydt As New DataTable
        myds = New DataSet
        Try
            myConnection.Open()
            myAdapter.Fill(myds, "dt")
            ' An empty result returns Nothing rather than an empty table, so callers must test for
            ' Nothing; the Finally block still closes the connection.
            If myds.Tables(0).Rows.Count = 0 Then
                Return Nothing
            Else
                mydt = myds.Tables(0)
            End If
            myConnection.Close()  '關閉資料庫
        Catch ex As Exception
            Throw New AppException("执行sql语句:" & msql & " " & _
                "发生错误:" & ex.Message)
        Finally
            myAdapter.Dispose()
            If myConnection.State <> ConnectionState.Closed Then
                myConnection.Close()
            End If
        End Try
        Return mydt
    End Function
#End Region

#Region "返回单一值，为int型"
    Public Function ExeccuteScalar(ByVal mySql As String) As Integer
        Dim myCommand As New SqlCommand(mySql, myConnection)
        Dim result As Integer
        Dim myReader As SqlDataReader
        Try
            myConnection.Open()
            ' CloseConnection ties the connection to the reader, but the Finally block closes the
            ' connection anyway once the row check is done.
            myReader = myCommand.ExecuteReader(CommandBehavior.CloseConnection)
            ' Only tests whether the query yields at least one row: a SELECT returning five rows
            ' gives 1, and one returning none gives 0.
            If myReader.Read Then
                result = 1
            Else
                result = 0
            End If
            Return result
        Catch ex As Exception
            Throw New AppException("执行sql语句:" & mySql & " " & _
                "发生错误:" & ex.Message)
        Finally
            myCommand.Dispose()
            myConnection.Close()
        End Try
    End Function
#End Region

#Region "返回DATASET,不用SqlDataReader,因为SqlDataReader在使用完以后不会自动关闭连接,要程序员自己写"

    Public Function ExecuteSqlDs(ByVal mysql As String, ByVal tableName As String) As DataSet
        Dim myAdapter As New SqlDataAdapter(mysql, myConnection)
        Dim myds As DataSet
        myds = New DataSet
        Try
            myConnection.Open()
            ' Fill names the result table tableName, so callers look it up by that name in the
            ' returned DataSet.
            myAdapter.Fill(myds, tableName)
            myConnection.Close()
            Return myds

        Catch ex As Exception
            Throw New AppException("执行sql语句:" & mysql & " " & _
                "发生错误:" & ex.Message)
        Finally
            myAdapter.Dispose()
            If myConnection.State <> ConnectionState.Closed Then
                myConnection.Close()
            End If
        End Try
    End Function

    Public Sub ExecuteSqlDs(ByVal mySql As String, ByVal mds As DataSet, ByVal tablename As String)
        Dim myAdapter As New SqlDataAdapter(mySql, myConnection)
        Try
            myConnection.Open()
            ' Fills the caller's DataSet, so rows are added to the table named tablename there
            ' rather than to a new DataSet.
            myAdapter.Fill(mds, tablename)
        Catch ex As Exception
            Throw New AppException("执行sql语句:" & mySql & " " & _
                "发生错误:" & ex.Message)
        Finally
            myAdapter.Dispose()
            If myConnection.State <> ConnectionState.Closed Then
                myConnection.Close()
            End If
        End Try
    End Sub

#End Region

#Region "为gridview,datarepeater数个控件的显示返回多个DataSet"

    '===================================================================
    Public Function ExecuteSqldsRepeater(ByVal mysql As String, ByVal repeater1 As Integer, _
                                  ByVal repeater2 As Integer, ByVal tablename As String) As DataSet
        Dim myCommand As New SqlCommand(mysql, myConnection)
        Dim myAdapter As New SqlDataAdapter(myCommand)
        Dim myds As DataSet
        myds = New DataSet
        ' The integers are the start record and the maximum count: 10 and 5 skip the first ten
        ' rows and keep rows 11 to 15. Fill opens and closes the connection itself when it is
        ' closed.
        myAdapter.Fill(myds, repeater1, repeater2, tablename)
        Return myds
    End Function
    Public Function ExcuteSqlChannelRepeater(ByVal sql1 As String, ByVal sql2 As String, _
                                      ByVal myTable1 As String, ByVal myTable2 As String) As DataSet
        Dim myCommand1 As New SqlCommand(sql1, myConnection)
        Dim myCommand2 As New SqlCommand(sql2, myConnection)
        Dim myAdapter1 As New SqlDataAdapter(myCommand1)
        Dim myAdapter2 As New SqlDataAdapter(myCommand2)
        Dim myds As DataSet
        myds = New DataSet

        Try
            ' Both adapters fill the same DataSet one after the other, so the result holds two
            ' tables named by myTable1 and myTable2.
            myAdapter1.Fill(myds, myTable1)
            myAdapter2.Fill(myds, myTable2)
            Return myds
        Catch ex As Exception
            Throw New AppException("执行sql语句,发生错误:" & ex.Message)
        Finally
            myAdapter1.Dispose()
            myAdapter2.Dispose()
        End Try
    End Function
#End Region
    '数据库操作
    Public Function ExecuteSqlReader(ByVal sql As String) As SqlDataReader
        Dim myCommand As New SqlCommand(sql, myConnection)
        Try
            myConnection.Open()
            ' The connection stays open after this returns, and closing the returned reader is
            ' what closes it.
            Return myCommand.ExecuteReader(CommandBehavior.CloseConnection)
        Catch ex As Exception
            myConnection.Close()
            Throw New AppException("执行sql语句:" & sql & " " & _
                "发生错误:" & ex.Message)
        Finally
            myCommand.Dispose()
            ''在使用SqlDataReader对象的时候要手动关闭,否则少一个连接
        End Try
    End Function
    Public Function ExecuteCount(ByVal mysql As String) As Integer
        Dim myCommand As New SqlCommand(mysql, myConnection)
        Try
            myConnection.Open()
            ' ExecuteScalar reads the first column of the first row; a query with no rows yields
            ' Nothing, which CInt turns into 0.
            Return CInt(myCommand.ExecuteScalar)
        Catch ex As Exception
            Throw New AppException("执行sql语句:" & mysql & " " & _
                "发生错误:" & ex.Message)
        Finally
            myCommand.Dispose()
            myConnection.Close()
        End Try
    End Function
    '=================================================================
    Protected Function RunProcedure(ByVal StoredProcName As String, ByVal parameters() As IDataParameter, ByRef rowsAffected As Integer) As Integer
        ' The connection is opened before the Try, so a failed open leaves nothing to close.
        myConnection.Open()
        Try
            Dim command As SqlCommand = BuildIntCommand(StoredProcName, parameters)
            rowsAffected = command.ExecuteNonQuery()
            ' Reads the stored procedure's RETURN value from the parameter added by
            ' BuildIntCommand, after ExecuteNonQuery has filled rowsAffected.
            Return CType(command.Parameters("ReturnValue").Value, Integer)
        Finally
            myConnection.Close()
        End Try
    End Function


    Protected Function RunProcedure(ByVal StoredProcName As String, ByVal Paras() As IDataParameter) As SqlDataReader
        Dim myCommand As SqlCommand = BuildQueryCommand(StoredProcName, Paras)
        myCommand.CommandType = CommandType.StoredProcedure
        Dim returnReader As SqlDataReader
        myConnection.Open()
        Try
            ' On success the connection stays open for the reader; closing the reader closes it,
            ' because of CloseConnection.
            returnReader = myCommand.ExecuteReader(CommandBehavior.CloseConnection)
        Catch
            myConnection.Close()
            Throw
        End Try
        Return returnReader
    End Function

    Protected Function RunProcedure(ByVal StoredProcName As String, ByVal Paras() As IDataParameter, ByVal tableName As String) As DataSet
        Dim DataS As New DataSet()
        myConnection.Open()
        Try
            Dim adapter As New SqlDataAdapter()
            adapter.SelectCommand = BuildQueryCommand(StoredProcName, Paras)
            adapter.Fill(DataS, tableName)
        Finally
            myConnection.Close()
        End Try
        Return DataS
    End Function

    Protected Sub RunProcedure(ByVal StoredProcName As String, ByVal Paras() As IDataParameter, ByVal tableName As String, _
        ByVal DataS As DataSet)
        myConnection.Open()
        Try
            Dim adapter As New SqlDataAdapter()
            ' Uses BuildIntCommand, so the command also carries the ReturnValue parameter, though
            ' only the filled rows are used here.
            adapter.SelectCommand = BuildIntCommand(StoredProcName, Paras)
            adapter.Fill(DataS, tableName)
        Finally
            myConnection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns a stored-procedure command with an extra parameter named ReturnValue, whose
    ''' ReturnValue direction makes it receive the procedure's RETURN value after execution.
    ''' </summary>
    Private Function BuildIntCommand(ByVal StoredProcName As String, ByVal Paras() As IDataParameter) As SqlCommand
        Dim myCommand As SqlCommand = BuildQueryCommand(StoredProcName, Paras)
        Dim p As New SqlParameter()
        With p
            .ParameterName = "ReturnValue"
            .DbType = DbType.Double
            .Size = 4
            .Direction = ParameterDirection.ReturnValue
            .IsNullable = False
            .Precision = 0
            .Scale = 0
            .SourceColumn = String.Empty
            .SourceVersion = DataRowVersion.Default
            .Value = Nothing
        End With
        ' Added after the caller's parameters, and the name must match the one RunProcedure reads
        ' back.
        myCommand.Parameters.Add(p)
        Return myCommand
    End Function

    Private Function BuildQueryCommand(ByVal StoredProcName As String, ByVal parameters() As IDataParameter) As SqlCommand
        Dim cmd As New SqlCommand(StoredProcName, myConnection)
        cmd.CommandType = CommandType.StoredProcedure
        Dim parameter As SqlParameter
        ' The loop variable is a SqlParameter, so each element of parameters must be a
        ' SqlParameter or the cast fails.
        For Each parameter In parameters
            cmd.Parameters.Add(parameter)
        Next
        Return cmd
    End Function

End Class
