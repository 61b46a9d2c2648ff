' Stand-in for Microsoft SQL Server, used only to run BelteFen on Linux. It speaks the part of
' TDS that System.Data.SqlClient (Mono's, unchanged) uses and hands every statement on to
' PostgreSQL, database beltefen, schema dbo.
'   dotnet SqlServer.dll [port]
' Port: argument, or BELTEFEN_SQL_PORT, or 14330. PostgreSQL: BELTEFEN_PG (an Npgsql connection
' string). Column spellings: BELTEFEN_SCHEMA, or database/schema.sql above this program.
' BELTEFEN_SQL_TRACE=1 logs every statement as sent to PostgreSQL.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports Npgsql

Module Program
    Public PgConnectionString As String
    Public Trace As Boolean
    Private ReadOnly compatLock As New Object()

    Sub Main(args As String())
        Dim port = If(args.Length > 0, args(0), Environment.GetEnvironmentVariable("BELTEFEN_SQL_PORT"))
        Dim pg = Environment.GetEnvironmentVariable("BELTEFEN_PG")
        If String.IsNullOrEmpty(pg) Then pg = "Host=127.0.0.1;Port=55432;Username=postgres;Database=beltefen"
        PgConnectionString = pg & ";Pooling=false;Search Path=dbo,tsql,public;Options=-c DateStyle=ISO,MDY"
        Trace = Environment.GetEnvironmentVariable("BELTEFEN_SQL_TRACE") = "1"
        Dim schema = Environment.GetEnvironmentVariable("BELTEFEN_SCHEMA")
        If String.IsNullOrEmpty(schema) Then schema = FindSchema()
        Names.Load(schema)

        Dim listener As New TcpListener(IPAddress.Loopback, If(String.IsNullOrEmpty(port), 14330, Integer.Parse(port)))
        listener.Start()
        Console.WriteLine("SQL Server stand-in listening on " & listener.LocalEndpoint.ToString() & ", names from " & If(schema, "(none)"))
        Do
            Dim client = listener.AcceptTcpClient()
            client.NoDelay = True
            Dim t As New Thread(AddressOf New Session(client).Run) With {.IsBackground = True}
            t.Start()
        Loop
    End Sub

    Private Function FindSchema() As String
        Dim dir = New DirectoryInfo(AppContext.BaseDirectory)
        While dir IsNot Nothing
            Dim f = Path.Combine(dir.FullName, "database", "schema.sql")
            If File.Exists(f) Then Return f
            dir = dir.Parent
        End While
        Return Nothing
    End Function

    ''' <summary>Creates the T-SQL helpers (schema tsql) in the database when they are missing.</summary>
    Public Sub EnsureCompat(conn As NpgsqlConnection)
        SyncLock compatLock
            Using check As New NpgsqlCommand("SELECT count(*) FROM pg_operator WHERE oprnamespace = to_regnamespace('tsql')", conn)
                If Convert.ToInt32(check.ExecuteScalar()) >= 13 Then Return
            End Using
            Using cmd As New NpgsqlCommand(TSql.CompatOperators(), conn)
                cmd.ExecuteNonQuery()
            End Using
        End SyncLock
    End Sub
End Module
