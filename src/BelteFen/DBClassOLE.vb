Imports System.Configuration
Imports System.IO
Imports BelteFen.Data.Core

''' <summary>
''' The local receiving database (the OLE DB file named by appSettings OleDbFile), used the way
''' DbObject uses SQL Server: one connection per instance, opened and closed by each call.
''' </summary>
Public Class DBClassOLE
    Private myConnection As OleDb.OleDbConnection

    Public Sub New()
        myConnection = New OleDb.OleDbConnection(GetOleDbConnString())
    End Sub

    ''' <summary>
    ''' Runs an Insert, Update or Delete and returns the number of rows it changed; values fill the
    ''' ? placeholders in order.
    ''' </summary>
    Public Function ExecuteSql(ByVal mySql As String, ByVal ParamArray values() As Object) As Integer
        Dim myCommand As New OleDb.OleDbCommand(mySql, myConnection)
        For Each v As Object In values
            myCommand.Parameters.AddWithValue("?", v)
        Next
        Try
            myConnection.Open()
            Return myCommand.ExecuteNonQuery()
        Catch ex As Exception
            Throw New AppException("执行sql语句:" & mySql & " " & _
                "发生错误:" & ex.Message)
        Finally
            If myConnection.State <> ConnectionState.Closed Then
                myConnection.Close()
            End If
            myCommand.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' The rows of a query, or Nothing when it returns none (as DbObject.ExecuteSqlDt).
    ''' </summary>
    Public Function ExecuteSqlDt(ByVal msql As String, ByVal ParamArray values() As Object) As DataTable
        Dim myAdapter As New OleDb.OleDbDataAdapter(msql, myConnection)
        For Each v As Object In values
            myAdapter.SelectCommand.Parameters.AddWithValue("?", v)
        Next
        Dim myds As New DataSet
        Try
            myConnection.Open()
            myAdapter.Fill(myds, "dt")
            If myds.Tables(0).Rows.Count = 0 Then
                Return Nothing
            End If
            Return myds.Tables(0)
        Catch ex As Exception
            Throw New AppException("执行sql语句:" & msql & " " & _
                "发生错误:" & ex.Message)
        Finally
            myAdapter.Dispose()
            If myConnection.State <> ConnectionState.Closed Then
                myConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' The short name of a partner company (YDT_hzGroups), printed as a waybill's origin; "" when
    ''' the company is not in the local table.
    ''' </summary>
    Public Function gethzLtdName(ByVal uLtdNo As String) As String
        Dim dt As DataTable = ExecuteSqlDt("Select LtdShortName From YDT_hzGroups Where LtdNo=?", uLtdNo & "")
        If dt Is Nothing Then Return ""
        Return Convert.ToString(dt.Rows(0)(0))
    End Function

End Class

''' <summary>
''' The local database file: appSettings OleDbFile, relative to the program's folder. A missing file
''' is made with the local schema the first time it is asked for.
''' </summary>
Public Module OleDbCommon

    ''' <summary>
    ''' The tables and columns the local screens read and write: waybills taken in while offline
    ''' (frmZDAppendYDLocal puts them on a manifest, frmYDUpload sends them to the server), the
    ''' departure manifests they join, the goods names (frmGoodsNameLocal) and the partner names
    ''' printed as a waybill's origin (DBClassOLE.gethzLtdName). Flags are whole numbers, as on the
    ''' server, so frmYDUpload copies them as numbers.
    ''' </summary>
    Private ReadOnly LocalSchema() As String = { _
        "Create Table YDT_YDFTable (" & _
        "YDNo varchar(30) not null primary key," & _
        "shoulitime datetime not null," & _
        "AttachID varchar(30) not null default ''," & _
        "SourceLtdNo varchar(20) not null default ''," & _
        "DDCity varchar(50) not null default ''," & _
        "DZCode varchar(20) not null default ''," & _
        "DZText varchar(100) not null default ''," & _
        "EndLtdNo varchar(20) not null default '0'," & _
        "tyUnitNo varchar(20) not null default '0'," & _
        "tyUnitName varchar(100) not null default ''," & _
        "tyUnitTel varchar(50) not null default ''," & _
        "shUnitNo varchar(20) not null default ''," & _
        "shUnitName varchar(100) not null default ''," & _
        "shUnitTel varchar(50) not null default ''," & _
        "GoodsName varchar(100) not null default ''," & _
        "Jianshu integer not null default 0," & _
        "Package varchar(50) not null default ''," & _
        "YFWay0 integer not null default 0," & _
        "YFYF real not null default 0," & _
        "YFWay varchar(10) not null default ''," & _
        "TFYF real not null default 0," & _
        "DSYF real not null default 0," & _
        "DSFType integer not null default 0," & _
        "YFDaozhan varchar(100) not null default ''," & _
        "DaishouHK real not null default 0," & _
        "IsZS integer not null default 0," & _
        "ZSF real not null default 0," & _
        "ZSFWay integer not null default 0," & _
        "IsBJ integer not null default 0," & _
        "BJF real not null default 0," & _
        "BJE real not null default 0," & _
        "IsBack integer not null default 0," & _
        "BackContent varchar(200) not null default ''," & _
        "IsZZ integer not null default 0," & _
        "CardNo varchar(50) not null default ''," & _
        "UserNo varchar(20) not null default ''," & _
        "YDNote varchar(500) not null default ''," & _
        "IsZD integer not null default 0," & _
        "outNo varchar(30) not null default ''," & _
        "IsUpload integer not null default 0)", _
        "Create Table YDT_FCTable (" & _
        "ZcdNo varchar(30) not null primary key," & _
        "ZDTime datetime," & _
        "EndLtdNo varchar(20) not null default ''," & _
        "TruckNo varchar(50) not null default ''," & _
        "CYRen varchar(50) not null default ''," & _
        "TruckFee real not null default 0," & _
        "Piaoshu integer not null default 0," & _
        "Jianshu integer not null default 0," & _
        "YFYF real not null default 0," & _
        "TFYF real not null default 0," & _
        "DaishouYF real not null default 0," & _
        "DaishouHK real not null default 0," & _
        "ZSF real not null default 0," & _
        "BJF real not null default 0)", _
        "Create Table YDT_GoodsName (" & _
        "GNo varchar(20) not null primary key," & _
        "GName varchar(100) not null default ''," & _
        "GNote varchar(200) not null default ''," & _
        "XuHao integer not null default 0)", _
        "Create Table YDT_hzGroups (" & _
        "LtdNo varchar(20) not null primary key," & _
        "LtdShortName varchar(50) not null default '')"}

    Public Function GetOleDbConnString() As String
        Dim file As String = Path.Combine(Application.StartupPath, ConfigurationManager.AppSettings("OleDbFile"))
        If Not IO.File.Exists(file) Then CreateLocalDb(file)
        Return "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & file
    End Function

    ''' <summary>
    ''' The schema is written to a new file beside the target and moved into place only when every
    ''' table is there, so a failed start leaves no half-made database behind.
    ''' </summary>
    Private Sub CreateLocalDb(ByVal file As String)
        Dim tmp As String = file & ".new"
        If IO.File.Exists(tmp) Then IO.File.Delete(tmp)
        Dim conn As New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & tmp)
        Try
            conn.Open()
            Dim cmd As OleDb.OleDbCommand = conn.CreateCommand()
            For Each sql As String In LocalSchema
                cmd.CommandText = sql
                cmd.ExecuteNonQuery()
            Next
            conn.Close()
            IO.File.Move(tmp, file)
        Catch ex As Exception
            conn.Close()
            If IO.File.Exists(tmp) Then IO.File.Delete(tmp)
            Throw New AppException("创建本地数据库 " & file & " 发生错误:" & ex.Message)
        End Try
    End Sub

End Module
