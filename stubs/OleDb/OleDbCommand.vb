' Stand-in for OLE DB / Jet (System.Data.OleDb.OleDbCommand), used only to run this program on
' Linux under Mono: each statement is handed on to SQLite (Mono.Data.Sqlite), after JetSql has
' rewritten the Jet idioms the program uses.
Option Strict On
Imports Mono.Data.Sqlite

Namespace Global.OleDb

    Public NotInheritable Class OleDbCommand
        Implements IDisposable

        Private m_CommandText As String = ""
        Private m_Connection As OleDbConnection
        Private m_Transaction As OleDbTransaction
        Private m_CommandType As CommandType = CommandType.Text
        Private m_CommandTimeout As Integer = 30
        Private ReadOnly m_Parameters As New OleDbParameterCollection()

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String)
            CommandText = cmdText
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            m_Connection = connection
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection, ByVal transaction As OleDbTransaction)
            CommandText = cmdText
            m_Connection = connection
            m_Transaction = transaction
        End Sub

        Public Property CommandText() As String
            Get
                Return m_CommandText
            End Get
            Set(ByVal value As String)
                m_CommandText = If(value, "")
            End Set
        End Property

        Public Property Connection() As OleDbConnection
            Get
                Return m_Connection
            End Get
            Set(ByVal value As OleDbConnection)
                m_Connection = value
            End Set
        End Property

        Public Property Transaction() As OleDbTransaction
            Get
                Return m_Transaction
            End Get
            Set(ByVal value As OleDbTransaction)
                m_Transaction = value
            End Set
        End Property

        ''' <summary>Only Text is carried out.</summary>
        Public Property CommandType() As CommandType
            Get
                Return m_CommandType
            End Get
            Set(ByVal value As CommandType)
                m_CommandType = value
            End Set
        End Property

        Public Property CommandTimeout() As Integer
            Get
                Return m_CommandTimeout
            End Get
            Set(ByVal value As Integer)
                m_CommandTimeout = value
            End Set
        End Property

        Public ReadOnly Property Parameters() As OleDbParameterCollection
            Get
                Return m_Parameters
            End Get
        End Property

        ''' <summary>Rows changed by an INSERT, UPDATE or DELETE.</summary>
        Public Function ExecuteNonQuery() As Integer
            Using cmd As SqliteCommand = CreateInner()
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        ''' <summary>The first column of the first row, or Nothing when there is no row.</summary>
        Public Function ExecuteScalar() As Object
            Using r As OleDbDataReader = ExecuteReader()
                If r.Read() AndAlso r.FieldCount > 0 Then Return r.GetValue(0)
                Return Nothing
            End Using
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Return ExecuteReader(CommandBehavior.Default)
        End Function

        ''' <summary>CommandBehavior.CloseConnection closes the connection with the reader.</summary>
        Public Function ExecuteReader(ByVal behavior As CommandBehavior) As OleDbDataReader
            Dim cmd As SqliteCommand = CreateInner()
            Try
                Return New OleDbDataReader(cmd, cmd.ExecuteReader(behavior))
            Catch
                cmd.Dispose()
                Throw
            End Try
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

        ''' <summary>A SQLite command for the current text and parameters: the Jet text is
        ''' translated and its ? placeholders get the parameters in the order they were added
        ''' (their names do not matter, as with Jet).</summary>
        Private Function CreateInner() As SqliteCommand
            If m_Connection Is Nothing Then
                Throw New InvalidOperationException("The command has no Connection.")
            End If
            ' Only CommandType.Text runs here; System.Data.OleDb also carries out StoredProcedure
            ' and TableDirect.
            If m_CommandType <> CommandType.Text Then
                Throw New NotSupportedException("Only CommandType.Text is supported.")
            End If
            Dim placeholders As Integer
            Dim sql As String = JetSql.Translate(m_CommandText, placeholders)
            If placeholders > m_Parameters.Count Then
                Throw New InvalidOperationException("No value given for one or more required parameters.")
            End If
            Dim cmd As New SqliteCommand(sql, m_Connection.OpenInner())
            ' Unlike System.Data.OleDb, this stub does not throw when the command has no
            ' Transaction but its connection has a pending transaction; the command simply runs.
            If m_Transaction IsNot Nothing Then cmd.Transaction = m_Transaction.Inner
            cmd.CommandTimeout = m_CommandTimeout
            For i As Integer = 0 To placeholders - 1
                Dim v As Object = m_Parameters(i).Value
                ' A Value of Nothing is sent as NULL here, where System.Data.OleDb reports that
                ' the parameter has no default value unless DBNull.Value is given.
                cmd.Parameters.Add(New SqliteParameter(JetSql.ParameterName(i), If(v, DBNull.Value)))
            Next
            Return cmd
        End Function
    End Class

    Public NotInheritable Class OleDbParameter
        Private m_ParameterName As String = ""
        Private m_Value As Object

        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String, ByVal value As Object)
            ParameterName = name
            m_Value = value
        End Sub

        ''' <summary>Kept for the caller only: Jet binds by position.</summary>
        Public Property ParameterName() As String
            Get
                Return m_ParameterName
            End Get
            Set(ByVal value As String)
                m_ParameterName = If(value, "")
            End Set
        End Property

        ''' <summary>Nothing is sent as NULL.</summary>
        Public Property Value() As Object
            Get
                Return m_Value
            End Get
            Set(ByVal value As Object)
                m_Value = value
            End Set
        End Property
    End Class

    Public NotInheritable Class OleDbParameterCollection
        Private ReadOnly m_Items As New List(Of OleDbParameter)

        Public ReadOnly Property Count() As Integer
            Get
                Return m_Items.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As OleDbParameter
            Get
                Return m_Items(index)
            End Get
        End Property

        Public Function Add(ByVal parameter As OleDbParameter) As OleDbParameter
            ' This stub accepts Nothing and parameters that already belong to another collection,
            ' which System.Data.OleDb rejects with an exception.
            m_Items.Add(parameter)
            Return parameter
        End Function

        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, value))
        End Function

        Public Sub Clear()
            m_Items.Clear()
        End Sub
    End Class

End Namespace
