' Stand-in for SQL Server: the TDS side (packets, PRELOGIN, LOGIN7 with SQL or NTLM sign-in, SQL batch,
' RPC sp_executesql, and the result tokens). Statements are run by Session (Exec.vb).
Imports System.Net.Sockets

Public Class PVal
    Public Value As Object   ' Long, Double, String, Byte() or Nothing (NULL); dates as ISO text
    Public Kind As Char      ' "S"c text, "N"c number, "D"c date
    Public Sub New(v As Object, k As Char)
        Value = v : Kind = k
    End Sub
End Class

' Little-endian reader over a message body.
Public Class Rd
    Public B As Byte(), P As Integer
    Public Sub New(b As Byte(), Optional p As Integer = 0)
        Me.B = b : Me.P = p
    End Sub
    Public Function U8() As Integer
        P += 1 : Return B(P - 1)
    End Function
    Public Function U16() As Integer
        P += 2 : Return B(P - 2) Or (CInt(B(P - 1)) << 8)
    End Function
    Public Function U32() As UInteger
        P += 4 : Return BitConverter.ToUInt32(B, P - 4)
    End Function
    Public Function U64() As ULong
        P += 8 : Return BitConverter.ToUInt64(B, P - 8)
    End Function
    Public Function Bytes(n As Integer) As Byte()
        Dim r(n - 1) As Byte
        Array.Copy(B, P, r, 0, n) : P += n : Return r
    End Function
    Public Function Utf16(chars As Integer) As String
        P += chars * 2 : Return Encoding.Unicode.GetString(B, P - chars * 2, chars * 2)
    End Function
    Public Function BVarchar() As String
        Return Utf16(U8())
    End Function
    ' PLP (partially length-prefixed) value: total length, then chunks until a zero-length one.
    Public Function Plp() As Byte()
        If U64() = ULong.MaxValue Then Return Nothing
        Dim ms As New MemoryStream
        Do
            Dim n = CInt(U32())
            If n = 0 Then Exit Do
            ms.Write(B, P, n) : P += n
        Loop
        Return ms.ToArray()
    End Function
End Class

' Collects response tokens.
Public Class TdsWriter
    Public ReadOnly Ms As New MemoryStream
    Public Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}   ' SQL_Latin1_General_CP1_CI_AS

    Public Sub B(x As Integer)
        Ms.WriteByte(CByte(x And &HFF))
    End Sub
    Public Sub U16(x As Integer)
        B(x) : B(x >> 8)
    End Sub
    Public Sub U32(x As Long)
        Ms.Write(BitConverter.GetBytes(CUInt(x And &HFFFFFFFFL)), 0, 4)
    End Sub
    Public Sub U64(x As ULong)
        Ms.Write(BitConverter.GetBytes(x), 0, 8)
    End Sub
    Public Sub Raw(bytes As Byte())
        Ms.Write(bytes, 0, bytes.Length)
    End Sub
    Public Sub BVarchar(s As String)
        B(s.Length) : Raw(Encoding.Unicode.GetBytes(s))
    End Sub
    Public Sub UsVarchar(s As String)
        U16(s.Length) : Raw(Encoding.Unicode.GetBytes(s))
    End Sub

    ' A token with a 2-byte length in front of its body.
    Private Sub Sized(token As Integer, body As TdsWriter)
        B(token) : U16(CInt(body.Ms.Length)) : Raw(body.Ms.ToArray())
    End Sub

    Public Sub Done(status As Integer, curCmd As Integer, count As Long)
        B(&HFD) : U16(status) : U16(curCmd) : U64(CULng(count))
    End Sub

    Public Sub [Error](number As Integer, cls As Integer, msg As String)
        Dim t As New TdsWriter
        ' Every error token here carries state 1, server name SQLEXPRESS, an empty procedure name
        ' and line number 1. SQL Server reports the state and batch line where the error was
        ' raised.
        t.U32(number) : t.B(1) : t.B(cls) : t.UsVarchar(msg) : t.BVarchar("SQLEXPRESS") : t.BVarchar("") : t.U32(1)
        Sized(&HAA, t)
    End Sub

    Public Sub EnvChange(kind As Integer, newValue As String, oldValue As String)
        Dim t As New TdsWriter
        t.B(kind) : t.BVarchar(newValue) : t.BVarchar(oldValue)
        Sized(&HE3, t)
    End Sub

    Public Sub EnvChangeBytes(kind As Integer, newValue As Byte())
        Dim t As New TdsWriter
        t.B(kind) : t.B(newValue.Length) : t.Raw(newValue) : t.B(0)
        Sized(&HE3, t)
    End Sub

    Public Sub LoginAck(tdsVersion As UInteger)
        Dim t As New TdsWriter
        t.B(1)
        t.B(CInt(tdsVersion >> 24)) : t.B(CInt(tdsVersion >> 16)) : t.B(CInt(tdsVersion >> 8)) : t.B(CInt(tdsVersion))
        t.BVarchar("Microsoft SQL Server")
        t.B(10) : t.B(50) : t.B(6) : t.B(&H40)
        Sized(&HAD, t)
    End Sub

    Public Sub Sspi(token As Byte())
        B(&HED) : U16(token.Length) : Raw(token)
    End Sub

    Public Sub Result(names As List(Of String), types As ColType(), rows As List(Of Object()))
        B(&H81) : U16(names.Count)
        For i = 0 To names.Count - 1
            U32(0) : U16(1)
            Select Case types(i)
                Case ColType.Int : B(&H26) : B(4)
                Case ColType.BigInt : B(&H26) : B(8)
                Case ColType.Float : B(&H6D) : B(8)
                Case ColType.DateTime : B(&H6F) : B(8)
                Case ColType.NVarChar : B(&HE7) : U16(8000) : Raw(Collation)
                Case ColType.NVarCharMax : B(&HE7) : U16(&HFFFF) : Raw(Collation)
                Case ColType.VarBinary : B(&HA5) : U16(&HFFFF)
            End Select
            Dim name = If(names(i), "")
            If name.Length > 128 Then name = name.Substring(0, 128)
            BVarchar(name)
        Next
        For Each row In rows
            B(&HD1)
            For i = 0 To names.Count - 1
                Dim v = row(i)
                If v Is Nothing Then
                    Select Case types(i)
                        Case ColType.NVarChar : U16(&HFFFF)
                        Case ColType.NVarCharMax, ColType.VarBinary : U64(ULong.MaxValue)
                        Case Else : B(0)
                    End Select
                    Continue For
                End If
                Select Case types(i)
                    Case ColType.Int : B(4) : U32(Values.ToLong(v))
                    Case ColType.BigInt : B(8) : Raw(BitConverter.GetBytes(Values.ToLong(v)))
                    Case ColType.Float : B(8) : Raw(BitConverter.GetBytes(Values.ToDouble(v)))
                    Case ColType.DateTime
                        Dim d = Values.ToDate(v).Value
                        Dim days = (d.Date - New DateTime(1900, 1, 1)).Days
                        Dim ticks = CLng(Math.Round(d.TimeOfDay.TotalMilliseconds * 0.3))
                        If ticks >= 300L * 86400 Then ticks -= 300L * 86400 : days += 1
                        B(8) : U32(days) : U32(ticks)
                    Case ColType.NVarChar
                        Dim s = Encoding.Unicode.GetBytes(Values.ToText(v))
                        U16(s.Length) : Raw(s)
                    Case ColType.NVarCharMax, ColType.VarBinary
                        Dim s = If(TypeOf v Is Byte(), CType(v, Byte()), Encoding.Unicode.GetBytes(Values.ToText(v)))
                        U64(CULng(s.Length))
                        If s.Length > 0 Then U32(s.Length) : Raw(s)
                        U32(0)
                End Select
            Next
        Next
    End Sub
End Class

Public Class TdsConnection
    Private ReadOnly client As TcpClient
    Private ReadOnly net As NetworkStream
    Private packetSize As Integer = 4096
    Private tdsVersion As UInteger = &H74000004UI
    Private ReadOnly session As New Session

    Public Sub New(c As TcpClient)
        client = c : net = c.GetStream()
    End Sub

    Public Sub Run()
        Try
            Dim msg = ReadMessage()
            If msg IsNot Nothing AndAlso msg.Item1 = &H12 Then
                SendPrelogin()
                msg = ReadMessage()
            End If
            If msg Is Nothing OrElse msg.Item1 <> &H10 OrElse Not Login(msg.Item3) Then Return
            Do
                msg = ReadMessage()
                If msg Is Nothing Then Exit Do
                Dim w As New TdsWriter
                If (msg.Item2 And &H18) <> 0 Then session.Reset() : w.EnvChangeBytes(18, {})
                Select Case msg.Item1
                    Case 1 : Batch(msg.Item3, w)
                    Case 3 : Rpc(msg.Item3, w)
                    ' Attention is only read after the previous request has been fully answered,
                    ' so it never cuts a running batch short. SQL Server cancels the batch in
                    ' progress. Here the reply is just a DONE with the attention bit set.
                    Case 6 : w.Done(&H20, 0, 0)
                    Case Else
                        ' Bulk load (type 7) and transaction manager requests (type 14) land here
                        ' and get error 50000. SQL Server carries both out, so
                        ' SqlConnection.BeginTransaction, which can send type 14, fails against
                        ' this stub.
                        w.Error(50000, 16, "Request type " & msg.Item1 & " is not supported by this server.")
                        w.Done(2, 0, 0)
                End Select
                Send(w.Ms.ToArray())
            Loop
        Catch ex As IOException
        Catch ex As SocketException
        Catch ex As Exception
            Console.Error.WriteLine("connection error: " & ex.ToString())
        Finally
            session.Dispose()
            client.Close()
        End Try
    End Sub

    ' Returns (type, status of the first packet, body) or Nothing at end of stream.
    Private Function ReadMessage() As Tuple(Of Integer, Integer, Byte())
        Dim body As New MemoryStream
        Dim kind = -1, status0 = 0
        Do
            Dim h = ReadExact(8)
            If h Is Nothing Then Return Nothing
            If kind < 0 Then kind = h(0) : status0 = h(1)
            Dim len = (CInt(h(2)) << 8) Or h(3)
            Dim data = ReadExact(len - 8)
            If data Is Nothing Then Return Nothing
            body.Write(data, 0, data.Length)
            If (h(1) And 1) <> 0 Then Exit Do
        Loop
        Return Tuple.Create(kind, status0, body.ToArray())
    End Function

    Private Function ReadExact(n As Integer) As Byte()
        Dim buf(n - 1) As Byte
        Dim got = 0
        While got < n
            Dim r = net.Read(buf, got, n - got)
            If r <= 0 Then Return Nothing
            got += r
        End While
        Return buf
    End Function

    Private Sub Send(data As Byte(), Optional kind As Integer = 4)
        Dim max = packetSize - 8, off = 0, id = 1
        Do
            Dim n = Math.Min(max, data.Length - off)
            Dim last = off + n >= data.Length
            ' Bytes 4 and 5 of every outgoing header stay zero and the window byte is always zero.
            ' SQL Server puts the connection's session id (SPID) in those header bytes.
            Dim h As Byte() = {CByte(kind), CByte(If(last, 1, 0)), CByte((n + 8) >> 8), CByte((n + 8) And &HFF), 0, 0, CByte(id And &HFF), 0}
            net.Write(h, 0, 8)
            net.Write(data, off, n)
            off += n : id += 1
            If last Then Exit Do
        Loop
        net.Flush()
    End Sub

    ' PRELOGIN answer: version 10.50.1600, encryption not supported, no instance check, no MARS.
    Private Sub SendPrelogin()
        Dim opts As Byte()() = {New Byte() {10, 50, 6, &H40, 0, 0}, New Byte() {2}, New Byte() {0}, New Byte() {0}}
        Dim ids As Integer() = {0, 1, 2, 4}
        Dim w As New TdsWriter
        Dim off = opts.Length * 5 + 1
        For i = 0 To opts.Length - 1
            w.B(ids(i)) : w.B(off >> 8) : w.B(off) : w.B(0) : w.B(opts(i).Length)
            off += opts(i).Length
        Next
        w.B(&HFF)
        For Each o In opts : w.Raw(o) : Next
        Send(w.Ms.ToArray())
    End Sub

    Private Function Login(body As Byte()) As Boolean
        Dim r As New Rd(body)
        r.P = 4 : tdsVersion = Math.Min(r.U32(), &H74000004UI)
        If tdsVersion < &H72000000UI Then tdsVersion = &H72090002UI
        packetSize = CInt(Math.Max(512UI, Math.Min(32767UI, r.U32())))
        ' The user name and password fields of LOGIN7 are never read, so any SQL login is
        ' accepted. SQL Server rejects an unknown user or wrong password with error 18456.
        Dim integrated = (body(25) And &H80) <> 0
        r.P = 68 : Dim ibDb = r.U16(), cchDb = r.U16()
        r.P = 78 : Dim ibSspi = r.U16(), cbSspi = r.U16()
        Dim dbName = New Rd(body, ibDb).Utf16(cchDb)
        ' An empty database name opens master here. SQL Server instead falls back to the login's
        ' configured default database.
        If dbName = "" Then dbName = "master"

        If integrated Then
            ' NTLM through SPNEGO (or bare NTLM): send a challenge, take the client's answer unchecked.
            Dim token = New Rd(body, ibSspi).Bytes(cbSspi)
            Dim w0 As New TdsWriter
            w0.Sspi(Ntlm.Challenge(token))
            Send(w0.Ms.ToArray())
            Dim reply = ReadMessage()
            If reply Is Nothing Then Return False
        End If

        Dim w As New TdsWriter
        Try
            session.Open(dbName)
            session.LoginDb = session.Db
        Catch ex As SqlError
            w.Error(4060, 11, "Cannot open database """ & dbName & """ requested by the login. The login failed.")
            w.Error(18456, 14, "Login failed for user '" & Environment.UserName & "'.")
            w.Done(2, 0, 0)
            Send(w.Ms.ToArray())
            Return False
        End Try
        w.EnvChange(1, session.Db, "master")
        w.EnvChangeBytes(7, TdsWriter.Collation)
        w.EnvChange(2, "us_english", "")
        w.LoginAck(tdsVersion)
        w.EnvChange(4, packetSize.ToString(), packetSize.ToString())
        w.Done(0, 0, 0)
        Send(w.Ms.ToArray())
        Return True
    End Function

    Private Sub Batch(body As Byte(), w As TdsWriter)
        Dim r As New Rd(body)
        r.P = CInt(r.U32())   ' skip ALL_HEADERS
        Dim sql = Encoding.Unicode.GetString(body, r.P, body.Length - r.P)
        session.RunBatch(sql, New Dictionary(Of String, PVal)(StringComparer.OrdinalIgnoreCase), w)
    End Sub

    ' RPC: only sp_executesql (id 10, or by name): @stmt, @params, then the named parameters.
    Private Sub Rpc(body As Byte(), w As TdsWriter)
        Dim r As New Rd(body)
        r.P = CInt(r.U32())
        Dim nameLen = r.U16()
        Dim procName As String = If(nameLen = &HFFFF, "#" & r.U16(), r.Utf16(nameLen))
        r.U16()
        Dim values As New List(Of Tuple(Of String, PVal))
        Try
            While r.P < body.Length AndAlso body(r.P) <> &HFF AndAlso body(r.P) <> &H80
                Dim pname = r.BVarchar()
                r.U8()
                values.Add(Tuple.Create(pname, ReadValue(r)))
            End While
        Catch ex As SqlError
            w.Error(ex.Number, 16, ex.Message) : w.Done(2, 0, 0) : Return
        End Try
        If Not (procName = "#10" OrElse procName.EndsWith("sp_executesql", StringComparison.OrdinalIgnoreCase)) OrElse values.Count = 0 Then
            w.Error(2812, 16, "Could not find stored procedure '" & procName & "'.") : w.Done(2, 0, 0) : Return
        End If
        Dim ps As New Dictionary(Of String, PVal)(StringComparer.OrdinalIgnoreCase)
        ' values(1), the @params declaration text, is skipped: parameter types come only from each
        ' value's TYPE_INFO. SQL Server parses the declaration and raises an error when a passed
        ' parameter is not declared there.
        For i = 2 To values.Count - 1
            ps(values(i).Item1) = values(i).Item2
        Next
        session.RunBatch(CStr(values(0).Item2.Value), ps, w)
    End Sub

    ' One RPC parameter value (TYPE_INFO then the value) as a SQLite-ready value.
    Private Function ReadValue(r As Rd) As PVal
        Dim t = r.U8()
        Select Case t
            Case &H26, &H6D, &H68, &H6F, &H6E, &H24   ' INTN, FLTN, BITN, DATETIMN, MONEYN, GUID
                r.U8()
                Dim n = r.U8()
                If n = 0 Then Return New PVal(Nothing, If(t = &H6F, "D"c, If(t = &H24, "S"c, "N"c)))
                Dim raw = r.Bytes(n)
                Select Case t
                    Case &H26
                        Return New PVal(If(n = 1, CLng(raw(0)), If(n = 2, CLng(BitConverter.ToInt16(raw, 0)), If(n = 4, CLng(BitConverter.ToInt32(raw, 0)), BitConverter.ToInt64(raw, 0)))), "N"c)
                    Case &H6D : Return New PVal(If(n = 4, CDbl(BitConverter.ToSingle(raw, 0)), BitConverter.ToDouble(raw, 0)), "N"c)
                    Case &H68 : Return New PVal(CLng(raw(0)), "N"c)
                    Case &H6F
                        Dim d As DateTime
                        If n = 4 Then
                            d = New DateTime(1900, 1, 1).AddDays(BitConverter.ToUInt16(raw, 0)).AddMinutes(BitConverter.ToUInt16(raw, 2))
                        Else
                            d = New DateTime(1900, 1, 1).AddDays(BitConverter.ToInt32(raw, 0)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(raw, 4) / 0.3))
                        End If
                        Return New PVal(Values.Iso(d), "D"c)
                    Case &H6E
                        Dim m = If(n = 4, CLng(BitConverter.ToInt32(raw, 0)), (CLng(BitConverter.ToInt32(raw, 0)) << 32) Or BitConverter.ToUInt32(raw, 4))
                        Return New PVal(m / 10000.0, "N"c)
                    Case Else : Return New PVal(New Guid(raw).ToString().ToUpperInvariant(), "S"c)
                End Select
            Case &H6A, &H6C   ' DECIMALN, NUMERICN
                r.U8() : r.U8()
                Dim scale = r.U8()
                Dim n = r.U8()
                If n = 0 Then Return New PVal(Nothing, "N"c)
                Dim sign = r.U8()
                Dim mag = New Numerics.BigInteger(r.Bytes(n - 1).Concat({CByte(0)}).ToArray())
                ' DECIMAL/NUMERIC values become a Double, so digits beyond about 15–17 significant
                ' places are lost. For example, 12345678901234567.89 does not survive. SQL Server
                ' keeps the exact value up to 38 digits.
                Dim v = CDbl(mag) / Math.Pow(10, scale)
                Return New PVal(If(sign = 1, v, -v), "N"c)
            Case &H28, &H2A   ' DATEN, DATETIME2N
                Dim scale = If(t = &H2A, r.U8(), 0)
                Dim n = r.U8()
                If n = 0 Then Return New PVal(Nothing, "D"c)
                Dim raw = r.Bytes(n)
                Dim tlen = n - 3
                Dim ticks As Long = 0
                For i = tlen - 1 To 0 Step -1 : ticks = (ticks << 8) Or raw(i) : Next
                Dim days = raw(tlen) Or (CInt(raw(tlen + 1)) << 8) Or (CInt(raw(tlen + 2)) << 16)
                Dim d = New DateTime(1, 1, 1).AddDays(days).AddTicks(ticks * CLng(Math.Pow(10, 7 - scale)))
                Return New PVal(Values.Iso(d), "D"c)
            Case &HE7, &HEF, &HA7, &HAF, &HA5, &HAD   ' N/VARCHAR, N/CHAR, VARBINARY, BINARY
                Dim max = r.U16()
                Dim isText = t <> &HA5 AndAlso t <> &HAD
                If isText Then r.Bytes(5)
                Dim raw As Byte()
                If max = &HFFFF Then
                    raw = r.Plp()
                Else
                    Dim n = r.U16()
                    raw = If(n = &HFFFF, Nothing, r.Bytes(n))
                End If
                If raw Is Nothing Then Return New PVal(Nothing, If(isText, "S"c, "N"c))
                If Not isText Then Return New PVal(raw, "N"c)
                Dim s = If(t = &HE7 OrElse t = &HEF, Encoding.Unicode.GetString(raw), Encoding.Latin1.GetString(raw))
                Return New PVal(s, "S"c)
            Case &H63, &H23   ' NTEXT, TEXT
                r.U32() : r.Bytes(5)
                Dim n = r.U32()
                If n = UInteger.MaxValue Then Return New PVal(Nothing, "S"c)
                Dim raw = r.Bytes(CInt(n))
                Return New PVal(If(t = &H63, Encoding.Unicode.GetString(raw), Encoding.Latin1.GetString(raw)), "S"c)
            Case &H38 : Return New PVal(CLng(CInt(r.U32())), "N"c)
            Case &H7F : Return New PVal(CLng(r.U64()), "N"c)
            Case &H3E : Return New PVal(BitConverter.ToDouble(r.Bytes(8), 0), "N"c)
            Case &H32 : Return New PVal(CLng(r.U8()), "N"c)
        End Select
        ' Types with no case above, such as TIMEN (0x29), DATETIMEOFFSETN (0x2B), XML, UDT and
        ' table-valued parameters, end here with error 8016. SQL Server accepts all of them as RPC
        ' parameters.
        Throw New SqlError(8016, "Parameter type 0x" & t.ToString("X2") & " is not supported by this server.")
    End Function
End Class

' NTLM challenge for Integrated Security: built to be accepted by the client's NTLM code; the
' client's final answer is not checked (Windows sign-in is not rebuilt here).
Public Module Ntlm
    Private ReadOnly NtlmOid As Byte() = {&H6, &HA, &H2B, &H6, &H1, &H4, &H1, &H82, &H37, &H2, &H2, &HA}

    Public Function Challenge(clientToken As Byte()) As Byte()
        Dim sig = Encoding.ASCII.GetBytes("NTLMSSP" & ChrW(0))
        Dim flags = &HE2088235UI
        Dim at = IndexOf(clientToken, sig)
        If at >= 0 AndAlso at + 16 <= clientToken.Length Then flags = BitConverter.ToUInt32(clientToken, at + 12) And &HE2088235UI
        flags = flags Or &H810201UI   ' UNICODE, NTLM, TARGET_TYPE_DOMAIN, TARGET_INFO

        Dim domain = Encoding.Unicode.GetBytes("WORKGROUP")
        Dim host = Encoding.Unicode.GetBytes(Environment.MachineName.ToUpperInvariant())
        Dim info As New TdsWriter
        For Each pair In {Tuple.Create(2, domain), Tuple.Create(1, host), Tuple.Create(4, domain), Tuple.Create(3, host),
                          Tuple.Create(7, BitConverter.GetBytes(DateTime.UtcNow.ToFileTimeUtc())), Tuple.Create(0, New Byte() {})}
            info.U16(pair.Item1) : info.U16(pair.Item2.Length) : info.Raw(pair.Item2)
        Next
        Dim infoBytes = info.Ms.ToArray()
        Dim m As New TdsWriter
        m.Raw(sig) : m.U32(2)
        m.U16(domain.Length) : m.U16(domain.Length) : m.U32(56)
        m.U32(flags)
        Dim nonce(7) As Byte
        Random.Shared.NextBytes(nonce)
        m.Raw(nonce) : m.Raw(New Byte(7) {})
        m.U16(infoBytes.Length) : m.U16(infoBytes.Length) : m.U32(56 + domain.Length)
        m.Raw(New Byte() {6, 1, &HB1, &H1D, 0, 0, 0, 15})
        m.Raw(domain) : m.Raw(infoBytes)
        Dim ntlm = m.Ms.ToArray()
        If clientToken.Length > 0 AndAlso (clientToken(0) = &H60 OrElse clientToken(0) = &HA1) Then
            ' SPNEGO NegTokenResp: accept-incomplete, mech NTLMSSP, the challenge as responseToken.
            Return Der(&HA1, Der(&H30, Der(&HA0, {&HA, 1, 1}).Concat(Der(&HA1, NtlmOid)).Concat(Der(&HA2, Der(&H4, ntlm))).ToArray()))
        End If
        Return ntlm
    End Function

    Private Function Der(tag As Byte, content As Byte()) As Byte()
        Dim head As New List(Of Byte) From {tag}
        If content.Length < 128 Then
            head.Add(CByte(content.Length))
        ElseIf content.Length < 256 Then
            head.Add(&H81) : head.Add(CByte(content.Length))
        Else
            head.Add(&H82) : head.Add(CByte(content.Length >> 8)) : head.Add(CByte(content.Length And &HFF))
        End If
        Return head.Concat(content).ToArray()
    End Function

    Private Function IndexOf(hay As Byte(), needle As Byte()) As Integer
        For i = 0 To hay.Length - needle.Length
            Dim ok = True
            For j = 0 To needle.Length - 1
                If hay(i + j) <> needle(j) Then ok = False : Exit For
            Next
            If ok Then Return i
        Next
        Return -1
    End Function
End Module
