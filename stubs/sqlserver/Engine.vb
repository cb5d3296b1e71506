' Stand-in for SQL Server (development and testing only, not SQL Server).
' Engine.vb: the databases (one SQLite file each) and running the statements of one session.
Imports System.Globalization
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Threading
Imports Microsoft.Data.Sqlite

Public Class Prm
    Public Name As String
    Public Value As Object    ' Nothing is NULL
    Public IsText As Boolean
End Class

' The column types sent to the client.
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
    Public Big As Boolean     ' sent as nvarchar(max) / varbinary(max)
End Class

' The outcome of one statement: a result set, a row count, a database change or an error.
Public Class Result
    Public Cols As List(Of Col)
    Public Rows As New List(Of Object())
    Public Count As Long = -1
    Public Cmd As Integer
    Public ErrNum As Integer
    Public ErrMsg As String
    Public NewDb As String
    Public OldDb As String
    Public Shared Function Fail(number As Integer, message As String) As Result
        Return New Result With {.ErrNum = number, .ErrMsg = message}
    End Function
End Class

Public Module Store
    Public DataDir As String
    Private ReadOnly Locks As New Dictionary(Of String, SemaphoreSlim)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly TextColumns As New Dictionary(Of String, HashSet(Of String))(StringComparer.OrdinalIgnoreCase)

    Public Sub Init(dir As String)
        DataDir = dir
        Directory.CreateDirectory(dir)
        If Not File.Exists(PathOf("master")) Then Touch("master")
    End Sub

    Public Function PathOf(db As String) As String
        Return Path.Combine(DataDir, db & ".db")
    End Function

    ' master first, then the other databases by name.
    Public Function Names() As List(Of String)
        Dim l = Directory.GetFiles(DataDir, "*.db").Select(Function(f) Path.GetFileNameWithoutExtension(f)).
            Where(Function(n) Not n.Equals("master", StringComparison.OrdinalIgnoreCase)).OrderBy(Function(n) n, StringComparer.OrdinalIgnoreCase).ToList()
        l.Insert(0, "master")
        Return l
    End Function

    Public Function Find(db As String) As String
        Return Names().FirstOrDefault(Function(n) n.Equals(db, StringComparison.OrdinalIgnoreCase))
    End Function

    Public Function Open(db As String) As SqliteConnection
        Dim c As New SqliteConnection(New SqliteConnectionStringBuilder With {.DataSource = PathOf(db), .Pooling = False}.ToString())
        c.Open()
        Using cmd = c.CreateCommand()
            cmd.CommandText = "PRAGMA foreign_keys = ON"
            cmd.ExecuteNonQuery()
        End Using
        Return c
    End Function

    Private Sub Touch(db As String)
        Using c = Open(db), cmd = c.CreateCommand()
            cmd.CommandText = "PRAGMA user_version = 1"
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Public Sub Create(db As String)
        If Not Regex.IsMatch(db, "^[A-Za-z0-9_][\w $#@-]{0,99}$") Then Throw New SqlError(102, $"Incorrect syntax near '{db}'.")
        SyncLock Locks
            If Find(db) IsNot Nothing Then Throw New SqlError(1801, $"Database '{db}' already exists. Choose a different database name.")
            Touch(db)
        End SyncLock
    End Sub

    Public Sub Drop(db As String)
        Dim n = Find(db)
        If n Is Nothing OrElse n = "master" Then Throw New SqlError(3701, $"Cannot drop the database '{db}', because it does not exist or you do not have permission.")
        For Each suffix In {"", "-journal", "-wal", "-shm"}
            File.Delete(PathOf(n) & suffix)
        Next
        SchemaChanged(n)
    End Sub

    ' One lock per database file: statements on a file run one at a time.
    Public Function LockOf(db As String) As SemaphoreSlim
        SyncLock Locks
            If Not Locks.ContainsKey(db) Then Locks(db) = New SemaphoreSlim(1, 1)
            Return Locks(db)
        End SyncLock
    End Function

    ' The columns declared with a text type, to tell string + from numeric +.
    Public Function TextCols(db As String, c As SqliteConnection) As HashSet(Of String)
        Dim h As HashSet(Of String) = Nothing
        SyncLock TextColumns
            If TextColumns.TryGetValue(db, h) Then Return h
        End SyncLock
        h = New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        Using cmd = c.CreateCommand()
            cmd.CommandText = "SELECT p.name, lower(p.type) FROM sqlite_master m JOIN pragma_table_info(m.name) p WHERE m.type = 'table'"
            Using rd = cmd.ExecuteReader()
                While rd.Read()
                    Dim ty = rd.GetString(1)
                    If ty.Contains("char") OrElse ty.Contains("text") OrElse ty.StartsWith("xml") OrElse ty.StartsWith("sysname") OrElse ty.StartsWith("uniqueidentifier") Then h.Add(rd.GetString(0))
                End While
            End Using
        End Using
        SyncLock TextColumns
            TextColumns(db) = h
        End SyncLock
        Return h
    End Function

    Public Sub SchemaChanged(db As String)
        SyncLock TextColumns
            TextColumns.Remove(db)
        End SyncLock
    End Sub
End Module

' One client connection's state: its database, its SQLite connection and its open transaction.
Public Class SqlSession
    Public Db As String
    Public ReadOnly LoginDb As String
    Private NoCount, FmtOnly As Boolean
    Private conn As SqliteConnection
    Private held As SemaphoreSlim        ' the database lock, kept while a transaction is open
    Private Shared ReadOnly CanonDate As New Regex("^\d{4}-\d\d-\d\d \d\d:\d\d:\d\d$")
    Private Shared ReadOnly DateFormats As String() = {"yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd HH:mm:ss.FFFFFFF", "yyyy-MM-dd HH:mm", "yyyy-MM-dd",
        "yyyy-MM-dd'T'HH:mm:ss", "yyyy-MM-dd'T'HH:mm:ss.FFFFFFF"}

    Public Sub New(db As String)
        LoginDb = db
        Use(db)
    End Sub

    Private Sub Use(db As String)
        conn?.Dispose()
        conn = Store.Open(db)
        Me.Db = db
    End Sub

    ' The pool's connection reset: back to the login database, the open transaction rolled back.
    Public Function Reset(keepTran As Boolean) As Boolean
        If held IsNot Nothing AndAlso Not keepTran Then Execute("ROLLBACK", Nothing)
        NoCount = False
        FmtOnly = False
        If Db = LoginDb OrElse held IsNot Nothing Then Return False
        Use(LoginDb)
        Return True
    End Function

    Public Sub Close()
        If held IsNot Nothing Then held.Release()
        held = Nothing
        conn?.Dispose()
    End Sub

    Public Function Execute(sql As String, prms As List(Of Prm)) As List(Of Result)
        Dim res As New List(Of Result)
        Try
            For Each st In SplitStatements(Tokenize(sql))
                Dim r As Result
                Try
                    r = Run(st, prms)
                Catch ex As SqlError
                    r = Result.Fail(ex.Number, ex.Message)
                Catch ex As SqliteException
                    r = Result.Fail(ErrorNumber(ex.Message), ex.Message)
                Catch ex As Exception When TypeOf ex Is InvalidOperationException OrElse TypeOf ex Is FormatException OrElse TypeOf ex Is ArgumentException
                    r = Result.Fail(50000, ex.Message)
                End Try
                res.Add(r)
                If r.ErrNum <> 0 Then Exit For
            Next
        Catch ex As SqlError
            res.Add(Result.Fail(ex.Number, ex.Message))
        End Try
        Return res
    End Function

    Private Shared Function ErrorNumber(m As String) As Integer
        If m.Contains("no such table") Then Return 208
        If m.Contains("no such column") Then Return 207
        If m.Contains("UNIQUE constraint") Then Return 2627
        If m.Contains("NOT NULL constraint") Then Return 515
        If m.Contains("FOREIGN KEY constraint") Then Return 547
        If m.Contains("already exists") Then Return 2714
        If m.Contains("syntax error") Then Return 102
        Return 50000
    End Function

    Private Shared Function Arg(st As List(Of Tok), i As Integer) As String
        If i >= st.Count Then Throw New SqlError(102, $"Incorrect syntax near '{st(st.Count - 1).Text}'.")
        Return If(st(i).Kind = TK.Str, st(i).Text.Trim("'"c), st(i).Bare())
    End Function

    Private Function Run(st As List(Of Tok), prms As List(Of Prm)) As Result
        Dim k0 = st(0).Text.ToUpperInvariant(), k1 = If(st.Count > 1, st(1).Text.ToUpperInvariant(), "")
        Dim r As New Result, text As String = Nothing
        If k0 = "CREATE" AndAlso k1 = "DATABASE" Then
            Store.Create(Arg(st, 2))
            Return r
        ElseIf k0 = "DROP" AndAlso k1 = "DATABASE" Then
            If Arg(st, 2).Equals(Db, StringComparison.OrdinalIgnoreCase) Then Throw New SqlError(3702, $"Cannot drop database ""{Db}"" because it is currently in use.")
            Store.Drop(Arg(st, 2))
            Return r
        ElseIf (k0 = "ALTER" AndAlso k1 = "DATABASE") OrElse k0 = "PRINT" Then
            Return r
        ElseIf k0 = "USE" Then
            Dim n = Store.Find(Arg(st, 1))
            If n Is Nothing Then Throw New SqlError(911, $"Database '{Arg(st, 1)}' does not exist. Make sure that the name is entered correctly.")
            If held IsNot Nothing Then Throw New SqlError(50000, "USE is not supported inside a transaction by this stand-in.")
            r.OldDb = Db
            Use(n)
            r.NewDb = n
            Return r
        ElseIf k0 = "SET" Then
            If k1 = "NOCOUNT" Then NoCount = st.Count > 2 AndAlso st(2).Kw("ON")
            If k1 = "FMTONLY" Then FmtOnly = st.Count > 2 AndAlso st(2).Kw("ON")
            Return r
        ElseIf k0 = "BEGIN" AndAlso (k1 = "" OrElse k1.StartsWith("TRAN")) Then
            text = "BEGIN"
        ElseIf k0 = "COMMIT" OrElse k0 = "ROLLBACK" Then
            If held Is Nothing Then Throw New SqlError(If(k0 = "COMMIT", 3902, 3903), $"The {k0} TRANSACTION request has no corresponding BEGIN TRANSACTION.")
            text = k0
        ElseIf FmtOnly AndAlso k0 <> "SELECT" Then
            Return r
        End If

        Dim lk = Store.LockOf(Db), c As Ctx = Nothing
        If held Is Nothing Then lk.Wait()
        Try
            If text Is Nothing Then
                c = New Ctx With {.Db = Db, .TextCols = Store.TextCols(Db, conn)}
                If prms IsNot Nothing Then
                    For Each p In prms
                        c.Params(p.Name) = p
                    Next
                End If
                text = Translate(st, c)
            End If
            r = RunSql(text, prms, c, k0)
            If k0 = "CREATE" OrElse k0 = "ALTER" OrElse k0 = "DROP" Then Store.SchemaChanged(Db)
        Finally
            If SQLitePCL.raw.sqlite3_get_autocommit(conn.Handle) = 0 Then
                held = lk
            Else
                held = Nothing
                lk.Release()
            End If
        End Try
        Return r
    End Function

    Private Function RunSql(text As String, prms As List(Of Prm), c As Ctx, kind As String) As Result
        Dim r As New Result With {.Cmd = If(kind = "SELECT", &HC1, If(kind = "INSERT", &HC3, If(kind = "DELETE", &HC4, If(kind = "UPDATE", &HC5, 0))))}
        Using cmd = conn.CreateCommand()
            cmd.CommandText = text
            For Each p In If(prms, New List(Of Prm))
                If p.Name <> "" Then cmd.Parameters.AddWithValue(p.Name, Bind(p, c))
            Next
            Using rd = cmd.ExecuteReader()
                If rd.FieldCount > 0 Then
                    Dim n = rd.FieldCount, decl(n - 1) As String
                    r.Cols = New List(Of Col)
                    For i = 0 To n - 1
                        decl(i) = DeclaredType(rd, i)
                        Dim name = rd.GetName(i)
                        r.Cols.Add(New Col With {.Name = If(Regex.IsMatch(name, "^[A-Za-z_#@$][\w#@$ ]*$"), name, "")})
                    Next
                    While rd.Read()
                        Dim row(n - 1) As Object
                        For i = 0 To n - 1
                            row(i) = If(rd.IsDBNull(i), Nothing, rd.GetValue(i))
                        Next
                        If Not FmtOnly Then r.Rows.Add(row)
                    End While
                    For i = 0 To n - 1
                        Typing(r, i, decl(i))
                    Next
                ElseIf r.Cmd > &HC1 AndAlso Not NoCount Then
                    r.Count = rd.RecordsAffected
                End If
            End Using
        End Using
        Return r
    End Function

    Private Shared Function Bind(p As Prm, c As Ctx) As Object
        Dim v = p.Value
        If v Is Nothing Then Return DBNull.Value
        If TypeOf v Is DateTime Then Return CDate(v).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
        If TypeOf v Is String Then Return NormDate(CStr(v), If(c IsNot Nothing AndAlso c.DateParams.Contains(p.Name), 0, 2), False)
        If TypeOf v Is Boolean Then Return If(CBool(v), 1L, 0L)
        If TypeOf v Is Guid Then Return v.ToString().ToUpperInvariant()
        Return v
    End Function

    ' The declared type of a result column; "" when SQLite has none (an expression).
    Private Shared Function DeclaredType(rd As SqliteDataReader, i As Integer) As String
        Try
            Dim s = rd.GetDataTypeName(i)   ' tables made here declare lower-case types
            Return If(s = "INTEGER" OrElse s = "REAL" OrElse s = "TEXT" OrElse s = "BLOB", "", s.ToLowerInvariant())
        Catch ex As Exception When TypeOf ex Is InvalidOperationException OrElse TypeOf ex Is ArgumentException
            Return ""
        End Try
    End Function

    Private Shared Function MapDecl(d As String) As CT?
        Select Case d
            Case "tinyint" : Return CT.Int1
            Case "smallint" : Return CT.Int2
            Case "int", "integer", "mediumint" : Return CT.Int4
            Case "bigint" : Return CT.Int8
            Case "bit" : Return CT.Bit
            Case "float", "real", "double", "decimal", "numeric", "money", "smallmoney" : Return CT.Float
            Case "datetime", "date", "smalldatetime", "datetime2", "datetimeoffset" : Return CT.Dt
            Case "blob", "varbinary", "binary", "image" : Return CT.Bin
            Case "nvarchar", "varchar", "nchar", "char", "ntext", "text", "sysname", "uniqueidentifier", "xml", "time" : Return CT.Text
        End Select
        Return Nothing
    End Function

    ' A column without a declared type takes the type of its values.
    Private Shared Function Infer(rows As List(Of Object()), i As Integer) As CT
        Dim vals = rows.Select(Function(w) w(i)).Where(Function(v) v IsNot Nothing).ToList()
        If vals.Count = 0 Then Return CT.Text
        If vals.All(Function(v) TypeOf v Is Long) Then Return CT.Int4
        If vals.All(Function(v) TypeOf v Is Long OrElse TypeOf v Is Double) Then Return CT.Float
        If vals.All(Function(v) TypeOf v Is Byte()) Then Return CT.Bin
        If vals.All(Function(v) TypeOf v Is String AndAlso CanonDate.IsMatch(CStr(v))) Then Return CT.Dt
        Return CT.Text
    End Function

    ' Settles a column's type and converts its values; values that do not fit make it text.
    Private Shared Sub Typing(r As Result, i As Integer, decl As String)
        Dim t = If(MapDecl(decl), Infer(r.Rows, i)), o As Object = Nothing
        If t = CT.Int4 AndAlso r.Rows.Any(Function(w) TypeOf w(i) Is Long AndAlso Math.Abs(CLng(w(i))) > Integer.MaxValue) Then t = CT.Int8
        For Each w In r.Rows
            If w(i) IsNot Nothing AndAlso Not Conv(t, w(i), o) Then
                t = CT.Text
                Exit For
            End If
        Next
        For Each w In r.Rows
            If w(i) IsNot Nothing AndAlso Conv(t, w(i), o) Then w(i) = o
        Next
        r.Cols(i).Type = t
        r.Cols(i).Big = r.Rows.Any(Function(w) (TypeOf w(i) Is String AndAlso CStr(w(i)).Length > 4000) OrElse (TypeOf w(i) Is Byte() AndAlso DirectCast(w(i), Byte()).Length > 8000))
    End Sub

    Private Shared Function Conv(t As CT, v As Object, ByRef o As Object) As Boolean
        Dim inv = CultureInfo.InvariantCulture, l As Long, d As Double, dt As DateTime
        Select Case t
            Case CT.Int1, CT.Int2, CT.Int4, CT.Int8
                If TypeOf v Is Long Then
                    l = CLng(v)
                ElseIf TypeOf v Is Double AndAlso Math.Floor(CDbl(v)) = CDbl(v) AndAlso Math.Abs(CDbl(v)) < 9.2E+18 Then
                    l = CLng(v)
                ElseIf Not (TypeOf v Is String AndAlso Long.TryParse(CStr(v), NumberStyles.Integer, inv, l)) Then
                    Return False
                End If
                Dim max = If(t = CT.Int1, 255L, If(t = CT.Int2, 32767L, If(t = CT.Int4, 2147483647L, Long.MaxValue)))
                If l > max OrElse l < If(t = CT.Int1, 0L, -max - 1) Then Return False
                o = l
            Case CT.Bit
                Dim s = If(TypeOf v Is String, CStr(v).Trim().ToLowerInvariant(), "")
                If TypeOf v Is Long OrElse TypeOf v Is Double Then
                    o = CDbl(v) <> 0
                ElseIf s = "1" OrElse s = "0" OrElse s = "true" OrElse s = "false" Then
                    o = s = "1" OrElse s = "true"
                Else
                    Return False
                End If
            Case CT.Float
                If TypeOf v Is Long OrElse TypeOf v Is Double Then
                    o = CDbl(v)
                ElseIf TypeOf v Is String AndAlso Double.TryParse(CStr(v), NumberStyles.Float, inv, d) Then
                    o = d
                Else
                    Return False
                End If
            Case CT.Dt
                If Not (TypeOf v Is String AndAlso DateTime.TryParseExact(CStr(v).Trim(), DateFormats, inv, DateTimeStyles.None, dt)) Then Return False
                o = dt
            Case CT.Bin
                If Not TypeOf v Is Byte() Then Return False
                o = v
            Case Else
                o = If(TypeOf v Is Double, CDbl(v).ToString("R", inv), If(TypeOf v Is Byte(), "0x" & Convert.ToHexString(DirectCast(v, Byte())), Convert.ToString(v, inv)))
        End Select
        Return True
    End Function
End Class
