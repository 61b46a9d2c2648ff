' Stand-in for OLE DB / Jet (System.Data.OleDb.OleDbDataAdapter), used only to run this program on
' Linux under Mono: runs the select command against SQLite (Mono.Data.Sqlite) and loads the rows
' into a DataTable. Columns take the type OleDbDataReader gives them (DATETIME columns come back as
' DateTime); a column with no declared type (an expression such as Max(x)) takes the type its
' values have: all whole numbers give Int64, numbers Double, one kind that kind, a mix Object.
Option Strict On

Namespace Global.OleDb

    Public NotInheritable Class OleDbDataAdapter
        Implements IDisposable

        Private m_SelectCommand As OleDbCommand

        Public Sub New()
        End Sub

        Public Sub New(ByVal selectCommand As OleDbCommand)
            m_SelectCommand = selectCommand
        End Sub

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            m_SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub

        Public Property SelectCommand() As OleDbCommand
            Get
                Return m_SelectCommand
            End Get
            Set(ByVal value As OleDbCommand)
                m_SelectCommand = value
            End Set
        End Property

        ''' <summary>Into the DataSet's table "Table".</summary>
        Public Function Fill(ByVal dataSet As DataSet) As Integer
            Return Fill(dataSet, "Table")
        End Function

        ''' <summary>Into the named table of the DataSet, made when missing, added to when present.</summary>
        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Dim table As DataTable
            If dataSet.Tables.Contains(srcTable) Then
                table = dataSet.Tables(srcTable)
            Else
                table = dataSet.Tables.Add(srcTable)
            End If
            Return Fill(table)
        End Function

        ''' <summary>Adds the rows (as unchanged rows) and any missing columns; returns the row count.
        ''' A closed connection is opened for the fill and closed again.</summary>
        Public Function Fill(ByVal dataTable As DataTable) As Integer
            If m_SelectCommand Is Nothing OrElse m_SelectCommand.Connection Is Nothing Then
                Throw New InvalidOperationException("The SelectCommand and its Connection must be set.")
            End If
            Dim conn As OleDbConnection = m_SelectCommand.Connection
            Dim opened As Boolean = False
            If conn.State = ConnectionState.Closed Then
                conn.Open()
                opened = True
            End If
            Try
                Using r As OleDbDataReader = m_SelectCommand.ExecuteReader()
                    Return Load(r, dataTable)
                End Using
            Finally
                If opened Then conn.Close()
            End Try
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

        Private Shared Function Load(ByVal r As OleDbDataReader, ByVal table As DataTable) As Integer
            Dim n As Integer = r.FieldCount
            Dim rows As New List(Of Object())
            While r.Read()
                Dim values(n - 1) As Object
                For i As Integer = 0 To n - 1
                    values(i) = r.GetValue(i)
                Next
                rows.Add(values)
            End While

            Dim columns(n - 1) As DataColumn
            Dim seen As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            For i As Integer = 0 To n - 1
                Dim name As String = r.GetName(i)
                If String.IsNullOrEmpty(name) Then name = "Column" & (i + 1).ToString()
                ' A repeated name in one result becomes name1, name2, ... as a DataAdapter does.
                Dim unique As String = name
                Dim k As Integer = 1
                While seen.Contains(unique)
                    unique = name & k.ToString()
                    k += 1
                End While
                seen.Add(unique)
                If table.Columns.Contains(unique) Then
                    columns(i) = table.Columns(unique)
                Else
                    columns(i) = table.Columns.Add(unique, ColumnType(r, i, rows))
                End If
            Next

            table.BeginLoadData()
            Try
                For Each values As Object() In rows
                    Dim row As DataRow = table.NewRow()
                    For i As Integer = 0 To n - 1
                        row(columns(i)) = values(i)
                    Next
                    table.Rows.Add(row)
                    row.AcceptChanges()
                Next
            Finally
                table.EndLoadData()
            End Try
            Return rows.Count
        End Function

        Private Shared Function ColumnType(ByVal r As OleDbDataReader, ByVal i As Integer, ByVal rows As List(Of Object())) As Type
            If Not String.IsNullOrEmpty(r.DeclaredType(i)) Then Return r.GetFieldType(i)
            Dim kind As Type = Nothing
            For Each values As Object() In rows
                Dim v As Object = values(i)
                If v Is DBNull.Value Then Continue For
                Dim t As Type = v.GetType()
                If kind Is Nothing OrElse kind Is t Then
                    kind = t
                ElseIf IsNumber(kind) AndAlso IsNumber(t) Then
                    kind = GetType(Double)
                Else
                    Return GetType(Object)
                End If
            Next
            If kind Is Nothing Then Return r.GetFieldType(i)
            Return kind
        End Function

        Private Shared Function IsNumber(ByVal t As Type) As Boolean
            Return t Is GetType(Long) OrElse t Is GetType(Integer) OrElse t Is GetType(Double) _
                OrElse t Is GetType(Single) OrElse t Is GetType(Decimal)
        End Function
    End Class

End Namespace
