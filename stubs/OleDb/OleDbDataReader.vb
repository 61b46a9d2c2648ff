' Stand-in for OLE DB / Jet (System.Data.OleDb.OleDbDataReader), used only to run this program on
' Linux under Mono: reads rows from a SQLite (Mono.Data.Sqlite) reader. Columns are typed by their
' declared type (DATETIME/DATE gives DateTime, CURRENCY/MONEY Decimal, BIT/YESNO Boolean, ...);
' a value that Mono.Data.Sqlite cannot convert itself (for example a date stored as text in the
' program's culture rather than ISO 8601) is read as text and converted here.
Option Strict On
Imports System.Globalization
Imports Mono.Data.Sqlite

Namespace Global.OleDb

    Public NotInheritable Class OleDbDataReader
        Implements IDisposable

        Private ReadOnly m_Command As SqliteCommand
        Private ReadOnly m_Inner As SqliteDataReader

        Friend Sub New(ByVal command As SqliteCommand, ByVal inner As SqliteDataReader)
            m_Command = command
            m_Inner = inner
        End Sub

        Public Function Read() As Boolean
            Return m_Inner.Read()
        End Function

        Public ReadOnly Property FieldCount() As Integer
            Get
                Return m_Inner.FieldCount
            End Get
        End Property

        Public Function GetName(ByVal ordinal As Integer) As String
            Return m_Inner.GetName(ordinal)
        End Function

        Public Function GetFieldType(ByVal ordinal As Integer) As Type
            Return m_Inner.GetFieldType(ordinal)
        End Function

        ''' <summary>The value as the column's type, or DBNull.</summary>
        Public Function GetValue(ByVal ordinal As Integer) As Object
            If m_Inner.IsDBNull(ordinal) Then Return DBNull.Value
            Try
                Return m_Inner.GetValue(ordinal)
            Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is InvalidCastException _
                                       OrElse TypeOf ex Is OverflowException
                Return FromText(m_Inner.GetString(ordinal), m_Inner.GetFieldType(ordinal))
            End Try
        End Function

        ''' <summary>Closes the reader and disposes of its command.</summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            m_Inner.Close()
            m_Command.Dispose()
        End Sub

        ''' <summary>The declared type of a result column, "" for an expression.</summary>
        Friend Function DeclaredType(ByVal ordinal As Integer) As String
            Return m_Inner.GetDataTypeName(ordinal)
        End Function

        ''' <summary>Text stored in a typed column: tried in the current culture, then invariant.</summary>
        Private Shared Function FromText(ByVal text As String, ByVal type As Type) As Object
            If type Is GetType(DateTime) Then
                Dim d As DateTime
                If DateTime.TryParse(text, CultureInfo.CurrentCulture, DateTimeStyles.None, d) _
                   OrElse DateTime.TryParse(text, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then
                    Return d
                End If
                Throw New FormatException("Not a date: " & text)
            End If
            If type Is GetType(Boolean) Then
                Dim t As String = text.Trim()
                If String.Equals(t, "true", StringComparison.OrdinalIgnoreCase) _
                   OrElse String.Equals(t, "yes", StringComparison.OrdinalIgnoreCase) Then Return True
                If String.Equals(t, "false", StringComparison.OrdinalIgnoreCase) _
                   OrElse String.Equals(t, "no", StringComparison.OrdinalIgnoreCase) Then Return False
                Return Convert.ToDouble(t, CultureInfo.InvariantCulture) <> 0
            End If
            If type Is GetType(Object) OrElse type Is GetType(String) Then Return text
            Try
                Return Convert.ChangeType(text, type, CultureInfo.CurrentCulture)
            Catch ex As FormatException
                Return Convert.ChangeType(text, type, CultureInfo.InvariantCulture)
            End Try
        End Function
    End Class

End Namespace
