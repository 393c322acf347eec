' Stand-in for Microsoft SQL Server: the TDS 7.x wire protocol (PRELOGIN, LOGIN7, SQL batch, RPC, bulk load)
' as System.Data.SqlClient speaks it, without encryption.
Imports System.Net.Sockets

Public Class TdsSession
    Private ReadOnly _client As TcpClient
    Private ReadOnly _io As NetworkStream
    Private _packetSize As Integer = 4096
    Private _exec As Executor
    Private _loginDb As String = "master"
    Private Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}

    Public Sub New(client As TcpClient)
        _client = client
        _client.NoDelay = True
        _io = client.GetStream()
    End Sub

    Public Sub Run()
        Try
            Do
                Dim type As Byte, status As Byte
                Dim msg = ReadMessage(type, status)
                If msg Is Nothing Then Exit Do
                If (status And &H18) <> 0 AndAlso _exec IsNot Nothing Then _exec.Reset(_loginDb)
                Select Case type
                    Case &H12 : Prelogin()
                    Case &H10 : If Not Login(msg) Then Exit Do
                    Case 1 : Batch(msg)
                    Case 3 : Rpc(msg)
                    Case 7 : Bulk(msg)
                    Case 6
                        Dim w As New TdsWriter : w.Done(&HFD, &H20, 0, 0) : Send(w)
                    Case &HE
                        _exec.Transaction(BitConverter.ToUInt16(msg, BitConverter.ToInt32(msg, 0)))
                        Dim w As New TdsWriter : w.Done(&HFD, 0, 0, 0) : Send(w)
                End Select
            Loop
        Catch ex As IOException
        Catch ex As Exception
            Console.Error.WriteLine("session error: " & ex.ToString())
        Finally
            If _exec IsNot Nothing Then _exec.Transaction(Executor.TranRollback)
            _client.Close()
        End Try
    End Sub

    Private Function ReadExact(n As Integer) As Byte()
        Dim buf(n - 1) As Byte, off = 0
        While off < n
            Dim r = _io.Read(buf, off, n - off)
            If r <= 0 Then Return Nothing
            off += r
        End While
        Return buf
    End Function

    Private Function ReadMessage(ByRef type As Byte, ByRef status As Byte) As Byte()
        Dim ms As New MemoryStream, first = True
        Do
            Dim h = ReadExact(8)
            If h Is Nothing Then Return Nothing
            Dim len = (CInt(h(2)) << 8) Or h(3)
            If first Then type = h(0) : status = h(1) : first = False
            Dim body = ReadExact(len - 8)
            If body Is Nothing Then Return Nothing
            ms.Write(body, 0, body.Length)
            If (h(1) And 1) <> 0 Then Exit Do
        Loop
        Return ms.ToArray()
    End Function

    Private Sub Send(w As TdsWriter)
        Dim data = w.ToArray(), off = 0, pid As Byte = 1
        Dim max = _packetSize - 8
        Do
            Dim n = Math.Min(max, data.Length - off)
            Dim last = off + n >= data.Length
            Dim pkt(n + 7) As Byte
            pkt(0) = 4 : pkt(1) = If(last, CByte(1), CByte(0))
            pkt(2) = CByte((n + 8) >> 8) : pkt(3) = CByte((n + 8) And &HFF)
            pkt(4) = 0 : pkt(5) = 51 : pkt(6) = pid : pkt(7) = 0
            Buffer.BlockCopy(data, off, pkt, 8, n)
            _io.Write(pkt, 0, pkt.Length)
            off += n : pid = CByte((pid + 1) And &HFF)
            If last Then Exit Do
        Loop
    End Sub

    Private Sub Prelogin()
        ' VERSION, ENCRYPTION (2 = not supported), INSTOPT, THREADID, MARS, terminator
        Dim w As New TdsWriter
        Dim opts = {New Byte() {0, 15, 0, 7, &HD0, 0, 0}, New Byte() {1, 2}, New Byte() {2, 0}, New Byte() {3, 0, 0, 0, 0}, New Byte() {4, 0}}
        Dim off = opts.Length * 5 + 1
        For Each o In opts
            w.B(o(0)) : w.B(CByte(off >> 8)) : w.B(CByte(off And &HFF)) : w.B(0) : w.B(CByte(o.Length - 1))
            off += o.Length - 1
        Next
        w.B(&HFF)
        For Each o In opts
            w.Bytes(o.Skip(1).ToArray())
        Next
        Send(w)
    End Sub

    Private Shared Function LStr(msg As Byte(), at As Integer) As String
        Dim off = BitConverter.ToUInt16(msg, at), cch = BitConverter.ToUInt16(msg, at + 2)
        Return Encoding.Unicode.GetString(msg, off, cch * 2)
    End Function

    Private Function Login(msg As Byte()) As Boolean
        Dim pkt = BitConverter.ToInt32(msg, 8)
        Dim user = LStr(msg, 40)
        Dim offP = BitConverter.ToUInt16(msg, 44), cchP = BitConverter.ToUInt16(msg, 46)
        Dim pw(cchP * 2 - 1) As Byte
        For i = 0 To cchP * 2 - 1
            Dim b = msg(offP + i) Xor &HA5
            pw(i) = CByte(((b << 4) And &HF0) Or (b >> 4))
        Next
        Dim pass = Encoding.Unicode.GetString(pw)
        Dim dbName = LStr(msg, 68)
        Dim attach = If(msg.Length >= 86, LStr(msg, 82), "")
        Console.WriteLine("login " & user & " db=" & dbName & If(attach <> "", " attach=" & attach, "") & " lcid=" & BitConverter.ToInt32(msg, 28) & " app=" & LStr(msg, 48))
        Dim w As New TdsWriter
        If user <> "sa" OrElse pass <> "123456" Then
            w.ErrorToken(18456, "Login failed for user '" & user & "'.", 14, 1)
            w.Done(&HFD, 2, 0, 0) : Send(w) : Return False
        End If
        If dbName = "" AndAlso attach <> "" Then dbName = Path.GetFileNameWithoutExtension(attach)
        If dbName = "" Then dbName = "master"
        If Not Dbs.Exists(dbName) AndAlso attach = "" Then
            w.ErrorToken(4060, "Cannot open database """ & dbName & """ requested by the login. The login failed.", 11, 1)
            w.ErrorToken(18456, "Login failed for user '" & user & "'.", 14, 1)
            w.Done(&HFD, 2, 0, 0) : Send(w) : Return False
        End If
        Dim db = Dbs.GetDb(dbName, True)
        _loginDb = db.Name
        _exec = New Executor(db)
        If pkt >= 512 AndAlso pkt <= 32767 Then _packetSize = pkt
        w.EnvChange(1, db.Name, "master")
        w.EnvChangeBytes(7, Collation)
        w.EnvChange(2, "us_english", "")
        w.LoginAck()
        w.EnvChange(4, _packetSize.ToString(), "4096")
        w.Done(&HFD, 0, 0, 0)
        Send(w)
        Return True
    End Function

    Private Sub Batch(msg As Byte())
        Dim skip = BitConverter.ToInt32(msg, 0)
        Dim sql = Encoding.Unicode.GetString(msg, skip, msg.Length - skip)
        Dim outs = _exec.Run(sql, Nothing)
        Dim w As New TdsWriter
        WriteOuts(w, outs, False)
        Send(w)
    End Sub

    Private Sub WriteOuts(w As TdsWriter, outs As List(Of OutItem), inProc As Boolean)
        Dim doneTok As Byte = If(inProc, CByte(&HFF), CByte(&HFD))
        Dim failed = False
        For Each o In outs
            Select Case o.Kind
                Case OutKind.Rows
                    w.ColMetadata(o.Result.Cols)
                    For Each r In o.Result.Rows
                        w.Row(o.Result.Cols, r)
                    Next
                    w.Done(doneTok, &H11, &HC1, o.Result.Rows.Count)
                Case OutKind.Count
                    w.Done(doneTok, &H11, &HC3, o.Number)
                Case OutKind.EnvDb
                    w.EnvChange(1, o.Message, o.Message2)
                Case OutKind.Err
                    w.ErrorToken(o.Number, o.Message, 16, 1)
                    failed = True
            End Select
        Next
        If inProc Then
            w.B(&H79) : w.I32(If(failed, 1, 0))
            w.Done(&HFE, If(failed, 2, 0), &HE0, 0)
        Else
            w.Done(&HFD, If(failed, 2, 0), 0, 0)
        End If
    End Sub

    Private Sub Rpc(msg As Byte())
        Dim r As New TdsReader(msg)
        r.Pos = BitConverter.ToInt32(msg, 0)
        Dim w As New TdsWriter
        While r.Pos < msg.Length
            Dim nameLen = r.U16()
            Dim proc As String
            If nameLen = &HFFFF Then
                Dim id = r.U16()
                proc = If(id = 10, "sp_executesql", "#" & id)
            Else
                proc = r.UStr(nameLen)
            End If
            r.U16() ' option flags
            Dim ps As New List(Of KeyValuePair(Of String, Object))
            While r.Pos < msg.Length AndAlso msg(r.Pos) <> &H80 AndAlso msg(r.Pos) <> &HFF
                Dim pname = r.UStr(r.U8())
                r.U8() ' status
                Dim ti = r.TypeInfo()
                ps.Add(New KeyValuePair(Of String, Object)(pname, r.Value(ti)))
            End While
            If r.Pos < msg.Length Then r.Pos += 1
            Dim p = proc.ToLowerInvariant()
            If p.Contains(".") Then p = p.Substring(p.LastIndexOf("."c) + 1)
            Dim outs As List(Of OutItem)
            If p = "sp_executesql" Then
                Dim sql = CStr(If(ps.Count > 0, ps(0).Value, ""))
                Dim pars As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
                For k = 2 To ps.Count - 1
                    Dim n = ps(k).Key
                    If Not n.StartsWith("@") Then n = "@" & n
                    pars(n) = ps(k).Value
                Next
                outs = _exec.Run(sql, pars)
            Else
                Dim args = String.Join(", ", ps.Select(Function(x) If(x.Key <> "", x.Key & "=", "") & SqlLiteral(x.Value)))
                outs = _exec.Run("EXEC " & proc & " " & args, Nothing)
            End If
            WriteOuts(w, outs, True)
        End While
        Send(w)
    End Sub

    Private Shared Function SqlLiteral(v As Object) As String
        If v Is Nothing OrElse TypeOf v Is DBNull Then Return "NULL"
        If TypeOf v Is String Then Return "N'" & CStr(v).Replace("'", "''") & "'"
        If TypeOf v Is DateTime Then Return "'" & CDate(v).ToString("yyyy-MM-dd HH:mm:ss.fff", CultureInfo.InvariantCulture) & "'"
        If TypeOf v Is Boolean Then Return If(CBool(v), "1", "0")
        Return Convert.ToString(v, CultureInfo.InvariantCulture)
    End Function

    ' Bulk load stream: COLMETADATA, ROW tokens, DONE. Rows go into the table named by the last INSERT BULK.
    Private Sub Bulk(msg As Byte())
        Dim r As New TdsReader(msg)
        Dim cols As New List(Of TdsType)
        Dim rows As New List(Of Object())
        While r.Pos < msg.Length
            Dim tok = r.U8()
            If tok = &H81 Then
                Dim n = r.U16()
                For i = 1 To n
                    r.Pos += 6
                    Dim ti = r.TypeInfo()
                    If ti.Code = &H22 OrElse ti.Code = &H23 OrElse ti.Code = &H63 Then
                        Dim parts = r.U8()
                        For k = 1 To parts : r.UStr(r.U16()) : Next
                    End If
                    r.UStr(r.U8())
                    cols.Add(ti)
                Next
            ElseIf tok = &HD1 Then
                Dim vals(cols.Count - 1) As Object
                For i = 0 To cols.Count - 1
                    vals(i) = r.Value(cols(i))
                Next
                rows.Add(vals)
            Else
                Exit While
            End If
        End While
        Dim outs = _exec.BulkInsert(rows)
        Dim w As New TdsWriter
        WriteOuts(w, outs, False)
        Send(w)
    End Sub
End Class

Public Class TdsType
    Public Code As Byte
    Public Len As Integer
    Public Prec As Byte
    Public Scale As Byte
    Public Plp As Boolean
End Class

Public Class TdsReader
    Private ReadOnly _b As Byte()
    Public Pos As Integer
    Public Sub New(b As Byte())
        _b = b
    End Sub
    Public Function U8() As Byte
        Pos += 1 : Return _b(Pos - 1)
    End Function
    Public Function U16() As Integer
        Pos += 2 : Return BitConverter.ToUInt16(_b, Pos - 2)
    End Function
    Public Function I32() As Integer
        Pos += 4 : Return BitConverter.ToInt32(_b, Pos - 4)
    End Function
    Public Function Take(n As Integer) As Byte()
        Dim a(n - 1) As Byte
        Buffer.BlockCopy(_b, Pos, a, 0, n) : Pos += n
        Return a
    End Function
    Public Function UStr(chars As Integer) As String
        Pos += chars * 2 : Return Encoding.Unicode.GetString(_b, Pos - chars * 2, chars * 2)
    End Function

    Public Function TypeInfo() As TdsType
        Dim t As New TdsType With {.Code = U8()}
        Select Case t.Code
            Case &H30, &H32 : t.Len = 1
            Case &H34 : t.Len = 2
            Case &H38, &H3A, &H3B, &H7A : t.Len = 4
            Case &H3C, &H3D, &H3E, &H7F : t.Len = 8
            Case &H1F : t.Len = 0
            Case &H26, &H68, &H6D, &H6E, &H6F, &H24 : t.Len = U8()
            Case &H6A, &H6C : t.Len = U8() : t.Prec = U8() : t.Scale = U8()
            Case &H28
            Case &H29, &H2A, &H2B : t.Scale = U8()
            Case &HE7, &HEF, &HA7, &HAF
                t.Len = U16() : Pos += 5 : t.Plp = (t.Len = &HFFFF)
            Case &HA5, &HAD
                t.Len = U16() : t.Plp = (t.Len = &HFFFF)
            Case &H22, &H23, &H63
                t.Len = I32()
                If t.Code <> &H22 Then Pos += 5
            Case &HF1
                If U8() <> 0 Then
                    UStr(U8()) : UStr(U8()) : UStr(U16())
                End If
                t.Plp = True
            Case Else
                Throw New NotSupportedException("TDS type 0x" & t.Code.ToString("X2"))
        End Select
        Return t
    End Function

    Private Function PlpBytes() As Byte()
        Dim total = BitConverter.ToUInt64(_b, Pos) : Pos += 8
        If total = &HFFFFFFFFFFFFFFFFUL Then Return Nothing
        Dim ms As New MemoryStream
        Do
            Dim n = I32()
            If n = 0 Then Exit Do
            ms.Write(_b, Pos, n) : Pos += n
        Loop
        Return ms.ToArray()
    End Function

    Public Function Value(t As TdsType) As Object
        Dim n As Integer
        Select Case t.Code
            Case &H1F : Return DBNull.Value
            Case &H30, &H32, &H34, &H38, &H3A, &H3B, &H7A, &H3C, &H3D, &H3E, &H7F
                n = t.Len
                Return Fixed(t.Code, Take(n))
            Case &H26, &H68, &H6D, &H6E, &H6F, &H24
                n = U8()
                If n = 0 Then Return DBNull.Value
                Dim code As Byte = t.Code
                If code = &H26 Then code = If(n = 1, &H30, If(n = 2, &H34, If(n = 4, &H38, &H7F)))
                If code = &H6D Then code = If(n = 4, &H3B, &H3E)
                If code = &H6E Then code = If(n = 4, &H7A, &H3C)
                If code = &H6F Then code = If(n = 4, &H3A, &H3D)
                If code = &H68 Then code = &H32
                If code = &H24 Then Return New Guid(Take(n))
                Return Fixed(code, Take(n))
            Case &H6A, &H6C
                n = U8()
                If n = 0 Then Return DBNull.Value
                Dim sign = U8()
                Dim mag = New Numerics.BigInteger(Take(n - 1).Concat(New Byte() {0}).ToArray())
                If sign = 0 Then mag = -mag
                Return CDec(mag) / CDec(Math.Pow(10, t.Scale))
            Case &H28
                n = U8()
                If n = 0 Then Return DBNull.Value
                Dim d = Take(3)
                Return New DateTime(1, 1, 1).AddDays(d(0) Or (CInt(d(1)) << 8) Or (CInt(d(2)) << 16))
            Case &H29, &H2A, &H2B
                n = U8()
                If n = 0 Then Return DBNull.Value
                Dim raw = Take(n)
                Dim tlen = If(t.Scale <= 2, 3, If(t.Scale <= 4, 4, 5))
                Dim ticks As Long = 0
                For i = tlen - 1 To 0 Step -1 : ticks = (ticks << 8) Or raw(i) : Next
                ticks *= CLng(Math.Pow(10, 7 - t.Scale))
                If t.Code = &H29 Then Return New DateTime(ticks)
                Dim days = raw(tlen) Or (CInt(raw(tlen + 1)) << 8) Or (CInt(raw(tlen + 2)) << 16)
                Return New DateTime(1, 1, 1).AddDays(days).AddTicks(ticks)
            Case &HE7, &HEF, &HA7, &HAF, &HA5, &HAD, &HF1
                Dim bytes As Byte()
                If t.Plp Then
                    bytes = PlpBytes()
                Else
                    n = U16()
                    bytes = If(n = &HFFFF, Nothing, Take(n))
                End If
                If bytes Is Nothing Then Return DBNull.Value
                If t.Code = &HA5 OrElse t.Code = &HAD Then Return bytes
                If t.Code = &HA7 OrElse t.Code = &HAF Then Return Encoding.Latin1.GetString(bytes)
                Return Encoding.Unicode.GetString(bytes)
            Case &H22, &H23, &H63
                n = I32()
                If n = -1 Then Return DBNull.Value
                Dim bytes = Take(n)
                If t.Code = &H22 Then Return bytes
                Return If(t.Code = &H63, Encoding.Unicode.GetString(bytes), Encoding.Latin1.GetString(bytes))
        End Select
        Throw New NotSupportedException("TDS value 0x" & t.Code.ToString("X2"))
    End Function

    Private Shared Function Fixed(code As Byte, b As Byte()) As Object
        Select Case code
            Case &H30 : Return CInt(b(0))
            Case &H32 : Return b(0) <> 0
            Case &H34 : Return CInt(BitConverter.ToInt16(b, 0))
            Case &H38 : Return BitConverter.ToInt32(b, 0)
            Case &H7F : Return BitConverter.ToInt64(b, 0)
            Case &H3B : Return CDbl(BitConverter.ToSingle(b, 0))
            Case &H3E : Return BitConverter.ToDouble(b, 0)
            Case &H7A : Return CDec(BitConverter.ToInt32(b, 0)) / 10000D
            Case &H3C : Return CDec((CLng(BitConverter.ToInt32(b, 0)) << 32) Or BitConverter.ToUInt32(b, 4)) / 10000D
            Case &H3A
                Return New DateTime(1900, 1, 1).AddDays(BitConverter.ToUInt16(b, 0)).AddMinutes(BitConverter.ToUInt16(b, 2))
            Case &H3D
                Return New DateTime(1900, 1, 1).AddDays(BitConverter.ToInt32(b, 0)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(b, 4) / 0.3))
        End Select
        Return DBNull.Value
    End Function
End Class

Public Class TdsWriter
    Private ReadOnly _ms As New MemoryStream
    Public Function ToArray() As Byte()
        Return _ms.ToArray()
    End Function
    Public Sub B(v As Byte)
        _ms.WriteByte(v)
    End Sub
    Public Sub Bytes(v As Byte())
        _ms.Write(v, 0, v.Length)
    End Sub
    Public Sub U16(v As Integer)
        Bytes(BitConverter.GetBytes(CUShort(v And &HFFFF)))
    End Sub
    Public Sub I32(v As Integer)
        Bytes(BitConverter.GetBytes(v))
    End Sub
    Public Sub BVarChar(s As String)
        B(CByte(s.Length)) : Bytes(Encoding.Unicode.GetBytes(s))
    End Sub
    Public Sub UsVarChar(s As String)
        U16(s.Length) : Bytes(Encoding.Unicode.GetBytes(s))
    End Sub

    ' Writes a token whose body length is a USHORT before the body.
    Private Sub Sized(tok As Byte, body As TdsWriter)
        Dim a = body.ToArray()
        B(tok) : U16(a.Length) : Bytes(a)
    End Sub

    Public Sub EnvChange(type As Byte, newV As String, oldV As String)
        Dim w As New TdsWriter
        w.B(type) : w.BVarChar(newV) : w.BVarChar(oldV)
        Sized(&HE3, w)
    End Sub
    Public Sub EnvChangeBytes(type As Byte, v As Byte())
        Dim w As New TdsWriter
        w.B(type) : w.B(CByte(v.Length)) : w.Bytes(v) : w.B(0)
        Sized(&HE3, w)
    End Sub
    Public Sub LoginAck()
        Dim w As New TdsWriter
        w.B(1) : w.Bytes({&H74, 0, 0, 4}) : w.BVarChar("Microsoft SQL Server") : w.Bytes({15, 0, 7, &HD0})
        Sized(&HAD, w)
    End Sub
    Public Sub ErrorToken(number As Integer, message As String, cls As Byte, state As Byte)
        Dim w As New TdsWriter
        w.I32(number) : w.B(state) : w.B(cls) : w.UsVarChar(message) : w.BVarChar("SQLSTANDIN") : w.BVarChar("") : w.I32(1)
        Sized(&HAA, w)
    End Sub
    Public Sub Done(tok As Byte, status As Integer, curCmd As Integer, count As Long)
        B(tok) : U16(status) : U16(curCmd) : Bytes(BitConverter.GetBytes(count))
    End Sub

    Public Sub ColMetadata(cols As List(Of ColInfo))
        B(&H81) : U16(cols.Count)
        For Each c In cols
            I32(0)
            U16(1 Or 8 Or If(c.Identity, &H10, 0))
            Select Case c.Kind
                Case SqlKind.Int : B(&H26) : B(4)
                Case SqlKind.BigInt : B(&H26) : B(8)
                Case SqlKind.Float : B(&H6D) : B(8)
                Case SqlKind.Bit : B(&H68) : B(1)
                Case SqlKind.Dec : B(&H6A) : B(17) : B(c.Prec) : B(c.Scale)
                Case SqlKind.DateTime : B(&H6F) : B(8)
                Case SqlKind.NVarChar
                    B(&HE7) : U16(If(c.MaxLen < 0, &HFFFF, c.MaxLen * 2)) : Bytes({&H9, &H4, &HD0, &H0, &H34})
                Case SqlKind.VarBinary
                    B(&HA5) : U16(If(c.MaxLen < 0, &HFFFF, c.MaxLen))
            End Select
            BVarChar(c.Name)
        Next
    End Sub

    Private Sub Plp(data As Byte())
        If data Is Nothing Then
            Bytes(BitConverter.GetBytes(&HFFFFFFFFFFFFFFFFUL)) : Return
        End If
        Bytes(BitConverter.GetBytes(CULng(data.Length)))
        If data.Length > 0 Then I32(data.Length) : Bytes(data)
        I32(0)
    End Sub

    Public Sub Row(cols As List(Of ColInfo), vals As Object())
        B(&HD1)
        For i = 0 To cols.Count - 1
            Dim c = cols(i), v = vals(i)
            Dim isNull = v Is Nothing OrElse TypeOf v Is DBNull
            Select Case c.Kind
                Case SqlKind.Int
                    If isNull Then B(0) Else B(4) : I32(CInt(v))
                Case SqlKind.BigInt
                    If isNull Then B(0) Else B(8) : Bytes(BitConverter.GetBytes(CLng(v)))
                Case SqlKind.Float
                    If isNull Then B(0) Else B(8) : Bytes(BitConverter.GetBytes(CDbl(v)))
                Case SqlKind.Bit
                    If isNull Then B(0) Else B(1) : B(If(CBool(v), CByte(1), CByte(0)))
                Case SqlKind.Dec
                    If isNull Then
                        B(0)
                    Else
                        Dim d = Math.Round(CDec(v), c.Scale, MidpointRounding.AwayFromZero)
                        Dim mag = New Numerics.BigInteger(Math.Abs(d) * CDec(Math.Pow(10, c.Scale)))
                        Dim mb = mag.ToByteArray()
                        Dim arr(15) As Byte
                        Array.Copy(mb, arr, Math.Min(16, mb.Length))
                        B(17) : B(If(d < 0, CByte(0), CByte(1))) : Bytes(arr)
                    End If
                Case SqlKind.DateTime
                    If isNull Then
                        B(0)
                    Else
                        Dim dt = CDate(v)
                        Dim days = CInt((dt.Date - New DateTime(1900, 1, 1)).TotalDays)
                        Dim ticks = CLng(Math.Round(dt.TimeOfDay.TotalMilliseconds * 0.3))
                        If ticks >= 25920000 Then ticks = 25919999
                        B(8) : I32(days) : Bytes(BitConverter.GetBytes(CUInt(ticks)))
                    End If
                Case SqlKind.NVarChar
                    Dim data = If(isNull, Nothing, Encoding.Unicode.GetBytes(CStr(v)))
                    If c.MaxLen < 0 Then
                        Plp(data)
                    ElseIf data Is Nothing Then
                        U16(&HFFFF)
                    Else
                        U16(data.Length) : Bytes(data)
                    End If
                Case SqlKind.VarBinary
                    Dim data = If(isNull, Nothing, CType(v, Byte()))
                    If c.MaxLen < 0 Then
                        Plp(data)
                    ElseIf data Is Nothing Then
                        U16(&HFFFF)
                    Else
                        U16(data.Length) : Bytes(data)
                    End If
            End Select
        Next
    End Sub
End Class
