' SQL Server stand-in, protocol side: one TdsSession per client connection speaks TDS 7.x as System.Data.SqlClient
' expects it: pre-login (no encryption), SQL login, SQL batches, RPC sp_executesql with typed parameters,
' attention; answers with result sets (COLMETADATA, browse-mode TABNAME/COLINFO, ROW), DONE and ERROR tokens.
Imports System.IO
Imports System.Net.Sockets
Imports System.Text

Partial Friend Class TdsSession
    Private Const DoneMore As UShort = &H1, DoneError As UShort = &H2, DoneCount As UShort = &H10, DoneAttn As UShort = &H20
    Private Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}
    Private Shared ReadOnly AnsiText As Encoding = Encoding.GetEncoding(1252)
    Private Shared ReadOnly Epoch As New Date(1900, 1, 1)
    ' Fixed-size kinds: TDS type when NOT NULL, nullable TDS type, and value size.
    Private Shared ReadOnly FixedKinds As String() = {"int", "bigint", "bit", "float", "datetime"}
    Private Shared ReadOnly FixedTypes As Byte() = {&H38, &H7F, &H32, &H3E, &H3D}
    Private Shared ReadOnly NullableTypes As Byte() = {&H26, &H26, &H68, &H6D, &H6F}
    Private Shared ReadOnly FixedSizes As Byte() = {4, 8, 1, 8, 8}
    Private ReadOnly _client As TcpClient
    Private ReadOnly _stream As NetworkStream
    Private ReadOnly _out As New MemoryStream()
    Private ReadOnly _w As BinaryWriter
    Private _packetSize As Integer = 4096, _nextPacketSize As Integer
    Private _tdsVersion As Byte() = {&H74, 0, 0, 4}
    Private _packetId As Byte

    Friend Sub New(client As TcpClient)
        _client = client
        _stream = client.GetStream()
        _w = New BinaryWriter(_out, Encoding.Unicode)
    End Sub

    Friend Sub Run()
        Try
            Do
                Dim type As Byte, status As Byte
                Dim data = ReadMessage(type, status)
                If data Is Nothing Then Exit Do
                Select Case type
                    Case &H12 : PreLogin()
                    Case &H10 : Login(data)
                    ' An attention is only answered with a DONE carrying the attention flag. The
                    ' previous request has already been answered by the time the attention is
                    ' read, whereas SQL Server also cancels a request that is still running.
                    Case &H6 : Done(&HFD, DoneAttn, 0, 0)
                    Case &H1, &H3
                        If (status And &H18) <> 0 Then ResetOptions()
                        ' Batches and RPCs of every session run one at a time under the one
                        ' Program.DbLock, whereas SQL Server runs the requests of different
                        ' sessions concurrently.
                        SyncLock Program.DbLock
                            Try
                                If type = &H1 Then Batch(data) Else Rpc(data)
                            Catch ex As Exception
                                _out.SetLength(0)
                                ' Every failure is reported as error 50000 with the exception's
                                ' message, where SQL Server gives the specific error number.
                                ' Whatever the failed request had already written is dropped
                                ' first, so the client never sees a half-built result set.
                                ErrorToken(50000, ex.Message)
                                Done(&HFD, DoneError, 0, 0)
                            End Try
                        End SyncLock
                    Case Else
                        ErrorToken(50000, "Request type " & type & " is not supported.")
                        Done(&HFD, DoneError, 0, 0)
                End Select
                Send()
                If _nextPacketSize > 0 Then _packetSize = _nextPacketSize
            Loop
        Catch ex As IOException
        Catch ex As Exception
            Console.WriteLine("session error: " & ex.ToString())
        Finally
            CloseDatabase()
            _client.Close()
        End Try
    End Sub

    Private Function ReadMessage(ByRef type As Byte, ByRef status As Byte) As Byte()
        Dim message As New MemoryStream()
        Dim header(7) As Byte
        Do
            If Not ReadExact(header) Then Return Nothing
            type = header(0)
            status = status Or header(1)
            Dim body((CInt(header(2)) << 8 Or header(3)) - 9) As Byte
            If Not ReadExact(body) Then Return Nothing
            message.Write(body, 0, body.Length)
            If (header(1) And 1) <> 0 Then Return message.ToArray()
        Loop
    End Function

    Private Function ReadExact(buffer As Byte()) As Boolean
        Dim got = 0
        While got < buffer.Length
            Dim n = _stream.Read(buffer, got, buffer.Length - got)
            If n <= 0 Then Return False
            got += n
        End While
        Return True
    End Function

    ' Sends what the tokens wrote as one response message, split into packets of the negotiated size.
    Private Sub Send()
        Dim data = _out.ToArray()
        _out.SetLength(0)
        Dim offset = 0
        Do
            Dim n = Math.Min(_packetSize - 8, data.Length - offset)
            Dim last = offset + n >= data.Length
            _packetId = CByte((_packetId + 1) And &HFF)
            Dim packet(n + 7) As Byte
            packet(0) = 4 : packet(1) = CByte(If(last, 1, 0)) : packet(2) = CByte((n + 8) >> 8) : packet(3) = CByte((n + 8) And &HFF) : packet(6) = _packetId
            Array.Copy(data, offset, packet, 8, n)
            _stream.Write(packet, 0, packet.Length)
            offset += n
            If last Then Exit Do
        Loop
    End Sub

    Private Sub PreLogin()
        Dim options As New List(Of KeyValuePair(Of Byte, Byte())) From {
            New KeyValuePair(Of Byte, Byte())(0, {12, 0, &HF, &HA0, 0, 0}),
            New KeyValuePair(Of Byte, Byte())(1, {2}),
            New KeyValuePair(Of Byte, Byte())(2, {0}),
            New KeyValuePair(Of Byte, Byte())(3, {}),
            New KeyValuePair(Of Byte, Byte())(4, {0})}
        Dim offset = options.Count * 5 + 1
        For Each o In options
            _w.Write(o.Key)
            _w.Write(BigEndian(offset))
            _w.Write(BigEndian(o.Value.Length))
            offset += o.Value.Length
        Next
        _w.Write(CByte(&HFF))
        For Each o In options
            _w.Write(o.Value)
        Next
    End Sub

    Private Shared Function BigEndian(value As Integer) As Byte()
        Return {CByte(value >> 8), CByte(value And &HFF)}
    End Function

    ' LOGIN7: any SQL login is accepted; the catalog asked for becomes the current database.
    Private Sub Login(data As Byte())
        ' The client's requested TDS version is echoed back unchanged in LOGINACK, whereas SQL
        ' Server answers with the version it settles on.
        _tdsVersion = {data(7), data(6), data(5), data(4)}
        Dim database = LoginString(data, 68)
        ' An empty catalog falls back to LabelsDB here, whereas SQL Server uses the login's
        ' default database.
        If database = "" Then database = "LabelsDB"
        Console.WriteLine("login {0} to {1}", LoginString(data, 40), database)
        OpenDatabase()
        EnvChange(1, database, "master")
        Token(&HE3, Sub(t)
                        t.Write(CByte(7))
                        t.Write(CByte(Collation.Length))
                        t.Write(Collation)
                        t.Write(CByte(0))
                    End Sub)
        EnvChange(2, "us_english", "")
        Dim size = BitConverter.ToInt32(data, 8)
        If size >= 512 AndAlso size <= 32767 Then EnvChange(4, size.ToString(), _packetSize.ToString())
        Token(&HAD, Sub(t)
                        t.Write(CByte(1))
                        t.Write(_tdsVersion)
                        ' The program name and version in LOGINACK are fixed, unlike SQL Server,
                        ' which reports its own.
                        BVarChar(t, "SqlServer stand-in")
                        t.Write(New Byte() {12, 0, &HF, &HA0})
                    End Sub)
        Done(&HFD, 0, 0, 0)
        If size >= 512 AndAlso size <= 32767 Then _nextPacketSize = size
    End Sub

    Private Shared Function LoginString(data As Byte(), field As Integer) As String
        Return Encoding.Unicode.GetString(data, BitConverter.ToUInt16(data, field), BitConverter.ToUInt16(data, field + 2) * 2)
    End Function

    Private Sub EnvChange(type As Byte, newValue As String, oldValue As String)
        Token(&HE3, Sub(t)
                        t.Write(type)
                        BVarChar(t, newValue)
                        BVarChar(t, oldValue)
                    End Sub)
    End Sub

    Private Sub Batch(data As Byte())
        Dim headers = BitConverter.ToInt32(data, 0)
        Execute(Encoding.Unicode.GetString(data, headers, data.Length - headers), New List(Of KeyValuePair(Of String, Object)), &HFD)
    End Sub

    ' RPC: only sp_executesql (statement, parameter declarations, then the parameter values); SET options made
    ' inside it end with it, as in a procedure.
    Private Sub Rpc(data As Byte())
        Dim r As New BinaryReader(New MemoryStream(data), Encoding.Unicode)
        r.BaseStream.Position = r.ReadInt32()
        Dim nameLength = r.ReadUInt16()
        Dim proc = If(nameLength = &HFFFF, If(r.ReadUInt16() = 10, "sp_executesql", "procedure id"), Encoding.Unicode.GetString(r.ReadBytes(nameLength * 2)))
        r.ReadUInt16()
        Dim values As New List(Of KeyValuePair(Of String, Object))
        While r.BaseStream.Position < r.BaseStream.Length
            Dim name = Encoding.Unicode.GetString(r.ReadBytes(r.ReadByte() * 2))
            r.ReadByte()
            values.Add(New KeyValuePair(Of String, Object)(name, ReadParameter(r)))
        End While
        Dim ok As Boolean
        If Not proc.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) OrElse values.Count = 0 Then
            ErrorToken(2812, "Could not find stored procedure '" & proc & "'.")
        Else
            Dim saved = Tuple.Create(_noCount, _formatOnly, _browse)
            ok = Execute(CStr(values(0).Value), values.Skip(2).ToList(), &HFF)
            _noCount = saved.Item1 : _formatOnly = saved.Item2 : _browse = saved.Item3
        End If
        Token(&H79, Nothing, 0)
        Done(&HFE, If(ok, 0US, DoneError), 0, 0)
    End Sub

    Private Shared Function ReadParameter(r As BinaryReader) As Object
        Dim type = r.ReadByte()
        Select Case type
            ' Only intn, bitn, datetimen, nvarchar and varchar parameters can be read. Any other
            ' type throws, so the whole request fails with error 50000, though SQL Server accepts
            ' every TDS parameter type.
            Case &H26, &H68, &H6F
                r.ReadByte()
                Dim b = r.ReadBytes(r.ReadByte())
                If b.Length = 0 Then Return DBNull.Value
                Select Case type
                    Case &H26 : Return If(b.Length = 1, b(0), If(b.Length = 2, BitConverter.ToInt16(b, 0), If(b.Length = 4, BitConverter.ToInt32(b, 0), BitConverter.ToInt64(b, 0))))
                    Case &H68 : Return CLng(b(0))
                    Case Else : Return DateText(Epoch.AddDays(BitConverter.ToInt32(b, 0)).AddTicks((BitConverter.ToUInt32(b, 4) * 100000L + 1) \ 3))
                End Select
            Case &HE7, &HA7
                Dim max = r.ReadUInt16()
                r.ReadBytes(5)
                Dim b As Byte()
                If max = &HFFFF Then
                    b = ReadPlp(r)
                Else
                    Dim n = r.ReadUInt16()
                    b = If(n = &HFFFF, Nothing, r.ReadBytes(n))
                End If
                If b Is Nothing Then Return DBNull.Value
                Return If(type = &HE7, Encoding.Unicode, AnsiText).GetString(b)
            Case Else
                Throw New NotSupportedException("Parameter type 0x" & type.ToString("X2") & " is not supported.")
        End Select
    End Function

    Private Shared Function ReadPlp(r As BinaryReader) As Byte()
        If r.ReadUInt64() = ULong.MaxValue Then Return Nothing
        Dim all As New MemoryStream()
        Do
            Dim n = r.ReadInt32()
            If n = 0 Then Return all.ToArray()
            all.Write(r.ReadBytes(n), 0, n)
        Loop
    End Function

    ' Datetime values are kept as text in SQLite, in SQL Server's precision (1/300 s).
    Friend Shared Function DateText(d As Date) As String
        Return d.ToString("yyyy-MM-dd HH:mm:ss.fff", Globalization.CultureInfo.InvariantCulture)
    End Function

    Private Sub Token(id As Byte, body As Action(Of BinaryWriter), Optional value As Integer = 0)
        _w.Write(id)
        If body Is Nothing Then
            _w.Write(value)
            Return
        End If
        Dim ms As New MemoryStream()
        body(New BinaryWriter(ms, Encoding.Unicode))
        _w.Write(CUShort(ms.Length))
        _w.Write(ms.ToArray())
    End Sub

    Private Shared Sub BVarChar(t As BinaryWriter, s As String)
        t.Write(CByte(s.Length))
        t.Write(Encoding.Unicode.GetBytes(s))
    End Sub

    Private Sub Done(token As Byte, status As UShort, command As UShort, count As Long)
        _w.Write(token)
        _w.Write(status)
        _w.Write(command)
        _w.Write(count)
    End Sub

    Private Sub ErrorToken(number As Integer, message As String)
        Console.WriteLine("  error {0}: {1}", number, message)
        Token(&HAA, Sub(t)
                        t.Write(number)
                        t.Write(CByte(1))
                        t.Write(CByte(16))
                        t.Write(CUShort(message.Length))
                        t.Write(Encoding.Unicode.GetBytes(message))
                        BVarChar(t, "SqlServer")
                        BVarChar(t, "")
                        t.Write(1)
                    End Sub)
    End Sub

    Private Sub ColumnMetadata(columns As List(Of Column))
        _w.Write(CByte(&H81))
        _w.Write(CUShort(columns.Count))
        For Each c In columns
            _w.Write(0)
            _w.Write(CByte(If(c.Nullable, 1, 0) Or If(c.Identity, &H10, If(c.BaseTable = "", 0, 8))))
            _w.Write(CByte(0))
            Dim fixedType = Array.IndexOf(FixedKinds, c.Kind)
            If fixedType >= 0 AndAlso Not c.Nullable Then
                _w.Write(FixedTypes(fixedType))
            ElseIf fixedType >= 0 Then
                _w.Write(NullableTypes(fixedType))
                _w.Write(FixedSizes(fixedType))
            Else
                ' Every kind other than the fixed ones is declared as nvarchar(4000) with the
                ' fixed collation, whatever the column's real type or length, whereas SQL Server
                ' reports each column's declared type.
                _w.Write(CByte(&HE7))
                _w.Write(CUShort(8000))
                _w.Write(Collation)
            End If
            BVarChar(_w, c.Name)
        Next
    End Sub

    ' Browse mode (SET NO_BROWSETABLE ON, sent for CommandBehavior.KeyInfo): base tables, key columns, base names.
    Private Sub BrowseInfo(columns As List(Of Column))
        Dim tables = columns.Where(Function(c) c.BaseTable <> "").Select(Function(c) c.BaseTable).Distinct().ToList()
        Token(&HA4, Sub(t)
                        For Each name In tables
                            t.Write(CByte(1))
                            t.Write(CUShort(name.Length))
                            t.Write(Encoding.Unicode.GetBytes(name))
                        Next
                    End Sub)
        Token(&HA5, Sub(t)
                        For i = 0 To columns.Count - 1
                            Dim c = columns(i)
                            Dim renamed = c.BaseColumn <> "" AndAlso c.BaseColumn <> c.Name
                            t.Write(CByte(i + 1))
                            t.Write(CByte(tables.IndexOf(c.BaseTable) + 1))
                            t.Write(CByte(If(c.BaseTable = "", 4, 0) Or If(c.Key, 8, 0) Or If(renamed, &H20, 0)))
                            If renamed Then BVarChar(t, c.BaseColumn)
                        Next
                    End Sub)
    End Sub

    Private Sub Row(columns As List(Of Column), values As Object())
        _w.Write(CByte(&HD1))
        For i = 0 To columns.Count - 1
            Dim v = values(i)
            Dim kind = columns(i).Kind
            If v Is DBNull.Value Then
                If kind = "string" Then _w.Write(UShort.MaxValue) Else _w.Write(CByte(0))
                Continue For
            End If
            Dim fixedType = Array.IndexOf(FixedKinds, kind)
            If fixedType >= 0 AndAlso columns(i).Nullable Then _w.Write(FixedSizes(fixedType))
            Select Case kind
                Case "int" : _w.Write(Convert.ToInt32(v))
                Case "bigint" : _w.Write(Convert.ToInt64(v))
                Case "bit" : _w.Write(CByte(If(CBool(v), 1, 0)))
                Case "float" : _w.Write(Convert.ToDouble(v))
                Case "datetime"
                    Dim d As Date
                    If Not TryDate(Convert.ToString(v, Globalization.CultureInfo.InvariantCulture), d) Then Throw New FormatException("Conversion failed when converting date and/or time from character string.")
                    Dim t = Ticks300(d) - Ticks300(Epoch)
                    _w.Write(CInt(t \ 25920000)) : _w.Write(CUInt(t Mod 25920000))
                Case Else
                    Dim b = Encoding.Unicode.GetBytes(Convert.ToString(v, Globalization.CultureInfo.InvariantCulture))
                    _w.Write(CUShort(b.Length)) : _w.Write(b)
            End Select
        Next
    End Sub

    Friend Shared Function TryDate(s As String, ByRef d As Date) As Boolean
        Return Date.TryParse(s, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, d) OrElse Date.TryParse(s, d)
    End Function

    ' Time in SQL Server datetime units (1/300 s), rounded.
    Friend Shared Function Ticks300(d As Date) As Long
        Return (d.Ticks * 3 + 50000) \ 100000
    End Function
End Class
