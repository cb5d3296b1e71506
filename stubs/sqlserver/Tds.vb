' Stand-in for SQL Server (development and testing only, not SQL Server).
' Tds.vb: the TDS 7.x protocol of one client connection: PRELOGIN, LOGIN7, SQL batches, RPC
' (sp_executesql), transaction requests and attention, with the tokens written back.
Imports System.IO
Imports System.Net.Sockets
Imports System.Numerics
Imports System.Text

' Builds the token stream of one response.
Public Class TdsWriter
    Public ReadOnly Buf As New List(Of Byte)
    Public Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, 0, &H34}   ' SQL_Latin1_General_CP1_CI_AS
    Public Shared ServerName As String = Environment.MachineName

    Public Sub B(v As Integer)
        Buf.Add(CByte(v And &HFF))
    End Sub
    Public Sub U16(v As Integer)
        B(v)
        B(v >> 8)
    End Sub
    Public Sub I32(v As Integer)
        Buf.AddRange(BitConverter.GetBytes(v))
    End Sub
    Public Sub I64(v As Long)
        Buf.AddRange(BitConverter.GetBytes(v))
    End Sub
    Public Sub Raw(b As Byte())
        Buf.AddRange(b)
    End Sub
    Public Sub BVar(s As String)
        B(s.Length)
        Raw(Encoding.Unicode.GetBytes(s))
    End Sub

    ' A token whose body follows its USHORT length.
    Private Sub Sized(token As Integer, body As Action)
        B(token)
        Dim at = Buf.Count
        U16(0)
        body()
        Dim n = Buf.Count - at - 2
        Buf(at) = CByte(n And &HFF)
        Buf(at + 1) = CByte(n >> 8)
    End Sub

    Public Sub Env(type As Integer, newValue As String, oldValue As String)
        Sized(&HE3, Sub()
                        B(type)
                        BVar(newValue)
                        BVar(oldValue)
                    End Sub)
    End Sub

    Public Sub EnvBytes(type As Integer, newValue As Byte(), oldValue As Byte())
        Sized(&HE3, Sub()
                        B(type)
                        B(newValue.Length)
                        Raw(newValue)
                        B(oldValue.Length)
                        Raw(oldValue)
                    End Sub)
    End Sub

    ' An ERROR (class 11 and up) or INFO token.
    Public Sub Message(number As Integer, state As Integer, cls As Integer, text As String)
        Sized(If(cls > 10, &HAA, &HAB), Sub()
                                            I32(number)
                                            B(state)
                                            B(cls)
                                            U16(text.Length)
                                            Raw(Encoding.Unicode.GetBytes(text))
                                            BVar(ServerName)
                                            BVar("")
                                            I32(1)
                                        End Sub)
    End Sub

    Public Sub LoginAck(tds As UInteger)
        Sized(&HAD, Sub()
                        B(1)
                        Raw(BitConverter.GetBytes(tds).Reverse().ToArray())
                        BVar("Microsoft SQL Server")
                        Raw({15, 0, 7, &HD0})
                    End Sub)
    End Sub

    Public Sub Done(token As Integer, status As Integer, cmd As Integer, count As Long)
        B(token)
        U16(status)
        U16(cmd)
        I64(count)
    End Sub

    Public Sub ColMeta(cols As List(Of Col))
        B(&H81)
        U16(cols.Count)
        For Each c In cols
            I32(0)
            U16(1)  ' nullable
            Select Case c.Type
                Case CT.Int1, CT.Int2, CT.Int4, CT.Int8
                    B(&H26)
                    B(If(c.Type = CT.Int1, 1, If(c.Type = CT.Int2, 2, If(c.Type = CT.Int4, 4, 8))))
                Case CT.Bit
                    B(&H68)
                    B(1)
                Case CT.Float
                    B(&H6D)
                    B(8)
                Case CT.Dt
                    B(&H6F)
                    B(8)
                Case CT.Text
                    B(&HE7)
                    U16(If(c.Big, &HFFFF, 8000))
                    Raw(Collation)
                Case CT.Bin
                    B(&HA5)
                    U16(If(c.Big, &HFFFF, 8000))
            End Select
            BVar(c.Name)
        Next
    End Sub

    Public Sub Row(cols As List(Of Col), values As Object())
        B(&HD1)
        For i = 0 To cols.Count - 1
            Dim v = values(i), c = cols(i)
            If c.Type = CT.Text OrElse c.Type = CT.Bin Then
                Dim data = If(v Is Nothing, Nothing, If(c.Type = CT.Text, Encoding.Unicode.GetBytes(CStr(v)), DirectCast(v, Byte())))
                If Not c.Big Then
                    U16(If(data Is Nothing, &HFFFF, data.Length))
                    If data IsNot Nothing Then Raw(data)
                ElseIf data Is Nothing Then
                    I64(-1)
                Else
                    I64(data.Length)
                    If data.Length > 0 Then
                        I32(data.Length)
                        Raw(data)
                    End If
                    I32(0)
                End If
            ElseIf v Is Nothing Then
                B(0)
            Else
                Select Case c.Type
                    Case CT.Int1
                        B(1)
                        B(CInt(CLng(v)))
                    Case CT.Int2
                        B(2)
                        U16(CInt(CLng(v)))
                    Case CT.Int4
                        B(4)
                        I32(CInt(CLng(v)))
                    Case CT.Int8
                        B(8)
                        I64(CLng(v))
                    Case CT.Bit
                        B(1)
                        B(If(CBool(v), 1, 0))
                    Case CT.Float
                        B(8)
                        I64(BitConverter.DoubleToInt64Bits(CDbl(v)))
                    Case CT.Dt
                        Dim d = CDate(v), days = CInt((d.Date - New DateTime(1900, 1, 1)).TotalDays)
                        Dim ticks = CLng(Math.Round(d.TimeOfDay.TotalMilliseconds * 0.3))
                        If ticks >= 25920000 Then
                            days += 1
                            ticks = 0
                        End If
                        B(8)
                        I32(days)
                        I32(CInt(ticks))
                End Select
            End If
        Next
    End Sub
End Class

' Reads the fields of a request.
Public Class Cursor
    Public D As Byte()
    Public P As Integer
    Public Function Take(n As Integer) As Byte()
        Dim b(n - 1) As Byte
        Array.Copy(D, P, b, 0, n)
        P += n
        Return b
    End Function
    Public Function U8() As Integer
        P += 1
        Return D(P - 1)
    End Function
    Public Function U16() As Integer
        P += 2
        Return BitConverter.ToUInt16(D, P - 2)
    End Function
    Public Function I32() As Integer
        P += 4
        Return BitConverter.ToInt32(D, P - 4)
    End Function
    Public Function I64() As Long
        P += 8
        Return BitConverter.ToInt64(D, P - 8)
    End Function
    Public Function UStr(chars As Integer) As String
        Return Encoding.Unicode.GetString(Take(chars * 2))
    End Function
End Class

Public Class TdsSession
    Private ReadOnly tcp As TcpClient
    Private ReadOnly ns As NetworkStream
    Private ReadOnly spid As Integer
    Private packetSize As Integer = 4096
    Private sess As SqlSession
    Private Shared lastSpid As Integer = 50

    Public Sub New(c As TcpClient)
        tcp = c
        ns = c.GetStream()
        spid = Threading.Interlocked.Increment(lastSpid)
    End Sub

    Private Function ReadExact(n As Integer) As Byte()
        Dim b(n - 1) As Byte, got = 0
        While got < n
            Dim k = ns.Read(b, got, n - got)
            If k <= 0 Then Return Nothing
            got += k
        End While
        Return b
    End Function

    ' One message: the packets up to end-of-message. Nothing when the client has gone.
    Private Function ReadMessage(ByRef type As Integer, ByRef status As Integer) As Byte()
        Dim data As New List(Of Byte), first = True
        Do
            Dim h = ReadExact(8)
            If h Is Nothing Then Return Nothing
            If first Then
                type = h(0)
                status = h(1)
                first = False
            End If
            Dim len = (CInt(h(2)) << 8) Or h(3)
            Dim body = If(len > 8, ReadExact(len - 8), If(len = 8, Array.Empty(Of Byte)(), Nothing))
            If body Is Nothing Then Return Nothing
            data.AddRange(body)
            If (h(1) And 1) <> 0 Then Return data.ToArray()
        Loop
    End Function

    Private Sub Send(w As TdsWriter)
        Dim data = w.Buf.ToArray(), pos = 0, id = 1, size = packetSize - 8
        Using ms As New MemoryStream()
            Do
                Dim n = Math.Min(size, data.Length - pos), last = pos + n >= data.Length
                ms.Write({4, CByte(If(last, 1, 0)), CByte((n + 8) >> 8), CByte((n + 8) And &HFF), CByte(spid >> 8), CByte(spid And &HFF), CByte(id And &HFF), 0}, 0, 8)
                ms.Write(data, pos, n)
                pos += n
                id += 1
                If last Then Exit Do
            Loop
            ns.Write(ms.ToArray(), 0, CInt(ms.Length))
        End Using
    End Sub

    Public Sub Run()
        Try
            Do
                Dim type = 0, status = 0
                Dim data = ReadMessage(type, status)
                If data Is Nothing Then Exit Do
                Dim w As New TdsWriter()
                If type = 18 Then
                    Prelogin(w)
                ElseIf type = 16 Then
                    Dim size = 0, ok = Login(data, w, size)
                    Send(w)
                    If Not ok Then Exit Do
                    packetSize = size
                    Continue Do
                ElseIf sess Is Nothing Then
                    Exit Do
                ElseIf type = 6 Then
                    w.Done(&HFD, &H20, 0, 0)   ' attention acknowledged
                ElseIf type = 1 OrElse type = 3 OrElse type = 14 Then
                    Request(type, status, data, w)
                Else
                    Exit Do
                End If
                Send(w)
            Loop
        Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is SocketException OrElse TypeOf ex Is ObjectDisposedException
        Finally
            sess?.Close()
            tcp.Close()
        End Try
    End Sub

    Private Sub Request(type As Integer, status As Integer, data As Byte(), ByRef w As TdsWriter)
        If (status And &H18) <> 0 Then
            w.EnvBytes(18, {}, {})
            Dim old = sess.Db
            If sess.Reset((status And &H10) <> 0) Then w.Env(1, sess.Db, old)
        End If
        Try
            Dim hdr = If(data.Length >= 4, BitConverter.ToInt32(data, 0), 0)   ' ALL_HEADERS
            If hdr < 4 OrElse hdr > data.Length Then hdr = 0
            If type = 1 Then
                Results(w, sess.Execute(Encoding.Unicode.GetString(data, hdr, data.Length - hdr), Nothing), False)
            ElseIf type = 3 Then
                Rpc(New Cursor With {.D = data, .P = hdr}, w)
            Else
                Transaction(BitConverter.ToUInt16(data, hdr), w)
            End If
        Catch ex As Exception When TypeOf ex Is NotSupportedException OrElse TypeOf ex Is ArgumentException OrElse TypeOf ex Is IndexOutOfRangeException
            w = New TdsWriter()
            w.Message(50000, 1, 16, ex.Message)
            w.Done(&HFD, 2, 0, 0)
        End Try
    End Sub

    Private Sub Prelogin(w As TdsWriter)
        ' VERSION, ENCRYPTION (not supported), INSTOPT (ok), MARS (off)
        Dim opts As Byte()() = {New Byte() {15, 0, 7, &HD0, 0, 0}, New Byte() {2}, New Byte() {0}, New Byte() {0}}
        Dim ids = {0, 1, 2, 4}, off = opts.Length * 5 + 1
        For i = 0 To opts.Length - 1
            w.B(ids(i))
            w.B(off >> 8)
            w.B(off)
            w.B(0)
            w.B(opts(i).Length)
            off += opts(i).Length
        Next
        w.B(&HFF)
        For Each o In opts
            w.Raw(o)
        Next
    End Sub

    ' LOGIN7: any user and password; the database named must exist.
    Private Function Login(d As Byte(), w As TdsWriter, ByRef size As Integer) As Boolean
        Dim tds = BitConverter.ToUInt32(d, 4), req = BitConverter.ToInt32(d, 8)
        If tds <> &H72090002UI AndAlso tds <> &H730B0003UI AndAlso tds <> &H74000004UI Then tds = &H74000004UI
        size = If(req < 512, 4096, Math.Min(req, 32767))
        Dim field = Function(at As Integer) Encoding.Unicode.GetString(d, BitConverter.ToUInt16(d, at), BitConverter.ToUInt16(d, at + 2) * 2)
        Dim user = field(40), db = field(68)
        If db = "" Then db = "master"
        Dim found = Store.Find(db)
        If found Is Nothing Then
            w.Message(4060, 1, 11, $"Cannot open database ""{db}"" requested by the login. The login failed.")
            w.Message(18456, 1, 14, $"Login failed for user '{user}'.")
            w.Done(&HFD, 2, 0, 0)
            Return False
        End If
        sess = New SqlSession(found)
        w.Env(1, found, "master")
        w.Message(5701, 2, 0, $"Changed database context to '{found}'.")
        w.EnvBytes(7, TdsWriter.Collation, {})
        w.Env(2, "us_english", "")
        w.LoginAck(tds)
        w.Env(4, size.ToString(), "4096")
        w.Done(&HFD, 0, 0, 0)
        Return True
    End Function

    ' Each statement's tokens; inside an RPC they end with DONEINPROC.
    Private Sub Results(w As TdsWriter, res As List(Of Result), inProc As Boolean)
        Dim tok = If(inProc, &HFF, &HFD)
        For n = 0 To res.Count - 1
            Dim r = res(n), more = If(inProc OrElse n < res.Count - 1, 1, 0)
            If r.NewDb IsNot Nothing Then
                w.Env(1, r.NewDb, r.OldDb)
                w.Message(5701, 1, 0, $"Changed database context to '{r.NewDb}'.")
            End If
            If r.ErrNum <> 0 Then
                w.Message(r.ErrNum, 1, 16, r.ErrMsg)
                w.Done(tok, 2 Or more, 0, 0)
            ElseIf r.Cols IsNot Nothing Then
                w.ColMeta(r.Cols)
                For Each row In r.Rows
                    w.Row(r.Cols, row)
                Next
                w.Done(tok, &H10 Or more, &HC1, r.Rows.Count)
            Else
                w.Done(tok, If(r.Count >= 0, &H10, 0) Or more, r.Cmd, Math.Max(r.Count, 0))
            End If
        Next
        If res.Count = 0 AndAlso Not inProc Then w.Done(tok, 0, 0, 0)
    End Sub

    ' RPC: sp_executesql (ProcID 10 or by name) with its typed parameters.
    Private Sub Rpc(c As Cursor, w As TdsWriter)
        While c.P < c.D.Length
            Dim nameLen = c.U16(), proc As String
            If nameLen = &HFFFF Then
                Dim id = c.U16()
                proc = If(id = 10, "sp_executesql", "procedure " & id)
            Else
                proc = c.UStr(nameLen)
            End If
            c.U16()   ' option flags
            Dim prms As New List(Of Prm)
            While c.P < c.D.Length AndAlso c.D(c.P) <> &H80 AndAlso c.D(c.P) <> &HFF
                Dim p As New Prm With {.Name = c.UStr(c.U8())}
                c.U8()   ' status flags
                p.Value = ReadValue(c, p.IsText)
                prms.Add(p)
            End While
            Dim last = c.P >= c.D.Length
            c.P += 1
            Dim res As List(Of Result)
            If Not (proc.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) OrElse proc.EndsWith(".sp_executesql", StringComparison.OrdinalIgnoreCase)) Then
                res = New List(Of Result) From {Result.Fail(2812, $"Could not find stored procedure '{proc}'.")}
            ElseIf prms.Count = 0 OrElse Not TypeOf prms(0).Value Is String Then
                res = New List(Of Result) From {Result.Fail(214, "Procedure expects parameter '@statement' of type 'ntext/nchar/nvarchar'.")}
            Else
                res = sess.Execute(CStr(prms(0).Value), prms.Skip(2).ToList())
            End If
            Results(w, res, True)
            w.B(&H79)   ' RETURNSTATUS
            w.I32(If(res.Any(Function(r) r.ErrNum <> 0), 1, 0))
            w.Done(&HFE, If(last, 0, 1) Or If(res.Any(Function(r) r.ErrNum <> 0), 2, 0), &HE0, 0)
        End While
    End Sub

    ' TM_BEGIN_XACT (5), TM_COMMIT_XACT (7) and TM_ROLLBACK_XACT (8) from SqlConnection.BeginTransaction.
    Private Sub Transaction(kind As Integer, w As TdsWriter)
        Dim sql = If(kind = 5, "BEGIN TRANSACTION", If(kind = 7, "COMMIT TRANSACTION", If(kind = 8, "ROLLBACK TRANSACTION", Nothing)))
        If sql Is Nothing Then Throw New NotSupportedException("This transaction manager request is not supported by the stand-in.")
        Dim res = sess.Execute(sql, Nothing)
        If res(0).ErrNum <> 0 Then
            Results(w, res, False)
            Return
        End If
        Dim desc = BitConverter.GetBytes(CLng(spid))
        If kind = 5 Then w.EnvBytes(8, desc, {}) Else w.EnvBytes(If(kind = 7, 9, 10), {}, desc)
        w.Done(&HFD, 0, 0, 0)
    End Sub

    Private Shared Function ReadValue(c As Cursor, ByRef isText As Boolean) As Object
        Dim ty = c.U8()
        Select Case ty
            Case &H1F : Return Nothing
            Case &H30 : Return CLng(c.U8())
            Case &H32 : Return c.U8() <> 0
            Case &H34 : Return CLng(BitConverter.ToInt16(c.Take(2), 0))
            Case &H38 : Return CLng(c.I32())
            Case &H7F : Return c.I64()
            Case &H3B : Return CDbl(BitConverter.ToSingle(c.Take(4), 0))
            Case &H3E : Return BitConverter.ToDouble(c.Take(8), 0)
            Case &H3D, &H3C : Return Fixed(ty, c.Take(8))
            Case &H3A, &H7A : Return Fixed(ty, c.Take(4))
            Case &H26, &H68, &H6D, &H6E, &H6F, &H24   ' INTN BITN FLTN MONEYN DATETIMN GUID
                c.U8()
                Dim n = c.U8()
                If n = 0 Then Return Nothing
                Dim b = c.Take(n)
                Select Case ty
                    Case &H26 : Return If(n = 1, CLng(b(0)), If(n = 2, CLng(BitConverter.ToInt16(b, 0)), If(n = 4, CLng(BitConverter.ToInt32(b, 0)), BitConverter.ToInt64(b, 0))))
                    Case &H68 : Return b(0) <> 0
                    Case &H6D : Return If(n = 4, CDbl(BitConverter.ToSingle(b, 0)), BitConverter.ToDouble(b, 0))
                    Case &H6E : Return Fixed(If(n = 8, &H3C, &H7A), b)
                    Case &H6F : Return Fixed(If(n = 8, &H3D, &H3A), b)
                    Case Else
                        isText = True
                        Return New Guid(b)
                End Select
            Case &H6A, &H6C, &H37, &H3F   ' DECIMAL / NUMERIC
                c.U8()
                c.U8()
                Dim scale = c.U8(), n = c.U8()
                If n = 0 Then Return Nothing
                Dim b = c.Take(n)
                Return If(b(0) = 1, 1, -1) * CDbl(New BigInteger(b.Skip(1).Concat({CByte(0)}).ToArray())) / Math.Pow(10, scale)
            Case &H28, &H29, &H2A, &H2B   ' DATE TIME DATETIME2 DATETIMEOFFSET
                Dim scale = If(ty = &H28, 0, c.U8()), n = c.U8()
                If n = 0 Then Return Nothing
                Dim b = c.Take(n), tlen = If(ty = &H28, 0, If(ty = &H29, n, If(ty = &H2A, n - 3, n - 5))), t As Long = 0
                For k = tlen - 1 To 0 Step -1
                    t = (t << 8) Or b(k)
                Next
                Dim ts = TimeSpan.FromTicks(t * CLng(Math.Pow(10, 7 - scale)))
                If ty = &H29 Then
                    isText = True
                    Return ts.ToString("hh\:mm\:ss")
                End If
                Return New DateTime(1, 1, 1).AddDays(b(tlen) Or (CInt(b(tlen + 1)) << 8) Or (CInt(b(tlen + 2)) << 16)).Add(ts)
            Case &HE7, &HA7, &HEF, &HAF, &HA5, &HAD   ' NVARCHAR VARCHAR NCHAR CHAR VARBINARY BINARY
                Dim max = c.U16(), b As Byte()
                If ty <> &HA5 AndAlso ty <> &HAD Then c.Take(5)
                If max = &HFFFF Then
                    If c.I64() = -1 Then Return Nothing
                    Dim all As New List(Of Byte)
                    Do
                        Dim n = c.I32()
                        If n = 0 Then Exit Do
                        all.AddRange(c.Take(n))
                    Loop
                    b = all.ToArray()
                Else
                    Dim n = c.U16()
                    If n = &HFFFF Then Return Nothing
                    b = c.Take(n)
                End If
                Return Decode(ty, b, isText)
            Case &H63, &H23, &H22   ' NTEXT TEXT IMAGE
                c.I32()
                If ty <> &H22 Then c.Take(5)
                Dim n = c.I32()
                If n = -1 Then Return Nothing
                Return Decode(ty, c.Take(n), isText)
        End Select
        Throw New NotSupportedException($"Parameter type 0x{ty:X2} is not supported by this stand-in.")
    End Function

    Private Shared Function Fixed(ty As Integer, b As Byte()) As Object
        Select Case ty
            Case &H3D : Return New DateTime(1900, 1, 1).AddDays(BitConverter.ToInt32(b, 0)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(b, 4) / 0.3))
            Case &H3A : Return New DateTime(1900, 1, 1).AddDays(BitConverter.ToUInt16(b, 0)).AddMinutes(BitConverter.ToUInt16(b, 2))
            Case &H3C : Return ((CLng(BitConverter.ToInt32(b, 0)) << 32) Or BitConverter.ToUInt32(b, 4)) / 10000.0
            Case Else : Return BitConverter.ToInt32(b, 0) / 10000.0
        End Select
    End Function

    Private Shared Function Decode(ty As Integer, b As Byte(), ByRef isText As Boolean) As Object
        isText = ty <> &HA5 AndAlso ty <> &HAD AndAlso ty <> &H22
        If Not isText Then Return b
        Return If(ty = &HE7 OrElse ty = &HEF OrElse ty = &H63, Encoding.Unicode.GetString(b), Encoding.Latin1.GetString(b))
    End Function
End Class
