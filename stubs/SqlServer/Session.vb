' Stand-in for Microsoft SQL Server, used only to run BelteFen on Linux: one client connection,
' served by a PostgreSQL connection of its own.
Imports System.Globalization
Imports System.IO
Imports System.Net.Sockets
Imports System.Text
Imports Npgsql
Imports NpgsqlTypes

''' <summary>
''' Serves one TDS client connection on its own thread. Run reads each message and dispatches it by
''' type to prelogin, login, SQL batch, RPC or transaction-manager handling, then sends the gathered
''' tokens back as one reply. Batch and RPC text is split and translated by TSql and run on the
''' PostgreSQL connection that Login opens. The transaction flag, transaction counter and last
''' return status belong to the session.
''' </summary>
Friend Class Session
    Private ReadOnly client As TcpClient
    Private tds As TdsStream
    Private pg As NpgsqlConnection
    Private inTran As Boolean
    Private tranId As Long
    Private lastReturn As Integer

    Public Sub New(c As TcpClient)
        client = c
    End Sub

    Public Sub Run()
        Try
            tds = New TdsStream(client.GetStream())
            Do
                Dim type As Byte
                Dim msg = tds.ReadMessage(type)
                If msg Is Nothing Then Exit Do
                Dim reply As New TokenWriter()
                ' A pooled connection taken again: its open transaction is rolled back.
                If (tds.Status And &H8) <> 0 AndAlso inTran Then
                    inTran = False
                    Exec("ROLLBACK")
                End If
                Select Case type
                    Case 18 : reply.Raw(PreLoginReply())
                    Case 16 : Login(msg, reply)
                    Case 1 : Batch(msg, reply)
                    Case 3 : Rpc(msg, reply)
                    Case 14 : Transaction(msg, reply)
                    Case 6 : reply.Done(TokenWriter.DoneToken, TokenWriter.ATTN, 0, 0)
                    ' Any other message type, such as a bulk load, ends the connection here, where
                    ' SQL Server would serve it.
                    Case Else : Exit Do
                End Select
                tds.WriteMessage(4, reply.ToArray())
            Loop
        Catch ex As Exception
            Log("connection ended: " & ex.Message)
        Finally
            If pg IsNot Nothing Then pg.Dispose()
            client.Dispose()
        End Try
    End Sub

    ''' <summary>VERSION, ENCRYPTION (2: not supported, so nothing is encrypted), INSTOPT, THREADID, MARS.</summary>
    Private Shared Function PreLoginReply() As Byte()
        Dim data = {New Byte() {11, 0, 0, 0, 0, 0}, New Byte() {2}, New Byte() {0}, New Byte() {}, New Byte() {0}}
        Dim b As New List(Of Byte)
        Dim offset = data.Length * 5 + 1
        For i = 0 To data.Length - 1
            b.AddRange({CByte(i), CByte(offset >> 8), CByte(offset And &HFF), 0, CByte(data(i).Length)})
            offset += data(i).Length
        Next
        b.Add(&HFF)
        For Each d In data
            b.AddRange(d)
        Next
        Return b.ToArray()
    End Function

    ''' <summary>
    ''' Only the packet size and database name are read from the login, and the user name and
    ''' password are never checked. Every session also uses the single PostgreSQL database of the
    ''' connection string, whatever database the client names. SQL Server, by contrast,
    ''' authenticates the login and switches to the named database.
    ''' </summary>
    Private Sub Login(msg As Byte(), reply As TokenWriter)
        Dim size = Math.Clamp(BitConverter.ToInt32(msg, 8), 512, 32767)
        Dim db = Encoding.Unicode.GetString(msg, BitConverter.ToUInt16(msg, 68), BitConverter.ToUInt16(msg, 70) * 2)
        If db = "" Then db = "master"
        Try
            pg = New NpgsqlConnection(Program.PgConnectionString)
            pg.Open()
            Program.EnsureCompat(pg)
        Catch ex As Exception
            Log("login failed: " & ex.Message)
            If pg IsNot Nothing Then pg.Dispose()
            pg = Nothing
            reply.ErrorToken("Cannot open database """ & db & """ requested by the login: " & ex.Message)
            reply.Done(TokenWriter.DoneToken, TokenWriter.ERR, 0, 0)
            Return
        End Try
        reply.EnvChange(1, db, "master")
        reply.EnvChange(7, TokenWriter.Collation, New Byte() {})
        reply.LoginAck()
        reply.EnvChange(4, size.ToString(CultureInfo.InvariantCulture), "4096")
        reply.Done(TokenWriter.DoneToken, 0, 0, 0)
        tds.PacketSize = size
    End Sub

    ''' <summary>Positions the reader after ALL_HEADERS.</summary>
    Private Shared Function Body(msg As Byte()) As BinaryReader
        Dim r As New BinaryReader(New MemoryStream(msg))
        Dim total = If(msg.Length >= 4, BitConverter.ToInt32(msg, 0), 0)
        If total >= 4 AndAlso total <= msg.Length Then r.BaseStream.Position = total
        Return r
    End Function

    Private Sub Batch(msg As Byte(), reply As TokenWriter)
        Dim r = Body(msg)
        Dim at = CInt(r.BaseStream.Position)
        Dim ok = Execute(Encoding.Unicode.GetString(msg, at, msg.Length - at), Nothing, reply, TokenWriter.DoneToken)
        reply.Done(TokenWriter.DoneToken, If(ok, 0, TokenWriter.ERR), 0, 0)
    End Sub

    Private Sub Rpc(msg As Byte(), reply As TokenWriter)
        Dim r = Body(msg)
        Do
            Dim ok = False
            Dim more = False
            Try
                Dim nameLength = r.ReadUInt16()
                Dim name As String
                If nameLength = &HFFFF Then
                    Dim id = r.ReadUInt16()
                    ' Only procedure id 10 is recognised. Any other id, such as a
                    ' prepared-statement call, becomes a name that the EXEC path then fails on,
                    ' whereas SQL Server runs it.
                    name = If(id = 10, "sp_executesql", "procedure id " & id)
                Else
                    name = Encoding.Unicode.GetString(r.ReadBytes(nameLength * 2))
                End If
                r.ReadUInt16() ' option flags
                Dim pars As New List(Of KeyValuePair(Of String, Object))
                While r.BaseStream.Position < msg.Length
                    Dim b = msg(CInt(r.BaseStream.Position))
                    If b = &H80 OrElse b = &HFF Then Exit While ' the next request of a batch
                    Dim pname = ReadBVarChar(r)
                    ' Parameter status flags, including output, are discarded, and no output
                    ' values are ever sent back, unlike SQL Server, which returns output
                    ' parameters.
                    r.ReadByte() ' status flags
                    pars.Add(New KeyValuePair(Of String, Object)(pname, ReadValue(r)))
                End While
                more = r.BaseStream.Position < msg.Length
                If more Then r.ReadByte()
                ok = CallRpc(name, pars, reply)
            Catch ex As Exception
                reply.ErrorToken(ex.Message)
                more = False
            End Try
            reply.Done(TokenWriter.DoneProcToken, If(more, TokenWriter.MORE, 0) Or If(ok, 0, TokenWriter.ERR), 0, 0)
            If Not more Then Exit Do
        Loop
    End Sub

    Private Function CallRpc(name As String, pars As List(Of KeyValuePair(Of String, Object)), reply As TokenWriter) As Boolean
        Dim values As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        If name.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) Then
            ' The second parameter, the declaration list, is skipped, so declared types play no
            ' part; every value goes to PostgreSQL as text through PgText.
            For i = 2 To pars.Count - 1
                values(pars(i).Key.TrimStart("@"c)) = pars(i).Value
            Next
            Dim ok = Execute(CStr(pars(0).Value), values, reply, TokenWriter.DoneInProcToken)
            If ok Then reply.ReturnStatus(0)
            Return ok
        End If
        ' A stored procedure: called as EXEC name @a=@a, ... so it goes the same way as EXEC text.
        Dim args As New List(Of String)
        For Each p In pars
            Dim n = p.Key.TrimStart("@"c)
            values(n) = p.Value
            args.Add("@" & n & "=@" & n)
        Next
        If Execute("EXEC " & name & " " & String.Join(",", args), values, reply, TokenWriter.DoneInProcToken) Then
            reply.ReturnStatus(lastReturn)
            Return True
        End If
        Return False
    End Function

    Private Sub Transaction(msg As Byte(), reply As TokenWriter)
        Dim r = Body(msg)
        Try
            Dim request = r.ReadUInt16()
            Select Case request
                Case 5 ' begin
                    Dim iso = r.ReadByte()
                    Dim levels = {"", " ISOLATION LEVEL READ UNCOMMITTED", " ISOLATION LEVEL READ COMMITTED",
                                  " ISOLATION LEVEL REPEATABLE READ", " ISOLATION LEVEL SERIALIZABLE", " ISOLATION LEVEL REPEATABLE READ"}
                    Exec("BEGIN" & If(iso < levels.Length, levels(iso), ""))
                    inTran = True
                    tranId += 1
                    reply.EnvChange(8, BitConverter.GetBytes(tranId), New Byte() {})
                Case 7, 8 ' commit, rollback
                    Dim name = ReadBVarChar(r)
                    If request = 8 AndAlso name <> "" Then
                        Exec("ROLLBACK TO SAVEPOINT """ & name.Replace("""", """""") & """")
                    Else
                        If Not inTran Then Throw New InvalidOperationException("The " & If(request = 7, "COMMIT", "ROLLBACK") &
                                                                                " TRANSACTION request has no corresponding BEGIN TRANSACTION.")
                        inTran = False
                        Exec(If(request = 7, "COMMIT", "ROLLBACK"))
                        reply.EnvChange(CByte(If(request = 7, 9, 10)), New Byte() {}, BitConverter.GetBytes(tranId))
                    End If
                Case 9 ' save
                    Exec("SAVEPOINT """ & ReadBVarChar(r).Replace("""", """""") & """")
                Case Else
                    Throw New NotSupportedException("transaction manager request " & request & " is not supported")
            End Select
            reply.Done(TokenWriter.DoneToken, 0, 0, 0)
        Catch ex As Exception
            reply.ErrorToken(Message(ex))
            reply.Done(TokenWriter.DoneToken, TokenWriter.ERR, 0, 0)
        End Try
    End Sub

    ''' <summary>Runs the statements of a batch; at the first error it writes an ERROR token and
    ''' returns False. Inside a transaction a failed statement is undone alone (by a savepoint),
    ''' as SQL Server leaves the transaction open.</summary>
    Private Function Execute(text As String, values As Dictionary(Of String, Object), reply As TokenWriter, doneToken As Byte) As Boolean
        Dim current As Statement = Nothing
        Try
            If pg Is Nothing Then Throw New InvalidOperationException("not logged in")
            For Each st In TSql.Translate(text)
                current = st
                If Program.Trace Then Log("sql: " & st.Sql)
                Dim cmd As New NpgsqlBatchCommand(st.Sql)
                For Each n In st.Params
                    Dim v As Object = Nothing
                    If values Is Nothing OrElse Not values.TryGetValue(n, v) Then
                        Throw New InvalidOperationException("Must declare the scalar variable ""@" & n & """.")
                    End If
                    cmd.Parameters.Add(New NpgsqlParameter() With {.NpgsqlDbType = NpgsqlDbType.Unknown, .Value = PgText(v)})
                Next
                Using batch As New NpgsqlBatch(pg)
                    ' A procedure's rows affected are the rows its statements changed: the
                    ' transaction's row counters before and after (one implicit transaction).
                    If st.IsProc Then batch.BatchCommands.Add(New NpgsqlBatchCommand(RowCounterSql))
                    batch.BatchCommands.Add(cmd)
                    If st.IsProc Then batch.BatchCommands.Add(New NpgsqlBatchCommand(RowCounterSql))
                    If inTran Then Exec("SAVEPOINT tsql_statement")
                    Try
                        RunStatement(batch, st, reply, doneToken)
                        If inTran Then Exec("RELEASE SAVEPOINT tsql_statement")
                    Catch When inTran
                        Exec("ROLLBACK TO SAVEPOINT tsql_statement")
                        Throw
                    End Try
                End Using
            Next
            Return True
        Catch ex As Exception
            Log("error: " & Message(ex) & If(current Is Nothing, "", " | sql: " & current.Sql))
            reply.ErrorToken(Message(ex))
            Return False
        End Try
    End Function

    Private Const RowCounterSql = "SELECT coalesce(sum(n_tup_ins + n_tup_upd + n_tup_del), 0)::bigint FROM pg_stat_xact_user_tables"

    Private Sub RunStatement(batch As NpgsqlBatch, st As Statement, reply As TokenWriter, doneToken As Byte)
        Const MORE = TokenWriter.MORE, COUNT = TokenWriter.COUNT
        Dim cols As List(Of Column) = Nothing
        Dim rows As New List(Of Object())
        Dim affected As Long
        Using rd = batch.ExecuteReader()
            If st.IsProc Then
                rd.Read()
                Dim before = rd.GetInt64(0)
                rd.NextResult()
                Dim value = If(rd.Read() AndAlso rd.FieldCount > 0, rd.GetValue(0), Nothing)
                lastReturn = If(value Is Nothing OrElse TypeOf value Is DBNull, 0, Convert.ToInt32(value))
                rd.NextResult()
                rd.Read()
                reply.Done(doneToken, MORE Or COUNT, &HE0, rd.GetInt64(0) - before)
                Return
            End If
            If rd.FieldCount > 0 Then
                cols = New List(Of Column)
                For i = 0 To rd.FieldCount - 1
                    cols.Add(New Column With {.Name = Names.Spell(rd.GetName(i), st.Source), .Kind = KindOf(rd.GetFieldType(i))})
                Next
                While rd.Read()
                    Dim v(rd.FieldCount - 1) As Object
                    rd.GetValues(v)
                    rows.Add(v)
                End While
            End If
            rd.Close()
            affected = rd.RecordsAffected
        End Using
        If cols IsNot Nothing Then
            Shape(cols, rows)
            reply.ColMetadata(cols)
            For Each row In rows
                reply.Row(cols, row)
            Next
            reply.Done(doneToken, MORE Or COUNT, &HC1, rows.Count)
        Else
            Dim verb = st.Sql.TrimStart().Split({" "c, ControlChars.Tab, ControlChars.Cr, ControlChars.Lf}, 2)(0).ToLowerInvariant()
            Select Case verb
                Case "insert" : reply.Done(doneToken, MORE Or COUNT, &HC3, affected)
                Case "delete" : reply.Done(doneToken, MORE Or COUNT, &HC4, affected)
                Case "update" : reply.Done(doneToken, MORE Or COUNT, &HC5, affected)
                Case Else : reply.Done(doneToken, MORE, 0, 0)
            End Select
        End If
    End Sub

    Private Shared Function KindOf(t As Type) As ColKind
        If t Is GetType(DateOnly) Then Return ColKind.DateTime
        Select Case Type.GetTypeCode(t)
            Case TypeCode.Int16, TypeCode.Byte, TypeCode.SByte : Return ColKind.Int2
            Case TypeCode.Int32 : Return ColKind.Int4
            Case TypeCode.Int64 : Return ColKind.Int8
            Case TypeCode.Single : Return ColKind.Real
            Case TypeCode.Double : Return ColKind.Float
            Case TypeCode.Decimal : Return ColKind.Decimal
            Case TypeCode.Boolean : Return ColKind.Bit
            Case TypeCode.DateTime : Return ColKind.DateTime
            Case Else : Return ColKind.NVarChar
        End Select
    End Function

    ''' <summary>Fits the columns to the values: bigint that fits is int (as COUNT is in SQL
    ''' Server), numeric gets the largest scale, long text is nvarchar(max), other types are text.</summary>
    Private Shared Sub Shape(cols As List(Of Column), rows As List(Of Object()))
        For i = 0 To cols.Count - 1
            Dim c = cols(i), k = i
            If c.Kind = ColKind.Int8 AndAlso rows.All(Function(r) TypeOf r(k) IsNot Long OrElse Math.Abs(CLng(r(k))) <= Integer.MaxValue) Then c.Kind = ColKind.Int4
            For Each r In rows
                Dim v = r(i)
                If v Is Nothing OrElse TypeOf v Is DBNull Then Continue For
                Select Case c.Kind
                    Case ColKind.Decimal
                        c.Scale = Math.Min(Math.Max(c.Scale, (Decimal.GetBits(CDec(v))(3) >> 16) And &HFF), 28)
                    Case ColKind.DateTime
                        If TypeOf v Is DateOnly Then r(i) = CType(v, DateOnly).ToDateTime(TimeOnly.MinValue) : Continue For
                        If CDate(v).Kind = DateTimeKind.Utc Then r(i) = CDate(v).ToLocalTime()
                    Case ColKind.NVarChar, ColKind.NVarCharMax
                        If TypeOf v IsNot String Then r(i) = Convert.ToString(v, CultureInfo.InvariantCulture)
                        If CStr(r(i)).Length > 4000 Then c.Kind = ColKind.NVarCharMax
                End Select
            Next
        Next
    End Sub

    ''' <summary>Every parameter goes to PostgreSQL as text of unknown type, so the server reads
    ''' it as whatever the column or function argument needs.</summary>
    Private Shared Function PgText(v As Object) As Object
        Dim inv = CultureInfo.InvariantCulture
        If v Is Nothing OrElse TypeOf v Is DBNull Then Return DBNull.Value
        If TypeOf v Is String Then Return v
        If TypeOf v Is Boolean Then Return If(CBool(v), "1", "0")
        If TypeOf v Is Date Then Return CDate(v).ToString("yyyy-MM-dd HH:mm:ss.ffffff", inv)
        If TypeOf v Is DateTimeOffset Then Return CType(v, DateTimeOffset).ToString("yyyy-MM-dd HH:mm:ss.ffffffzzz", inv)
        If TypeOf v Is Single Then Return CSng(v).ToString("R", inv)
        If TypeOf v Is Double Then Return CDbl(v).ToString("R", inv)
        If TypeOf v Is Byte() Then Return "\x" & Convert.ToHexString(CType(v, Byte()))
        Return Convert.ToString(v, inv)
    End Function

    Private Sub Exec(sql As String)
        Using cmd As New NpgsqlCommand(sql, pg)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Private Shared Function Message(ex As Exception) As String
        Dim pgex = TryCast(ex, PostgresException)
        Return If(pgex IsNot Nothing, pgex.MessageText, ex.Message)
    End Function

    Private Shared Sub Log(text As String)
        Console.WriteLine(Date.Now.ToString("HH:mm:ss ", CultureInfo.InvariantCulture) & text)
    End Sub
End Class
