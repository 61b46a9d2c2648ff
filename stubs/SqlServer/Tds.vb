' Stand-in for Microsoft SQL Server, used only to run BelteFen on Linux: the TDS packets and
' tokens that the client's System.Data.SqlClient reads and writes.
Imports System.IO
Imports System.Numerics
Imports System.Text

''' <summary>Reads whole TDS messages from the socket and writes replies cut into packets.</summary>
Friend Class TdsStream
    Private ReadOnly stream As Stream
    Private packetId As Integer
    Public PacketSize As Integer = 4096
    ''' <summary>Status bits of the first packet of the last message read (0x08 = reset connection).</summary>
    Public Status As Integer

    Public Sub New(s As Stream)
        stream = s
    End Sub

    ''' <summary>Returns the message body, or Nothing when the client has gone.</summary>
    Public Function ReadMessage(ByRef type As Byte) As Byte()
        Dim body As New MemoryStream()
        Dim header(7) As Byte
        Dim first = True
        Do
            If Not ReadExact(header) Then Return Nothing
            type = header(0)
            If first Then Status = header(1)
            first = False
            Dim data((CInt(header(2)) << 8 Or header(3)) - 9) As Byte
            If Not ReadExact(data) Then Return Nothing
            body.Write(data, 0, data.Length)
            If (header(1) And 1) <> 0 Then Return body.ToArray()
        Loop
    End Function

    Private Function ReadExact(buf As Byte()) As Boolean
        Dim n = 0
        While n < buf.Length
            Dim r = stream.Read(buf, n, buf.Length - n)
            If r <= 0 Then Return False
            n += r
        End While
        Return True
    End Function

    Public Sub WriteMessage(type As Byte, data As Byte())
        Dim pos = 0
        Do
            Dim n = Math.Min(PacketSize - 8, data.Length - pos)
            Dim last = pos + n >= data.Length
            Dim packet(n + 7) As Byte
            packet(0) = type
            packet(1) = CByte(If(last, 1, 0))
            packet(2) = CByte((n + 8) >> 8)
            packet(3) = CByte((n + 8) And &HFF)
            ' Header bytes 4 and 5 (SPID) and byte 7 (window) are left zero in every packet here,
            ' unlike SQL Server, which puts the session's SPID in bytes 4 and 5 of each packet it
            ' sends.
            packetId = (packetId + 1) Mod 256
            packet(6) = CByte(packetId)
            Buffer.BlockCopy(data, pos, packet, 8, n)
            stream.Write(packet, 0, packet.Length)
            pos += n
            If last Then Exit Do
        Loop
        stream.Flush()
    End Sub
End Class

Friend Enum ColKind
    Int2
    Int4
    Int8
    Real
    Float
    [Decimal]
    NVarChar
    NVarCharMax
    DateTime
    Bit
End Enum

Friend Class Column
    Public Name As String
    Public Kind As ColKind
    Public Scale As Integer
End Class

''' <summary>Builds the token stream of one reply.</summary>
Friend Class TokenWriter
    Public Const DoneToken As Byte = &HFD, DoneProcToken As Byte = &HFE, DoneInProcToken As Byte = &HFF
    Public Const MORE As Integer = 1, ERR As Integer = 2, COUNT As Integer = &H10, ATTN As Integer = &H20
    ' SQL_Latin1_General_CP1_CI_AS
    Public Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}

    Private ReadOnly buf As New MemoryStream()
    Private ReadOnly w As New BinaryWriter(buf)

    Public Function ToArray() As Byte()
        Return buf.ToArray()
    End Function

    Public Sub Raw(b As Byte())
        w.Write(b)
    End Sub

    Private Sub BVarChar(s As String)
        w.Write(CByte(s.Length))
        w.Write(Encoding.Unicode.GetBytes(s))
    End Sub

    Public Sub Done(token As Byte, status As Integer, curCmd As Integer, rows As Long)
        w.Write(token)
        w.Write(CUShort(status))
        w.Write(CUShort(curCmd))
        w.Write(rows)
    End Sub

    Public Sub EnvChange(type As Byte, newValue As String, oldValue As String)
        w.Write(CByte(&HE3))
        w.Write(CUShort(3 + 2 * (newValue.Length + oldValue.Length)))
        w.Write(type)
        BVarChar(newValue)
        BVarChar(oldValue)
    End Sub

    Public Sub EnvChange(type As Byte, newValue As Byte(), oldValue As Byte())
        w.Write(CByte(&HE3))
        w.Write(CUShort(3 + newValue.Length + oldValue.Length))
        w.Write(type)
        w.Write(CByte(newValue.Length))
        w.Write(newValue)
        w.Write(CByte(oldValue.Length))
        w.Write(oldValue)
    End Sub

    Public Sub ErrorToken(message As String)
        If message.Length > 4000 Then message = message.Substring(0, 4000)
        Const server = "BelteFen"
        w.Write(CByte(&HAA))
        w.Write(CUShort(4 + 1 + 1 + 2 + 2 * message.Length + 1 + 2 * server.Length + 1 + 4))
        w.Write(50000)
        w.Write(CByte(1))  ' state
        w.Write(CByte(16)) ' class: an ordinary error, the connection stays usable
        w.Write(CUShort(message.Length))
        w.Write(Encoding.Unicode.GetBytes(message))
        BVarChar(server)
        BVarChar("")
        w.Write(1)
    End Sub

    Public Sub LoginAck()
        Const prog = "Microsoft SQL Server"
        w.Write(CByte(&HAD))
        w.Write(CUShort(1 + 4 + 1 + 2 * prog.Length + 4))
        w.Write(CByte(1))
        w.Write(New Byte() {&H74, 0, 0, 4}) ' TDS 7.4
        BVarChar(prog)
        w.Write(New Byte() {11, 0, 0, 0})
    End Sub

    Public Sub ReturnStatus(value As Integer)
        w.Write(CByte(&H79))
        w.Write(value)
    End Sub

    Public Sub ColMetadata(cols As List(Of Column))
        w.Write(CByte(&H81))
        w.Write(CUShort(cols.Count))
        For Each c In cols
            w.Write(0UI)          ' user type
            ' These same flags go on every column, whatever the query selected, unlike SQL Server,
            ' which reports each column's own nullability and updatability.
            w.Write(CUShort(&H9)) ' nullable, updatability unknown
            Select Case c.Kind
                Case ColKind.Int2 : w.Write(New Byte() {&H26, 2})
                Case ColKind.Int4 : w.Write(New Byte() {&H26, 4})
                Case ColKind.Int8 : w.Write(New Byte() {&H26, 8})
                Case ColKind.Real : w.Write(New Byte() {&H6D, 4})
                Case ColKind.Float : w.Write(New Byte() {&H6D, 8})
                Case ColKind.Decimal : w.Write(New Byte() {&H6A, 17, 38, CByte(c.Scale)})
                Case ColKind.DateTime : w.Write(New Byte() {&H6F, 8})
                Case ColKind.Bit : w.Write(New Byte() {&H68, 1})
                Case Else
                    w.Write(CByte(&HE7))
                    ' String columns always declare 8000 bytes or the max marker, and all of them
                    ' get the one fixed collation below, unlike SQL Server, which sends each
                    ' column's declared length and collation.
                    w.Write(CUShort(If(c.Kind = ColKind.NVarCharMax, &HFFFF, 8000)))
                    w.Write(Collation)
            End Select
            Dim name = If(c.Name.Length > 128, c.Name.Substring(0, 128), c.Name)
            BVarChar(name)
        Next
    End Sub

    Public Sub Row(cols As List(Of Column), values As Object())
        w.Write(CByte(&HD1))
        For i = 0 To cols.Count - 1
            Dim v = values(i)
            Dim isNull = v Is Nothing OrElse TypeOf v Is DBNull
            Select Case cols(i).Kind
                Case ColKind.NVarChar
                    If isNull Then
                        w.Write(UShort.MaxValue)
                    Else
                        Dim b = Encoding.Unicode.GetBytes(CStr(v))
                        w.Write(CUShort(b.Length))
                        w.Write(b)
                    End If
                Case ColKind.NVarCharMax
                    If isNull Then
                        w.Write(ULong.MaxValue)
                    Else
                        Dim b = Encoding.Unicode.GetBytes(CStr(v))
                        w.Write(CULng(b.Length))
                        If b.Length > 0 Then
                            w.Write(b.Length)
                            w.Write(b)
                        End If
                        w.Write(0)
                    End If
                Case Else
                    If isNull Then
                        w.Write(CByte(0))
                        Continue For
                    End If
                    Select Case cols(i).Kind
                        Case ColKind.Int2 : w.Write(CByte(2)) : w.Write(Convert.ToInt16(v))
                        Case ColKind.Int4 : w.Write(CByte(4)) : w.Write(Convert.ToInt32(v))
                        Case ColKind.Int8 : w.Write(CByte(8)) : w.Write(Convert.ToInt64(v))
                        Case ColKind.Real : w.Write(CByte(4)) : w.Write(Convert.ToSingle(v))
                        Case ColKind.Float : w.Write(CByte(8)) : w.Write(Convert.ToDouble(v))
                        Case ColKind.Bit : w.Write(CByte(1)) : w.Write(CByte(If(CBool(v), 1, 0)))
                        Case ColKind.Decimal : WriteDecimal(CDec(v), cols(i).Scale)
                        Case ColKind.DateTime : WriteDateTime(CDate(v))
                    End Select
            End Select
        Next
    End Sub

    Private Sub WriteDecimal(d As Decimal, scale As Integer)
        ' The value times 10^scale, as a whole number.
        Dim bits = Decimal.GetBits(d)
        Dim own = (bits(3) >> 16) And &HFF
        Dim mag = New BigInteger(CUInt(bits(0))) + (New BigInteger(CUInt(bits(1))) << 32) + (New BigInteger(CUInt(bits(2))) << 64)
        If scale >= own Then
            mag *= BigInteger.Pow(10, scale - own)
        Else
            mag = BigInteger.Divide(mag + BigInteger.Pow(10, own - scale) / 2, BigInteger.Pow(10, own - scale))
        End If
        Dim b = mag.ToByteArray()
        Dim fixed(15) As Byte
        Array.Copy(b, fixed, Math.Min(16, b.Length))
        w.Write(CByte(17))
        w.Write(CByte(If(d < 0, 0, 1)))
        w.Write(fixed)
    End Sub

    Private Sub WriteDateTime(d As Date)
        Dim days = (d.Date - New Date(1900, 1, 1)).Days
        Dim ticks = CLng(Math.Round(d.TimeOfDay.Ticks * 300.0 / TimeSpan.TicksPerSecond))
        If ticks >= 300L * 86400 Then
            days += 1
            ticks -= 300L * 86400
        End If
        w.Write(CByte(8))
        w.Write(days)
        w.Write(CUInt(ticks))
    End Sub
End Class

''' <summary>Reads the typed values of RPC parameters.</summary>
Friend Module TdsValues
    ''' <summary>
    ''' Varchar and text parameters are decoded as Latin-1 whatever collation the client sends,
    ''' unlike SQL Server, which uses the code page of that collation.
    ''' </summary>
    Private ReadOnly Ansi As Encoding = Encoding.Latin1

    Public Function ReadBVarChar(r As BinaryReader) As String
        Return Encoding.Unicode.GetString(r.ReadBytes(r.ReadByte() * 2))
    End Function

    ''' <summary>Reads TYPE_INFO and the value after it; NULL gives DBNull.</summary>
    Public Function ReadValue(r As BinaryReader) As Object
        Dim t = r.ReadByte()
        Select Case t
            Case &H1F : Return DBNull.Value
            Case &H30 : Return r.ReadByte()
            Case &H32 : Return r.ReadByte() <> 0
            Case &H34 : Return r.ReadInt16()
            Case &H38 : Return r.ReadInt32()
            Case &H7F : Return r.ReadInt64()
            Case &H3B : Return r.ReadSingle()
            Case &H3E : Return r.ReadDouble()
            Case &H3D : Return ReadDateTime(r, 8)
            Case &H3A : Return ReadDateTime(r, 4)
            Case &H3C : Return ReadMoney(r, 8)
            Case &H7A : Return ReadMoney(r, 4)
            Case &H26, &H68, &H6D, &H6E, &H6F, &H24
                r.ReadByte()
                Dim len = r.ReadByte()
                If len = 0 Then Return DBNull.Value
                Select Case t
                    Case &H26
                        Select Case len
                            Case 1 : Return r.ReadByte()
                            Case 2 : Return r.ReadInt16()
                            Case 4 : Return r.ReadInt32()
                            Case Else : Return r.ReadInt64()
                        End Select
                    Case &H68 : Return r.ReadByte() <> 0
                    Case &H6D : Return If(len = 4, CDbl(r.ReadSingle()), r.ReadDouble())
                    Case &H6E : Return ReadMoney(r, len)
                    Case &H6F : Return ReadDateTime(r, len)
                    Case Else : Return New Guid(r.ReadBytes(16))
                End Select
            Case &H6A, &H6C
                r.ReadByte()
                r.ReadByte()
                Dim scale = r.ReadByte()
                Dim len = r.ReadByte()
                If len = 0 Then Return DBNull.Value
                Dim positive = r.ReadByte() = 1
                Dim mag = r.ReadBytes(len - 1)
                Dim n = New BigInteger(mag.Concat(New Byte() {0}).ToArray())
                Dim d = CDec(n) / CDec(BigInteger.Pow(10, scale))
                Return If(positive, d, -d)
            Case &H28
                If r.ReadByte() = 0 Then Return DBNull.Value
                Return New Date(1, 1, 1).AddDays(ReadUInt(r, 3))
            Case &H29, &H2A, &H2B
                Dim scale = r.ReadByte()
                Dim len = r.ReadByte()
                If len = 0 Then Return DBNull.Value
                Dim timeLen = If(scale <= 2, 3, If(scale <= 4, 4, 5))
                Dim time = ReadUInt(r, timeLen) * CLng(Math.Pow(10, 7 - scale))
                If t = &H29 Then Return New TimeSpan(time)
                Dim d = New Date(1, 1, 1).AddDays(ReadUInt(r, 3)).AddTicks(time)
                If t = &H2A Then Return d
                Return New DateTimeOffset(d, TimeSpan.Zero).ToOffset(TimeSpan.FromMinutes(r.ReadInt16()))
            Case &HA7, &HAF, &HE7, &HEF, &HA5, &HAD
                Dim max = r.ReadUInt16()
                If t <> &HA5 AndAlso t <> &HAD Then r.ReadBytes(5)
                Dim data As Byte()
                If max = &HFFFF Then
                    data = ReadPlp(r)
                Else
                    Dim len = r.ReadUInt16()
                    data = If(len = &HFFFF, Nothing, r.ReadBytes(len))
                End If
                Return Decode(t, data)
            Case &H22, &H23, &H63
                r.ReadInt32()
                If t <> &H22 Then r.ReadBytes(5)
                Dim len = r.ReadInt32()
                Return Decode(t, If(len = -1, Nothing, r.ReadBytes(len)))
            Case Else
                ' Types missing from this Select, such as sql_variant or table-valued parameters,
                ' end the call with this exception, although SQL Server accepts them as RPC
                ' parameters.
                Throw New NotSupportedException("parameter type 0x" & t.ToString("X2") & " is not supported")
        End Select
    End Function

    Private Function Decode(t As Byte, data As Byte()) As Object
        If data Is Nothing Then Return DBNull.Value
        Select Case t
            Case &HE7, &HEF, &H63 : Return Encoding.Unicode.GetString(data)
            Case &HA7, &HAF, &H23 : Return Ansi.GetString(data)
            Case Else : Return data
        End Select
    End Function

    Private Function ReadPlp(r As BinaryReader) As Byte()
        If r.ReadUInt64() = ULong.MaxValue Then Return Nothing
        Dim ms As New MemoryStream()
        Do
            Dim chunk = r.ReadInt32()
            If chunk = 0 Then Return ms.ToArray()
            ms.Write(r.ReadBytes(chunk))
        Loop
    End Function

    Private Function ReadUInt(r As BinaryReader, bytes As Integer) As Long
        Dim v = 0L
        For i = 0 To bytes - 1
            v = v Or (CLng(r.ReadByte()) << (8 * i))
        Next
        Return v
    End Function

    Private Function ReadDateTime(r As BinaryReader, len As Integer) As Date
        If len = 4 Then Return New Date(1900, 1, 1).AddDays(r.ReadUInt16()).AddMinutes(r.ReadUInt16())
        Dim days = r.ReadInt32()
        Dim ticks = r.ReadUInt32()
        Return New Date(1900, 1, 1).AddDays(days).AddTicks(CLng(Math.Round(ticks * TimeSpan.TicksPerSecond / 300.0)))
    End Function

    Private Function ReadMoney(r As BinaryReader, len As Integer) As Decimal
        If len = 4 Then Return r.ReadInt32() / 10000D
        Dim high = CLng(r.ReadInt32())
        Dim low = CLng(r.ReadUInt32())
        Return ((high << 32) Or low) / 10000D
    End Function
End Module
