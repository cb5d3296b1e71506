' Stand-in for SQL Server (development and testing only, not SQL Server).
' Engine.vb: the databases (one SQLite file each) and the running of one client's statements.
Imports System.Globalization
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Threading
Imports Microsoft.Data.Sqlite

Public Class Prm
  Public Name As String
  Public Value As Object   ' Nothing is NULL
  Public IsText As Boolean
End Class

' The column types sent to the client: INTN 1/2/4/8, BITN, FLTN(8), DATETIMN(8), NVARCHAR, VARBINARY.
Public Enum CT
  Int1
  Int2
  Int4
  Int8
  Bit
  Float
  Dt
  Text
  Bin
End Enum

Public Class Col
  Public Name As String
  Public Type As CT
  Public Big As Boolean   ' sent as nvarchar(max) / varbinary(max)
End Class

' One statement's outcome: a result set, a row count, a change of database or an error.
Public Class Result
  Public Cols As List(Of Col)
  Public Rows As New List(Of Object())
  Public Count As Long = -1
  Public Cmd, ErrNum As Integer
  Public ErrMsg, NewDb, OldDb As String
  Public Shared Function Fail(number As Integer, message As String) As Result
    Return New Result With {.ErrNum = number, .ErrMsg = message}
  End Function
End Class

Public Module Store
  Public DataDir As String
  Private ReadOnly Locks As New Dictionary(Of String, SemaphoreSlim)(ICmp)
  Private ReadOnly TextColumns As New Dictionary(Of String, HashSet(Of String))(ICmp)

  Public Sub Init(dir As String)
    DataDir = dir
    Directory.CreateDirectory(dir)
    Open("master").Dispose()
  End Sub

  ' master first, then the other databases (the *.db files) by name.
  Public Function Names() As List(Of String)
    Return {"master"}.Concat(Directory.GetFiles(DataDir, "*.db").Select(Function(f) Path.GetFileNameWithoutExtension(f)).
      Where(Function(n) n <> "master").OrderBy(Function(n) n, ICmp)).ToList()
  End Function

  Public Function Find(db As String) As String
    Return Names().FirstOrDefault(Function(n) n.Equals(db, IC))
  End Function

  ' Opening a database creates its file when there is none.
  Public Function Open(db As String) As SqliteConnection
    Dim c As New SqliteConnection(New SqliteConnectionStringBuilder With {.DataSource = Path.Combine(DataDir, db & ".db"), .Pooling = False}.ToString())
    c.Open()
    Using cmd = c.CreateCommand()
      cmd.CommandText = "PRAGMA foreign_keys = ON"
      cmd.ExecuteNonQuery()
    End Using
    Return c
  End Function

  Public Sub Create(db As String)
    ' Names here must start with a letter, digit or underscore, use only letters, digits, spaces
    ' and _ $ # @ -, and run to at most 100 characters, whereas SQL Server allows 128 characters
    ' and, when delimited, other characters.
    If Not Regex.IsMatch(db, "^[A-Za-z0-9_][\w $#@-]{0,99}$") Then Throw New SqlError(102, $"Incorrect syntax near '{db}'.")
    SyncLock Locks
      If Find(db) IsNot Nothing Then Throw New SqlError(1801, $"Database '{db}' already exists. Choose a different database name.")
      Open(db).Dispose()
    End SyncLock
  End Sub

  ' One lock per database file: its statements run one at a time.
  Public Function LockOf(db As String) As SemaphoreSlim
    SyncLock Locks
      If Not Locks.ContainsKey(db) Then Locks(db) = New SemaphoreSlim(1, 1)
      Return Locks(db)
    End SyncLock
  End Function

  ' The names of the columns declared with a text type, to tell string + from numeric +.
  Public Function TextCols(db As String, c As SqliteConnection) As HashSet(Of String)
    SyncLock TextColumns
      If TextColumns.ContainsKey(db) Then Return TextColumns(db)
      Dim h As New HashSet(Of String)(ICmp)
      Using cmd = c.CreateCommand()
        cmd.CommandText = "SELECT p.name FROM sqlite_master m JOIN pragma_table_info(m.name) p WHERE m.type = 'table' AND " &
          "(p.type LIKE '%char%' OR p.type LIKE '%text%' OR p.type LIKE 'xml%' OR p.type LIKE 'sysname%' OR p.type LIKE 'uniqueidentifier%')"
        Using rd = cmd.ExecuteReader()
          While rd.Read()
            h.Add(rd.GetString(0))
          End While
        End Using
      End Using
      TextColumns(db) = h
      Return h
    End SyncLock
  End Function

  Public Sub SchemaChanged(db As String)
    SyncLock TextColumns
      TextColumns.Remove(db)
    End SyncLock
  End Sub
End Module

' One client connection: its database, its SQLite connection and its SET NOCOUNT.
Public Class SqlRunner
  Public Db As String
  Private ReadOnly LoginDb As String
  Private NoCount As Boolean
  Private conn As SqliteConnection
  Private Shared ReadOnly CanonDate As New Regex("^\d{4}-\d\d-\d\d \d\d:\d\d:\d\d$")
  Private Shared ReadOnly DateFormats As String() = {"yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd HH:mm:ss.FFFFFFF", "yyyy-MM-dd HH:mm", "yyyy-MM-dd", "yyyy-MM-dd'T'HH:mm:ss.FFFFFFF"}

  Public Sub New(db As String)
    LoginDb = db
    Use(db)
  End Sub

  Private Sub Use(db As String)
    conn?.Dispose()
    conn = Store.Open(db)
    Me.Db = db
  End Sub

  ' The pool's connection reset: back to the login database. True when the database changed.
  Public Function Reset() As Boolean
    NoCount = False
    If Db = LoginDb Then Return False
    Use(LoginDb)
    Return True
  End Function

  Public Sub Close()
    conn?.Dispose()
  End Sub

  ' Runs a batch statement by statement; the first error ends it.
  Public Function Execute(sql As String, prms As List(Of Prm)) As List(Of Result)
    Dim res As New List(Of Result)
    Try
      For Each st In SplitStatements(Tokenize(sql))
        Try
          res.Add(Run(st, If(prms, New List(Of Prm))))
        Catch ex As SqliteException
          Dim m = ex.Message
          ' SQLite's errors are matched by their message text to SQL Server's numbers: 208 for a
          ' missing table, 207 for a missing column, 2627 for a unique key, 515 for a NULL in a
          ' NOT NULL column, 547 for a foreign key and 102 for syntax, and any other error gets
          ' 50000.
          res.Add(Result.Fail(If(m.Contains("no such table"), 208, If(m.Contains("no such column"), 207, If(m.Contains("UNIQUE constraint"), 2627,
            If(m.Contains("NOT NULL constraint"), 515, If(m.Contains("FOREIGN KEY constraint"), 547, If(m.Contains("syntax error"), 102, 50000)))))), m))
        Catch ex As Exception When TypeOf ex Is InvalidOperationException OrElse TypeOf ex Is FormatException OrElse TypeOf ex Is ArgumentException
          res.Add(Result.Fail(50000, ex.Message))
        End Try
        ' Any error ends the batch here, whereas SQL Server goes on with the next statement after
        ' statement-level errors such as a key or constraint violation when XACT_ABORT is off.
        If res.Last().ErrNum <> 0 Then Exit For
      Next
    Catch ex As SqlError
      res.Add(Result.Fail(ex.Number, ex.Message))
    End Try
    Return res
  End Function

  Private Shared Function Arg(st As List(Of Tok), i As Integer) As String
    If i >= st.Count Then Throw New SqlError(102, $"Incorrect syntax near '{st.Last().Text}'.")
    Return If(st(i).Kind = TK.Str, st(i).Text.Trim("'"c), st(i).Bare())
  End Function

  Private Function Run(st As List(Of Tok), prms As List(Of Prm)) As Result
    Dim k0 = st(0).Text.ToUpperInvariant(), k1 = If(st.Count > 1, st(1).Text.ToUpperInvariant(), ""), r As New Result
    If k0 = "CREATE" AndAlso k1 = "DATABASE" Then   ' the ON / LOG ON file clauses are ignored
      If st.Count > 3 AndAlso Not st(3).Kw("ON", "LOG", "COLLATE", "WITH") Then Throw New SqlError(102, $"Incorrect syntax near '{st(3).Text}'.")
      Store.Create(Arg(st, 2))
    ElseIf k0 = "USE" Then
      Dim n = Store.Find(Arg(st, 1))
      If n Is Nothing Then Throw New SqlError(911, $"Database '{Arg(st, 1)}' does not exist. Make sure that the name is entered correctly.")
      r.OldDb = Db
      Use(n)
      r.NewDb = n
    ElseIf k0 = "SET" Then   ' SET NOCOUNT is kept; other SET options are accepted and ignored
      If k1 = "NOCOUNT" Then NoCount = st.Count > 2 AndAlso st(2).Kw("ON")
    ElseIf k0 = "BEGIN" OrElse k0 = "COMMIT" OrElse k0 = "ROLLBACK" OrElse k0 = "SAVE" Then
      Throw New SqlError(50000, "Transactions are not supported by this SQL Server stand-in.")
    ElseIf Not (k0 = "ALTER" AndAlso k1 = "DATABASE") AndAlso k0 <> "PRINT" Then
      Dim lk = Store.LockOf(Db)
      lk.Wait()
      Try
        Dim c As New Ctx With {.Db = Db, .TextCols = Store.TextCols(Db, conn)}
        For Each p In prms
          c.Params(p.Name) = p
        Next
        r = RunSql(Translate(st, c), prms, c, k0)
        If k0 = "CREATE" OrElse k0 = "ALTER" OrElse k0 = "DROP" Then Store.SchemaChanged(Db)
      Finally
        lk.Release()
      End Try
    End If
    Return r
  End Function

  Private Function RunSql(text As String, prms As List(Of Prm), c As Ctx, kind As String) As Result
    Dim r As New Result With {.Cmd = If(kind = "SELECT", &HC1, If(kind = "INSERT", &HC3, If(kind = "DELETE", &HC4, If(kind = "UPDATE", &HC5, 0))))}
    Using cmd = conn.CreateCommand()
      cmd.CommandText = text
      For Each p In prms.Where(Function(x) x.Name <> "")
        cmd.Parameters.AddWithValue(p.Name, Bind(p, c))
      Next
      Using rd = cmd.ExecuteReader()
        If rd.FieldCount = 0 Then
          If r.Cmd > &HC1 AndAlso Not NoCount Then r.Count = rd.RecordsAffected
          Return r
        End If
        Dim n = rd.FieldCount, decl(n - 1) As String
        r.Cols = New List(Of Col)
        For i = 0 To n - 1
          decl(i) = DeclaredType(rd, i)
          r.Cols.Add(New Col With {.Name = If(Regex.IsMatch(rd.GetName(i), "^[A-Za-z_#@$][\w#@$ ]*$"), rd.GetName(i), "")})   ' expressions have no name
        Next
        While rd.Read()
          Dim row(n - 1) As Object
          For i = 0 To n - 1
            row(i) = If(rd.IsDBNull(i), Nothing, rd.GetValue(i))
          Next
          r.Rows.Add(row)
        End While
        For i = 0 To n - 1
          Typing(r, i, decl(i))
        Next
      End Using
    End Using
    Return r
  End Function

  ' Datetimes are kept as 'yyyy-MM-dd HH:mm:ss' text.
  Private Shared Function Bind(p As Prm, c As Ctx) As Object
    Dim v = p.Value
    If v Is Nothing Then Return DBNull.Value
    If TypeOf v Is DateTime Then Return CDate(v).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
    If TypeOf v Is String Then Return NormDate(CStr(v), If(c.DateParams.Contains(p.Name), 0, 2), False)
    If TypeOf v Is Boolean Then Return If(CBool(v), 1L, 0L)
    Return v
  End Function

  ' Microsoft.Data.Sqlite reports INTEGER, REAL, TEXT and BLOB both for columns declared so and for
  ' expressions (after their first value): those are settled from the values. Other names are
  ' the declared types of table columns.
  Private Shared Function DeclaredType(rd As SqliteDataReader, i As Integer) As String
    Try
      Return rd.GetDataTypeName(i)
    Catch ex As Exception When TypeOf ex Is InvalidOperationException OrElse TypeOf ex Is ArgumentException
      Return ""
    End Try
  End Function

  Private Shared Function MapDecl(d As String) As CT?
    Select Case d.ToLowerInvariant()
      Case "tinyint" : Return CT.Int1
      Case "smallint" : Return CT.Int2
      Case "int", "integer", "mediumint" : Return CT.Int4
      Case "bigint" : Return CT.Int8
      Case "bit" : Return CT.Bit
      ' decimal, numeric, money and smallmoney values go to the client as 8-byte float, so exact
      ' values can lose digits, whereas SQL Server sends them as its decimal and money types.
      Case "float", "real", "double", "decimal", "numeric", "money", "smallmoney" : Return CT.Float
      Case "datetime", "date", "smalldatetime", "datetime2", "datetimeoffset" : Return CT.Dt
      Case "varbinary", "binary", "image" : Return CT.Bin
      Case "nvarchar", "varchar", "nchar", "char", "ntext", "text", "sysname", "uniqueidentifier", "xml", "time" : Return CT.Text
    End Select
    Return Nothing
  End Function

  ' The type of a column's values; none when all are NULL.
  Private Shared Function Infer(rows As List(Of Object()), i As Integer) As CT?
    Dim vals = rows.Select(Function(w) w(i)).Where(Function(v) v IsNot Nothing).ToList()
    If vals.Count = 0 Then Return Nothing
    If vals.All(Function(v) TypeOf v Is Long) Then Return CT.Int4
    If vals.All(Function(v) TypeOf v Is Long OrElse TypeOf v Is Double) Then Return CT.Float
    If vals.All(Function(v) TypeOf v Is Byte()) Then Return CT.Bin
    If vals.All(Function(v) TypeOf v Is String AndAlso CanonDate.IsMatch(CStr(v))) Then Return CT.Dt
    Return CT.Text
  End Function

  ' Settles a column's type and converts its values; values that do not fit the type make it text.
  Private Shared Sub Typing(r As Result, i As Integer, decl As String)
    Dim vague = decl = "INTEGER" OrElse decl = "REAL" OrElse decl = "TEXT" OrElse decl = "BLOB" OrElse decl = ""
    Dim known = If(vague, Infer(r.Rows, i), MapDecl(decl))
    If known Is Nothing Then known = If(vague, If(decl = "BLOB", Nothing, MapDecl(decl)), Infer(r.Rows, i))
    Dim t = If(known, CT.Text), o As Object = Nothing
    If t = CT.Int4 AndAlso r.Rows.Any(Function(w) TypeOf w(i) Is Long AndAlso Math.Abs(CLng(w(i))) > Integer.MaxValue) Then t = CT.Int8
    If r.Rows.Any(Function(w) w(i) IsNot Nothing AndAlso Conv(t, w(i)) Is Nothing) Then t = CT.Text
    For Each w In r.Rows
      If w(i) IsNot Nothing Then w(i) = Conv(t, w(i))
    Next
    r.Cols(i).Type = t
    ' Whether a column is sent as nvarchar(max) or varbinary(max) follows from the values in this
    ' result, not from its declaration as in SQL Server, so a single 4001-character string is
    ' enough to make a column nvarchar(max).
    r.Cols(i).Big = r.Rows.Any(Function(w) (TypeOf w(i) Is String AndAlso CStr(w(i)).Length > 4000) OrElse (TypeOf w(i) Is Byte() AndAlso DirectCast(w(i), Byte()).Length > 8000))
  End Sub

  ' A value as the type wants it, or Nothing when it does not fit.
  Private Shared Function Conv(t As CT, v As Object) As Object
    Dim inv = CultureInfo.InvariantCulture, s = If(TypeOf v Is String, CStr(v).Trim(), Nothing), l As Long, d As Double, dt As DateTime
    Dim isNum = TypeOf v Is Long OrElse TypeOf v Is Double
    Select Case t
      Case CT.Int1, CT.Int2, CT.Int4, CT.Int8
        If isNum AndAlso Math.Floor(CDbl(v)) = CDbl(v) AndAlso Math.Abs(CDbl(v)) < 9.2E+18 Then
          l = CLng(v)
        ElseIf s Is Nothing OrElse Not Long.TryParse(s, NumberStyles.Integer, inv, l) Then
          Return Nothing
        End If
        Dim max = If(t = CT.Int1, 255L, If(t = CT.Int2, 32767L, If(t = CT.Int4, 2147483647L, Long.MaxValue)))
        Return If(l > max OrElse l < If(t = CT.Int1, 0L, -max - 1), Nothing, CObj(l))
      Case CT.Bit
        If isNum Then Return CDbl(v) <> 0
        s = s?.ToLowerInvariant()
        Return If(s = "1" OrElse s = "true", True, If(s = "0" OrElse s = "false", CObj(False), Nothing))
      Case CT.Float
        If isNum Then Return CDbl(v)
        Return If(s IsNot Nothing AndAlso Double.TryParse(s, NumberStyles.Float, inv, d), CObj(d), Nothing)
      Case CT.Dt
        Return If(s IsNot Nothing AndAlso DateTime.TryParseExact(s, DateFormats, inv, DateTimeStyles.None, dt), CObj(dt), Nothing)
      Case CT.Bin
        Return If(TypeOf v Is Byte(), v, Nothing)
    End Select
    Return If(TypeOf v Is Double, CDbl(v).ToString("R", inv), If(TypeOf v Is Byte(), "0x" & Convert.ToHexString(DirectCast(v, Byte())), Convert.ToString(v, inv)))
  End Function
End Class
