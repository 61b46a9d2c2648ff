' Stand-in for OLE DB / Jet (System.Data.OleDb.OleDbTransaction), used only to run this program on
' Linux under Mono: a SQLite transaction (Mono.Data.Sqlite) on the connection's database file.
Option Strict On
Imports Mono.Data.Sqlite

Namespace Global.OleDb

    Public NotInheritable Class OleDbTransaction
        Implements IDisposable

        Private ReadOnly m_Connection As OleDbConnection
        Private ReadOnly m_Inner As SqliteTransaction

        Friend Sub New(ByVal connection As OleDbConnection, ByVal inner As SqliteTransaction)
            m_Connection = connection
            m_Inner = inner
        End Sub

        Public ReadOnly Property Connection() As OleDbConnection
            Get
                Return m_Connection
            End Get
        End Property

        Public Sub Commit()
            m_Inner.Commit()
        End Sub

        Public Sub Rollback()
            m_Inner.Rollback()
        End Sub

        ''' <summary>Rolls back when neither Commit nor Rollback ran.</summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            m_Inner.Dispose()
        End Sub

        Friend ReadOnly Property Inner() As SqliteTransaction
            Get
                Return m_Inner
            End Get
        End Property
    End Class

End Namespace
