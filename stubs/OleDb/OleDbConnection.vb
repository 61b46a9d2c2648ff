' Stand-in for OLE DB / Jet (System.Data.OleDb.OleDbConnection), used only to run this program on
' Linux under Mono, whose own System.Data.OleDb throws NotImplementedException. It opens the file
' named by the Jet connection string's Data Source as a SQLite database (Mono.Data.Sqlite with
' Debian's libsqlite3) and hands every statement on to it.
Option Strict On
Imports System.Data.Common
Imports System.IO
Imports Mono.Data.Sqlite

Namespace Global.OleDb

    Public NotInheritable Class OleDbConnection
        Implements IDisposable

        Private m_ConnectionString As String = ""
        Private m_Inner As SqliteConnection

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            m_ConnectionString = If(connectionString, "")
        End Sub

        ''' <summary>A Jet-style string, for example
        ''' "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=C:\data\local.mdb". Only Data Source is
        ''' used; the other keys (Provider, passwords, ...) are accepted and ignored.</summary>
        Public Property ConnectionString() As String
            Get
                Return m_ConnectionString
            End Get
            Set(ByVal value As String)
                If State <> ConnectionState.Closed Then
                    Throw New InvalidOperationException("The connection string cannot be changed while the connection is open.")
                End If
                m_ConnectionString = If(value, "")
            End Set
        End Property

        ''' <summary>The database file: Data Source with backslashes turned into slashes on Linux.</summary>
        Public ReadOnly Property DataSource() As String
            Get
                Dim b As New DbConnectionStringBuilder()
                b.ConnectionString = m_ConnectionString
                Dim v As Object = Nothing
                If Not b.TryGetValue("Data Source", v) OrElse v Is Nothing OrElse CStr(v).Trim() = "" Then
                    Return ""
                End If
                Dim path As String = CStr(v).Trim()
                If System.IO.Path.DirectorySeparatorChar = "/"c Then path = path.Replace("\"c, "/"c)
                Return path
            End Get
        End Property

        Public ReadOnly Property State() As ConnectionState
            Get
                If m_Inner Is Nothing Then Return ConnectionState.Closed
                Return m_Inner.State
            End Get
        End Property

        Public Sub Open()
            If State <> ConnectionState.Closed Then
                Throw New InvalidOperationException("The connection is already open.")
            End If
            Dim path As String = DataSource
            If path = "" Then
                Throw New InvalidOperationException("The connection string has no Data Source.")
            End If
            ' SQLite creates a missing file; the schema is the caller's.
            Dim inner As New SqliteConnection("Data Source=" & path & ";Version=3;")
            inner.Open()
            m_Inner = inner
        End Sub

        ''' <summary>Closing rolls back a transaction still pending, as Jet does.</summary>
        Public Sub Close()
            If m_Inner IsNot Nothing Then
                Dim inner As SqliteConnection = m_Inner
                m_Inner = Nothing
                inner.Dispose()
            End If
        End Sub

        Public Function BeginTransaction() As OleDbTransaction
            Return New OleDbTransaction(Me, OpenInner().BeginTransaction())
        End Function

        Public Function BeginTransaction(ByVal isolationLevel As IsolationLevel) As OleDbTransaction
            Return New OleDbTransaction(Me, OpenInner().BeginTransaction(isolationLevel))
        End Function

        Public Function CreateCommand() As OleDbCommand
            Return New OleDbCommand("", Me)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub

        ''' <summary>The SQLite connection, which must be open.</summary>
        Friend Function OpenInner() As SqliteConnection
            If m_Inner Is Nothing OrElse m_Inner.State <> ConnectionState.Open Then
                Throw New InvalidOperationException("The connection is not open.")
            End If
            Return m_Inner
        End Function
    End Class

End Namespace
