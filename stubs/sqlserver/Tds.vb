' Stand-in for SQL Server (development and testing only, not SQL Server).
' Tds.vb: the TDS 7.x protocol of one client connection: PRELOGIN, LOGIN7, SQL batches, RPC
' (sp_executesql) and attention, and the tokens written back.
Imports System.IO
Imports System.Net.Sockets
Imports System.Numerics
Imports System.Text

' Builds the token stream of one response.
Public Class TdsWriter
  Public ReadOnly Buf As New List(Of Byte)
  ''' <summary>
  ''' Every text column is reported with this one fixed collation in this stub. SQL Server instead
  ''' reports the collation of the column itself.
  ''' </summary>
  Public Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, 0, &H34}   ' SQL_Latin1_General_CP1_CI_AS
  Public Shared ServerName As String = Environment.MachineName

  Public Sub B(ParamArray v() As Integer)
    For Each x In v
      Buf.Add(CByte(x And &HFF))
    Next
  End Sub
  Public Sub U16(v As Integer)
    B(v, v >> 8)
  End Sub
  Public Sub I32(v As Integer)
    Buf.AddRange(BitConverter.GetBytes(v))
  End Sub
  Public Sub I64(v As Long)
    I32(CInt(v And &HFFFFFFFFL))
    I32(CInt(v >> 32))
  End Sub
  Public Sub BVar(s As String)   ' B_VARCHAR
    B(s.Length)
    Buf.AddRange(Encoding.Unicode.GetBytes(s))
  End Sub

  ' A token whose body follows its USHORT length.
  Private Sub Sized(token As Integer, body As TdsWriter)
    B(token)
    U16(body.Buf.Count)
    Buf.AddRange(body.Buf)
  End Sub

  Public Sub Env(type As Integer, newValue As String, oldValue As String)   ' ENVCHANGE
    Dim t As New TdsWriter
    t.B(type)
    t.BVar(newValue)
    t.BVar(oldValue)
    Sized(&HE3, t)
  End Sub

  Public Sub EnvBytes(type As Integer, newValue As Byte(), oldValue As Byte())
    Dim t As New TdsWriter
    t.B(type, newValue.Length)
    t.Buf.AddRange(newValue.Append(CByte(oldValue.Length)).Concat(oldValue))
    Sized(&HE3, t)
  End Sub

  ' An ERROR token (class 11 and up) or an INFO token.
  Public Sub Message(number As Integer, state As Integer, cls As Integer, text As String)
    Dim t As New TdsWriter
    t.I32(number)
    t.B(state, cls)
    t.U16(text.Length)
    t.Buf.AddRange(Encoding.Unicode.GetBytes(text))
    t.BVar(ServerName)
    t.BVar("")
    ' The line number in every ERROR or INFO token is fixed at 1 in this stub. SQL Server reports
    ' the line of the batch or procedure where the message arose.
    t.I32(1)
    Sized(If(cls > 10, &HAA, &HAB), t)
  End Sub

  Public Sub LoginAck(tds As UInteger)
    Dim t As New TdsWriter
    t.B(1)
    t.Buf.AddRange(BitConverter.GetBytes(tds).Reverse())
    t.BVar("Microsoft SQL Server")
    t.B(15, 0, 7, &HD0)
    Sized(&HAD, t)
  End Sub

  Public Sub Done(token As Integer, status As Integer, cmd As Integer, count As Long)
    B(token, status, status >> 8, cmd, cmd >> 8)
    I64(count)
  End Sub

  Private Shared Function Size(t As CT) As Integer
    Return If(t = CT.Int1 OrElse t = CT.Bit, 1, If(t = CT.Int2, 2, If(t = CT.Int4, 4, 8)))
  End Function

  Public Sub ColMeta(cols As List(Of Col))
    B(&H81)
    U16(cols.Count)
    For Each c In cols
      I32(0)
      U16(1)   ' nullable
      Select Case c.Type
        Case CT.Text
          B(&HE7)
          U16(If(c.Big, &HFFFF, 8000))
          Buf.AddRange(Collation)
        Case CT.Bin
          B(&HA5)
          U16(If(c.Big, &HFFFF, 8000))
        Case Else   ' INTN, BITN, FLTN, DATETIMN
          B(If(c.Type = CT.Bit, &H68, If(c.Type = CT.Float, &H6D, If(c.Type = CT.Dt, &H6F, &H26))), Size(c.Type))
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
        Else   ' PLP: total length, one chunk, terminator
          I64(If(data Is Nothing, -1, data.Length))
          If data IsNot Nothing AndAlso data.Length > 0 Then I32(data.Length)
        End If
        If data IsNot Nothing Then Buf.AddRange(data)
        If c.Big AndAlso data IsNot Nothing Then I32(0)
      ElseIf v Is Nothing Then
        B(0)
      ElseIf c.Type = CT.Dt Then
        Dim d = CDate(v), days = CInt((d.Date - New DateTime(1900, 1, 1)).TotalDays)
        Dim ticks = CInt(Math.Min(Math.Round(d.TimeOfDay.TotalMilliseconds * 0.3), 25919999))   ' 1/300 s
        B(8)
        I32(days)
        I32(ticks)
      Else
        B(Size(c.Type))
        Dim bytes = If(c.Type = CT.Float, BitConverter.GetBytes(CDbl(v)), If(c.Type = CT.Bit, BitConverter.GetBytes(CBool(v)), BitConverter.GetBytes(CLng(v))))
        Buf.AddRange(bytes.Take(Size(c.Type)))
      End If
    Next
  End Sub
End Class

Public Class TdsClient
  Private ReadOnly tcp As TcpClient, ns As NetworkStream, spid As Integer
  Private packetSize As Integer = 4096
  Private runner As SqlRunner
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
    Dim data As New List(Of Byte)
    Do
      Dim h = ReadExact(8)
      If h Is Nothing Then Return Nothing
      If data.Count = 0 Then
        type = h(0)
        status = h(1)
      End If
      Dim len = (CInt(h(2)) << 8) Or h(3)
      Dim body = If(len > 8, ReadExact(len - 8), If(len = 8, Array.Empty(Of Byte)(), Nothing))
      If body Is Nothing Then Return Nothing
      data.AddRange(body)
      If (h(1) And 1) <> 0 Then Return data.ToArray()
    Loop
  End Function

  Private Sub Send(w As TdsWriter)
    Dim data = w.Buf.ToArray(), pos = 0, id = 1
    Using ms As New MemoryStream()
      Do
        Dim n = Math.Min(packetSize - 8, data.Length - pos), last = pos + n >= data.Length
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
          ' PRELOGIN: VERSION, ENCRYPTION (not supported), INSTOPT (ok), MARS (off)
          w.B(0, 0, 21, 0, 6, 1, 0, 27, 0, 1, 2, 0, 28, 0, 1, 4, 0, 29, 0, 1, &HFF, 15, 0, 7, &HD0, 0, 0, 2, 0, 0)
        ElseIf type = 16 Then
          Dim size = 0, ok = Login(data, w, size)
          Send(w)
          If Not ok Then Exit Do
          packetSize = size
          Continue Do
        ElseIf runner Is Nothing Then
          Exit Do
        ElseIf type = 6 Then
          ' SQL Server answers an attention by stopping the batch that is running. Here the
          ' request before it has already run to its end and been answered, so only this DONE with
          ' the attention bit goes back.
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
      runner?.Close()
      tcp.Close()
    End Try
  End Sub

  ' LOGIN7: any user and password; the database named must exist.
  Private Function Login(d As Byte(), w As TdsWriter, ByRef size As Integer) As Boolean
    Dim tds = BitConverter.ToUInt32(d, 4), req = BitConverter.ToInt32(d, 8)
    If tds <> &H72090002UI AndAlso tds <> &H730B0003UI Then tds = &H74000004UI
    size = If(req < 512, 4096, Math.Min(req, 32767))
    Dim field = Function(at As Integer) Encoding.Unicode.GetString(d, BitConverter.ToUInt16(d, at), BitConverter.ToUInt16(d, at + 2) * 2)
    Dim user = field(40), db = If(field(68) = "", "master", field(68)), found = Store.Find(db)
    If found Is Nothing Then
      w.Message(4060, 1, 11, $"Cannot open database ""{db}"" requested by the login. The login failed.")
      w.Message(18456, 1, 14, $"Login failed for user '{user}'.")
      w.Done(&HFD, 2, 0, 0)
      Return False
    End If
    runner = New SqlRunner(found)
    w.Env(1, found, "master")
    w.Message(5701, 2, 0, $"Changed database context to '{found}'.")
    w.EnvBytes(7, TdsWriter.Collation, {})
    w.Env(2, "us_english", "")
    w.LoginAck(tds)
    w.Env(4, size.ToString(), "4096")
    w.Done(&HFD, 0, 0, 0)
    Return True
  End Function

  ' A batch or RPC. An attention the client sends meanwhile is read and answered after it.
  Private Sub Request(type As Integer, status As Integer, data As Byte(), ByRef w As TdsWriter)
    Try
      If (status And &H18) <> 0 Then   ' the pool's connection reset
        w.EnvBytes(18, {}, {})
        Dim old = runner.Db
        If runner.Reset() Then w.Env(1, runner.Db, old)
      End If
      Dim hdr = If(data.Length >= 4, BitConverter.ToInt32(data, 0), 0)   ' skip ALL_HEADERS
      If hdr < 4 OrElse hdr > data.Length Then hdr = 0
      If type = 1 Then
        Results(w, runner.Execute(Encoding.Unicode.GetString(data, hdr, data.Length - hdr), Nothing), False)
      ElseIf type = 3 Then
        Rpc(New BinaryReader(New MemoryStream(data, hdr, data.Length - hdr), Encoding.Unicode), w)
      Else   ' transaction manager request (SqlConnection.BeginTransaction)
        Throw New NotSupportedException("Transactions are not supported by this SQL Server stand-in.")
      End If
    Catch ex As Exception When TypeOf ex Is NotSupportedException OrElse TypeOf ex Is ArgumentException OrElse TypeOf ex Is EndOfStreamException
      w = New TdsWriter()
      w.Message(50000, 1, 16, ex.Message)
      w.Done(&HFD, 2, 0, 0)
    End Try
  End Sub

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
  Private Sub Rpc(r As BinaryReader, w As TdsWriter)
    Dim st = r.BaseStream
    While st.Position < st.Length
      Dim nameLen = r.ReadUInt16(), proc = If(nameLen = &HFFFF, If(r.ReadUInt16() = 10, "sp_executesql", "a system procedure"), Str(r, nameLen))
      r.ReadUInt16()   ' option flags
      Dim prms As New List(Of Prm), res As List(Of Result)
      While st.Position < st.Length
        Dim n = r.ReadByte()
        If n = &H80 OrElse n = &HFF Then Exit While   ' the next RPC of the batch follows
        Dim p As New Prm With {.Name = Str(r, n)}
        r.ReadByte()   ' status flags
        p.Value = ReadValue(r, p.IsText)
        prms.Add(p)
      End While
      Dim last = st.Position >= st.Length
      If Not (proc.Equals("sp_executesql", IC) OrElse proc.EndsWith(".sp_executesql", IC)) Then
        res = New List(Of Result) From {Result.Fail(2812, $"Could not find stored procedure '{proc}'.")}
      ElseIf prms.Count = 0 OrElse Not TypeOf prms(0).Value Is String Then
        res = New List(Of Result) From {Result.Fail(214, "Procedure expects parameter '@statement' of type 'ntext/nchar/nvarchar'.")}
      Else
        ' The second sp_executesql parameter, the declaration list, is skipped unread, and the
        ' remaining values are passed on as they arrived. SQL Server instead parses that list and
        ' converts each value to the type declared there.
        res = runner.Execute(CStr(prms(0).Value), prms.Skip(2).ToList())
      End If
      Dim failed = res.Any(Function(x) x.ErrNum <> 0)
      Results(w, res, True)
      w.B(&H79)   ' RETURNSTATUS
      w.I32(If(failed, 1, 0))
      w.Done(&HFE, If(last, 0, 1) Or If(failed, 2, 0), &HE0, 0)
    End While
  End Sub

  Private Shared Function Str(r As BinaryReader, chars As Integer) As String
    Return Encoding.Unicode.GetString(r.ReadBytes(chars * 2))
  End Function

  ' A parameter value, in the types SqlClient sends for AddWithValue: INTN, BITN, FLTN, DATETIMN,
  ' DECIMALN/NUMERICN, character and binary types (also PLP, for max), NTEXT/TEXT/IMAGE.
  Private Shared Function ReadValue(c As BinaryReader, ByRef isText As Boolean) As Object
    Dim ty = c.ReadByte(), scale = 0
    If ty = &H1F Then Return Nothing   ' NULLTYPE
    If ty = &HE7 OrElse ty = &HA7 OrElse ty = &HEF OrElse ty = &HAF OrElse ty = &HA5 OrElse ty = &HAD Then
      Dim max = c.ReadUInt16(), b As Byte()
      If ty <> &HA5 AndAlso ty <> &HAD Then c.ReadBytes(5)   ' collation
      If max = &HFFFF Then   ' PLP: total length, then chunks up to an empty one
        If BitConverter.ToInt64(c.ReadBytes(8), 0) = -1 Then Return Nothing
        Dim all As New List(Of Byte), n = c.ReadInt32()
        While n > 0
          all.AddRange(c.ReadBytes(n))
          n = c.ReadInt32()
        End While
        b = all.ToArray()
      Else
        Dim n = c.ReadUInt16()
        If n = &HFFFF Then Return Nothing
        b = c.ReadBytes(n)
      End If
      Return Decode(ty, b, isText)
    ElseIf ty = &H63 OrElse ty = &H23 OrElse ty = &H22 Then
      c.ReadInt32()
      If ty <> &H22 Then c.ReadBytes(5)
      Dim n = c.ReadInt32()
      Return If(n = -1, Nothing, Decode(ty, c.ReadBytes(n), isText))
    ElseIf ty = &H6A OrElse ty = &H6C Then
      scale = c.ReadBytes(3)(2)   ' max length, precision, scale
    ElseIf {&H26, &H68, &H6D, &H6F}.Contains(ty) Then
      c.ReadByte()   ' max length
    Else
      Throw New NotSupportedException($"Parameter type 0x{ty:X2} is not supported by this SQL Server stand-in.")
    End If
    Dim len = c.ReadByte()
    If len = 0 Then Return Nothing
    Dim v = c.ReadBytes(len)
    Select Case ty
      Case &H26 : Return If(len = 1, v(0), If(len = 2, BitConverter.ToInt16(v, 0), If(len = 4, BitConverter.ToInt32(v, 0), BitConverter.ToInt64(v, 0))))
      Case &H68 : Return v(0) <> 0
      Case &H6D : Return If(len = 4, BitConverter.ToSingle(v, 0), BitConverter.ToDouble(v, 0))
      Case &H6F : Return New DateTime(1900, 1, 1).AddDays(BitConverter.ToInt32(v, 0)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(v, 4) / 0.3))   ' days, 1/300 s
    End Select
    ' DECIMAL and NUMERIC values become Double here, so digits beyond Double precision are lost.
    ' SQL Server keeps them exact.
    Return If(v(0) = 1, 1, -1) * CDbl(New BigInteger(v.Skip(1).Append(CByte(0)).ToArray())) / Math.Pow(10, scale)   ' sign, magnitude
  End Function

  Private Shared Function Decode(ty As Integer, b As Byte(), ByRef isText As Boolean) As Object
    isText = ty <> &HA5 AndAlso ty <> &HAD AndAlso ty <> &H22
    If Not isText Then Return b
    Return If(ty = &HE7 OrElse ty = &HEF OrElse ty = &H63, Encoding.Unicode.GetString(b), Encoding.Latin1.GetString(b))
  End Function
End Class
