' Stand-in for SQL Server (development and testing only, not SQL Server).
' TSql.vb: splits a T-SQL batch into statements and rewrites each statement into SQL that SQLite accepts.
Imports System.Globalization
Imports System.Text.RegularExpressions

Public Enum TK   ' the order of LP, RP, Comma and Semi is that of "(),;"
  Word   ' identifier or keyword; a dotted name is one token, [brackets] kept
  Str    ' string literal with its quotes; an N prefix is dropped
  Num
  Param  ' @name or @@name
  Op
  LP
  RP
  Comma
  Semi
End Enum

Public Class Tok
  Public Kind As TK
  Public Text As String
  Public Sub New(kind As TK, text As String)
    Me.Kind = kind
    Me.Text = text
  End Sub
  Public Function Kw(ParamArray words() As String) As Boolean
    Return Kind = TK.Word AndAlso words.Any(Function(w) String.Equals(w, Text, IC))
  End Function
  ' The parts of a dotted name without [brackets] or "quotes".
  Public Function Parts() As List(Of String)
    Return Regex.Matches(Text, "\[((?:[^\]]|\]\])*)\]|""([^""]*)""|([^.\[""]+)").Select(
      Function(m) If(m.Groups(1).Success, m.Groups(1).Value.Replace("]]", "]"), m.Groups(2).Value & m.Groups(3).Value)).ToList()
  End Function
  Public Function Bare() As String
    Return If(Parts().LastOrDefault(), Text)
  End Function
End Class

' An error that goes back to the client with a SQL Server error number.
Public Class SqlError
  Inherits Exception
  Public ReadOnly Number As Integer
  Public Sub New(number As Integer, message As String)
    MyBase.New(message)
    Me.Number = number
  End Sub
End Class

' What a statement is translated against: its database, its parameters and the text columns.
Public Class Ctx
  Public Db As String
  Public Params As New Dictionary(Of String, Prm)(ICmp)
  Public TextCols As HashSet(Of String)
  Public DateParams As New HashSet(Of String)(ICmp)
End Class

Public Module TSql
  Public Const IC As StringComparison = StringComparison.OrdinalIgnoreCase
  Public ReadOnly ICmp As StringComparer = StringComparer.OrdinalIgnoreCase
  Private ReadOnly AliasStop As String() = {"WHERE", "ORDER", "GROUP", "HAVING", "JOIN", "INNER", "LEFT", "RIGHT", "FULL", "CROSS", "OUTER",
    "ON", "UNION", "EXCEPT", "INTERSECT", "LIMIT", "SET", "VALUES", "SELECT", "WITH", "OPTION"}
  Private ReadOnly ClauseStop As String() = {"WHERE", "GROUP", "HAVING", "ORDER", "UNION", "EXCEPT", "INTERSECT", "LIMIT", "OPTION"}
  Private ReadOnly NotOperand As String() = {"SELECT", "WHERE", "AND", "OR", "ON", "WHEN", "THEN", "ELSE", "NOT", "LIKE", "IN", "IS", "BY",
    "SET", "VALUES", "BETWEEN", "HAVING", "CASE", "AS", "RETURN", "DISTINCT"}
  Private ReadOnly DateRx As New Regex("^\s*(\d{4})[-./](\d{1,2})[-./](\d{1,2})(?:[ T]+(\d{1,2}):(\d{2})(?::(\d{2})(?:\.\d*)?)?)?\s*$")

  Private Function W(text As String) As Tok
    Return New Tok(TK.Word, text)
  End Function

  ' How a token changes the depth of parentheses.
  Private Function Depth(x As Tok) As Integer
    Return If(x.Kind = TK.LP, 1, If(x.Kind = TK.RP, -1, 0))
  End Function

  Private Function Skip(s As String, j As Integer, ok As Func(Of Char, Boolean)) As Integer
    While j < s.Length AndAlso ok(s(j))
      j += 1
    End While
    Return j
  End Function

  Private Function NameEnd(s As String, i As Integer) As Integer
    If s(i) <> "["c AndAlso s(i) <> """"c Then Return Skip(s, i, Function(c) Char.IsLetterOrDigit(c) OrElse "_#$@".Contains(c))
    Dim close = If(s(i) = "["c, "]"c, """"c), j = i + 1
    Do
      j = s.IndexOf(close, j)
      If j < 0 Then Throw New SqlError(105, "Unclosed quotation mark before the character string '" & s.Substring(i) & "'.")
      If close = "]"c AndAlso j + 1 < s.Length AndAlso s(j + 1) = "]"c Then j += 2 Else Return j + 1
    Loop
  End Function

  Public Function Tokenize(s As String) As List(Of Tok)
    Dim r As New List(Of Tok), i = 0, n = s.Length
    While i < n
      Dim c = s(i), nx = If(i + 1 < n, s(i + 1), " "c), j = i + 1
      If Char.IsWhiteSpace(c) Then
      ElseIf c = "-"c AndAlso nx = "-"c Then   ' comments
        j = s.IndexOf(ChrW(10), i)
        If j < 0 Then j = n
      ElseIf c = "/"c AndAlso nx = "*"c Then
        j = s.IndexOf("*/", i + 2, StringComparison.Ordinal)
        j = If(j < 0, n, j + 2)
      ElseIf c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso nx = "'"c) Then
        Dim st = If(c = "'"c, i, i + 1)
        j = st + 1
        Do
          If j >= n Then Throw New SqlError(105, "Unclosed quotation mark after the character string '" & s.Substring(st + 1) & "'.")
          If s(j) = "'"c Then
            If j + 1 < n AndAlso s(j + 1) = "'"c Then j += 1 Else Exit Do
          End If
          j += 1
        Loop
        r.Add(New Tok(TK.Str, s.Substring(st, j - st + 1)))
        j += 1
      ElseIf Char.IsLetter(c) OrElse "_#[""".Contains(c) Then
        j = NameEnd(s, i)
        While j + 1 < n AndAlso s(j) = "."c AndAlso (Char.IsLetter(s(j + 1)) OrElse "_[""#*".Contains(s(j + 1)))
          j = If(s(j + 1) = "*"c, j + 2, NameEnd(s, j + 1))
        End While
        r.Add(W(s.Substring(i, j - i)))
      ElseIf c = "@"c Then
        j = If(i + 1 < n, NameEnd(s, i + 1), n)
        r.Add(New Tok(TK.Param, s.Substring(i, j - i)))
      ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso Char.IsDigit(nx)) Then
        ' A number token takes only digits and dots, so 1E5 or 0x1F, which SQL Server reads as one
        ' float or binary constant, splits here into a number and a word ("1" and "E5").
        j = Skip(s, i, Function(ch) Char.IsDigit(ch) OrElse ch = "."c)
        r.Add(New Tok(TK.Num, s.Substring(i, j - i)))
      ElseIf "(),;".Contains(c) Then
        r.Add(New Tok(CType(TK.LP + "(),;".IndexOf(c), TK), c))
      Else
        If {"<=", ">=", "<>", "!=", "||"}.Contains(c & nx) Then j = i + 2
        r.Add(New Tok(TK.Op, s.Substring(i, j - i)))
      End If
      i = j
    End While
    Return r
  End Function

  ' Splits at ';' and GO, and where a new statement starts without a separator.
  Public Function SplitStatements(toks As List(Of Tok)) As List(Of List(Of Tok))
    Dim all As New List(Of List(Of Tok)), cur As New List(Of Tok), level = 0
    For Each t In toks
      level += Depth(t)
      ' GO ends a statement wherever it stands at depth 0, while SQL Server itself rejects GO;
      ' only client tools such as sqlcmd split batches on it.
      Dim sep = level = 0 AndAlso (t.Kind = TK.Semi OrElse t.Kw("GO"))
      If sep OrElse (level = 0 AndAlso cur.Count > 0 AndAlso Starts(t, cur)) Then
        If cur.Count > 0 Then all.Add(cur)
        cur = New List(Of Tok)
        If sep Then Continue For
      End If
      cur.Add(t)
    Next
    If cur.Count > 0 Then all.Add(cur)
    Return all
  End Function

  Private Function Starts(t As Tok, cur As List(Of Tok)) As Boolean
    Dim first = cur(0), prev = cur.Last()
    If t.Kw("CREATE", "USE", "BEGIN", "COMMIT", "ROLLBACK") Then Return True
    If t.Kw("ALTER", "DROP") Then Return Not first.Kw("ALTER")
    If t.Kw("SET") Then Return Not first.Kw("UPDATE", "ALTER")
    If t.Kw("INSERT", "UPDATE", "DELETE") Then Return Not prev.Kw("ON", "OF", "FOR", "AFTER")
    If Not t.Kw("SELECT") OrElse prev.Kw("UNION", "ALL", "EXCEPT", "INTERSECT", "AS") OrElse first.Kw("CREATE", "ALTER", "WITH") Then Return False
    Return Not first.Kw("INSERT") OrElse cur.Any(Function(x) x.Kw("VALUES"))
  End Function

  ' The index of the parenthesis that matches the one at i (searching backwards from a closing one).
  Public Function Match(t As List(Of Tok), i As Integer) As Integer
    Dim dir = If(t(i).Kind = TK.RP, -1, 1), d = 0, k = i
    While k >= 0 AndAlso k < t.Count
      d += If(t(k).Kind = TK.LP, dir, If(t(k).Kind = TK.RP, -dir, 0))
      If d = 0 Then Return k
      k += dir
    End While
    Throw New SqlError(102, "Incorrect syntax near '('.")
  End Function

  ' The comma-separated items between the parentheses at lp and rp.
  Private Function SplitArgs(t As List(Of Tok), lp As Integer, rp As Integer) As List(Of List(Of Tok))
    Dim r As New List(Of List(Of Tok)) From {New List(Of Tok)}, d = 0
    For k = lp + 1 To rp - 1
      d += Depth(t(k))
      If t(k).Kind = TK.Comma AndAlso d = 0 Then r.Add(New List(Of Tok)) Else r.Last().Add(t(k))
    Next
    Return r
  End Function

  ' As 'yyyy-MM-dd HH:mm:ss'. mode 0: a value converted to datetime; 1: to date; 2: any other
  ' literal or parameter, changed only when it is a date with a time.
  Public Function NormDate(v As String, mode As Integer, Optional quoted As Boolean = True) As String
    Dim s = If(quoted, v.Substring(1, v.Length - 2), v), m = DateRx.Match(s), d As DateTime, r As String
    If m.Success AndAlso (mode <> 2 OrElse m.Groups(4).Success) Then
      Dim g = Function(k As Integer) If(m.Groups(k).Success, Integer.Parse(m.Groups(k).Value), 0)
      r = $"{g(1):0000}-{g(2):00}-{g(3):00}" & If(mode = 1, "", $" {g(4):00}:{g(5):00}:{g(6):00}")
    ElseIf mode = 0 AndAlso DateTime.TryParse(s, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then
      r = d.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
    Else
      Return v
    End If
    Return If(quoted, "'" & r & "'", r)
  End Function

  Public Function Translate(st As List(Of Tok), c As Ctx) As String
    Dim t As New List(Of Tok)(st)
    If t.Count > 2 AndAlso t(0).Kw("CREATE") AndAlso t(1).Kw("TABLE") Then t = CreateTable(t)
    Hints(t)
    Names(t, c)
    Funcs(t, c)
    Top(t)
    Plus(t, c)
    Joins(t)
    For k = 0 To t.Count - 1
      ' Every string literal that is a date with a time is rewritten here. SELECT '2020-1-2 3:04'
      ' returns '2020-01-02 03:04:00', with any fractional seconds lost, while SQL Server returns
      ' the text unchanged.
      If t(k).Kind = TK.Str Then t(k) = New Tok(TK.Str, NormDate(t(k).Text, 2))
      If t(k).Kind = TK.Param AndAlso c.Params.ContainsKey(t(k).Text) Then t(k) = New Tok(TK.Param, c.Params(t(k).Text).Name)   ' case as bound
    Next
    Return String.Join(" ", t.Select(Function(x) x.Text))
  End Function

  ' CREATE TABLE: an IDENTITY column becomes INTEGER PRIMARY KEY AUTOINCREMENT (a separate primary key
  ' constraint on it goes), text columns compare without regard to case.
  Private Function CreateTable(t As List(Of Tok)) As List(Of Tok)
    Dim lp = t.FindIndex(Function(x) x.Kind = TK.LP)
    If lp < 0 Then Return t
    Dim items = SplitArgs(t, lp, Match(t, lp)).Where(Function(i) i.Count > 0).ToList(), ident As String = Nothing
    For n = 0 To items.Count - 1
      If items(n)(0).Kw("CONSTRAINT", "PRIMARY", "FOREIGN", "UNIQUE", "CHECK", "INDEX") Then Continue For
      If items(n).Any(Function(x) x.Kw("IDENTITY")) Then ident = items(n)(0).Bare()
      items(n) = ColumnDef(items(n))
    Next
    items.RemoveAll(Function(i) i(0).Kw("INDEX") OrElse (ident IsNot Nothing AndAlso IsPkOn(i, ident)))
    Dim r = t.Take(lp + 1).ToList()
    For n = 0 To items.Count - 1
      If n > 0 Then r.Add(New Tok(TK.Comma, ","))
      r.AddRange(items(n))
    Next
    r.Add(New Tok(TK.RP, ")"))   ' ON [PRIMARY] and the like after it go
    Return r
  End Function

  Private Function IsPkOn(i As List(Of Tok), col As String) As Boolean
    Dim k = i.FindIndex(Function(x) x.Kw("PRIMARY"))
    Dim lp = If(k < 0 OrElse Not i(0).Kw("CONSTRAINT", "PRIMARY"), -1, i.FindIndex(k, Function(x) x.Kind = TK.LP))
    If lp < 0 Then Return False
    Dim cols = SplitArgs(i, lp, Match(i, lp))
    Return cols.Count = 1 AndAlso cols(0).Count > 0 AndAlso cols(0)(0).Bare().Equals(col, IC)
  End Function

  ' The declared types are kept (Microsoft.Data.Sqlite reports them for result columns), except
  ' that binary types become varbinary, (max) goes and text types get COLLATE NOCASE.
  Private Function ColumnDef(it As List(Of Tok)) As List(Of Tok)
    If it.Count < 2 OrElse it(1).Kind <> TK.Word Then Return it
    Dim r As New List(Of Tok) From {it(0)}, ty = it(1).Bare().ToLowerInvariant(), k = 2, args = ""
    If k < it.Count AndAlso it(k).Kind = TK.LP Then
      k = Match(it, 2) + 1
      args = String.Concat(it.GetRange(2, k - 2).Select(Function(x) x.Text))
    End If
    Dim rest = it.Skip(k).ToList(), idn = rest.FindIndex(Function(x) x.Kw("IDENTITY"))
    Dim drop = Sub(w As String, n As Integer)   ' a keyword with the n - 1 words or the (group) after it
                 Dim at = rest.FindIndex(Function(x) x.Kw(w))
                 If at >= 0 Then rest.RemoveRange(at, If(at + 1 < rest.Count AndAlso rest(at + 1).Kind = TK.LP, Match(rest, at + 1) - at + 1, Math.Min(n, rest.Count - at)))
               End Sub
    If idn >= 0 Then
      drop("IDENTITY", 1)
      drop("PRIMARY", 2)
      ' The seed and increment of IDENTITY(seed, increment) are dropped, so numbering starts at 1
      ' and steps by 1. SQL Server honours both: IDENTITY(100, 10) gives 100, 110.
      r.AddRange({W("integer"), W("PRIMARY"), W("KEY"), W("AUTOINCREMENT")})
    ElseIf {"nvarchar", "varchar", "nchar", "char", "ntext", "text", "sysname", "uniqueidentifier", "xml"}.Contains(ty) Then
      drop("COLLATE", 2)
      ' SQLite does not enforce the length in varchar(10), so a longer value is stored whole,
      ' where SQL Server fails the insert with a truncation error.
      r.AddRange({W(ty & If(args.ToLowerInvariant() = "(max)", "", args)), W("COLLATE"), W("NOCASE")})
    Else
      ' A rowversion or timestamp column becomes a plain varbinary that nothing fills, while SQL
      ' Server sets it on every insert and update.
      r.Add(W(If({"varbinary", "binary", "image", "rowversion", "timestamp"}.Contains(ty), "varbinary", ty & args)))
    End If
    r.AddRange(rest)
    Return r
  End Function

  ' Drops what SQLite has no use for: CLUSTERED, WITH (...) options and table hints, ON [PRIMARY].
  Private Sub Hints(t As List(Of Tok))
    Dim k = 0
    While k < t.Count
      If t(k).Kw("CLUSTERED", "NONCLUSTERED") Then
        t.RemoveAt(k)
      ElseIf t(k).Kw("WITH") AndAlso k + 1 < t.Count AndAlso t(k + 1).Kind = TK.LP Then
        t.RemoveRange(k, Match(t, k + 1) - k + 1)
      ElseIf t(k).Kw("ON", "TEXTIMAGE_ON") AndAlso k + 1 < t.Count AndAlso t(k + 1).Bare().ToUpperInvariant() = "PRIMARY" AndAlso
          t(k + 1).Kind = TK.Word AndAlso Not (k + 2 < t.Count AndAlso t(k + 2).Kw("KEY")) Then
        t.RemoveRange(k, 2)
      Else
        k += 1
      End If
    End While
  End Sub

  ' dbo. prefixes go; INFORMATION_SCHEMA.TABLES and sys.databases become subqueries.
  Private Sub Names(t As List(Of Tok), c As Ctx)
    Dim k = 0
    While k < t.Count
      Dim p = t(k).Parts()
      If t(k).Kind = TK.Word AndAlso t(k).Text.Contains("."c) AndAlso p.Count > 1 Then
        Dim obj = (p(p.Count - 2) & "." & p.Last()).ToUpperInvariant(), q As String = Nothing
        If obj = "INFORMATION_SCHEMA.TABLES" Then
          q = $"SELECT '{c.Db.Replace("'", "''")}' AS TABLE_CATALOG, 'dbo' AS TABLE_SCHEMA, name COLLATE NOCASE AS TABLE_NAME, " &
            "CASE type WHEN 'view' THEN 'VIEW' ELSE 'BASE TABLE' END AS TABLE_TYPE FROM sqlite_master WHERE type IN ('table', 'view') AND name NOT LIKE 'sqlite!_%' ESCAPE '!'"
        ElseIf obj = "SYS.DATABASES" Then   ' database_id 1 to 4 are the system databases, as on SQL Server
          q = String.Join(" UNION ALL ", Store.Names().Select(Function(n, i) $"SELECT '{n.Replace("'", "''")}' COLLATE NOCASE AS name, {If(i = 0, 1, i + 4)} AS database_id"))
        End If
        Dim d = p.FindLastIndex(Function(x) x.Equals("dbo", IC))
        If q IsNot Nothing Then
          t(k) = W("(" & q & ")")
          If k + 1 >= t.Count OrElse t(k + 1).Kind <> TK.Word OrElse t(k + 1).Kw(AliasStop) Then t.Insert(k + 1, W(p.Last()))
        ElseIf d >= 0 AndAlso d < p.Count - 1 Then
          t(k) = W(String.Join(".", p.Skip(d + 1).Select(Function(x) If(x = "*", x, "[" & x.Replace("]", "]]") & "]"))))
        End If
      End If
      k += 1
    End While
  End Sub

  ' GETDATE, SCOPE_IDENTITY, @@IDENTITY, LEN, ISNULL, SUBSTRING and CONVERT (CAST is SQLite's own).
  Private Sub Funcs(t As List(Of Tok), c As Ctx)
    Dim k = -1
    While k + 1 < t.Count
      k += 1
      ' @@IDENTITY and SCOPE_IDENTITY both map to last_insert_rowid(), which gives 0 when nothing
      ' was inserted on the connection. SQL Server gives NULL, and its @@IDENTITY also sees
      ' inserts made by triggers.
      If t(k).Kind = TK.Param AndAlso t(k).Text.ToUpperInvariant() = "@@IDENTITY" Then t(k) = W("last_insert_rowid()")
      If t(k).Kind <> TK.Word OrElse k + 1 >= t.Count OrElse t(k + 1).Kind <> TK.LP Then Continue While
      Dim e = Match(t, k + 1), rep As List(Of Tok) = Nothing, args = SplitArgs(t, k + 1, e)
      Select Case t(k).Text.ToUpperInvariant()
        ' datetime('now') gives text in whole seconds, while GETDATE has about 3 ms resolution and
        ' SYSDATETIME 100 ns on SQL Server.
        Case "GETDATE", "SYSDATETIME" : rep = New List(Of Tok) From {W("(datetime('now','localtime'))")}
        Case "GETUTCDATE", "SYSUTCDATETIME" : rep = New List(Of Tok) From {W("(datetime('now'))")}
        Case "SCOPE_IDENTITY" : rep = New List(Of Tok) From {W("last_insert_rowid()")}
        ' SQLite length counts trailing spaces and SQL Server LEN does not: LEN('ab  ') is 2 there
        ' and 4 here.
        Case "LEN" : t(k) = W("length")
        Case "ISNULL" : t(k) = W("ifnull")
        Case "SUBSTRING" : t(k) = W("substr")
        ' A third, style argument of CONVERT is ignored here. SQL Server formats by it, for
        ' example 112 gives yyyymmdd.
        Case "CONVERT" : If args.Count >= 2 AndAlso args(0).Count > 0 Then rep = CastTo(args(0)(0).Bare(), args(1), c)
      End Select
      If rep IsNot Nothing Then   ' the first token of the replacement is not looked at again
        t.RemoveRange(k, e - k + 1)
        t.InsertRange(k, rep)
      End If
    End While
  End Sub

  Private Function CastTo(ty As String, e As List(Of Tok), c As Ctx) As List(Of Tok)
    Dim u = ty.ToUpperInvariant()
    If {"DATETIME", "SMALLDATETIME", "DATETIME2", "DATE", "DATETIMEOFFSET"}.Contains(u) AndAlso e.Count = 1 Then
      If e(0).Kind = TK.Str Then Return New List(Of Tok) From {New Tok(TK.Str, NormDate(e(0).Text, If(u = "DATE", 1, 0)))}
      If e(0).Kind = TK.Param Then c.DateParams.Add(e(0).Text)
    End If
    ' DECIMAL, NUMERIC and MONEY become REAL, a binary floating point, so results can carry
    ' rounding that SQL Server's exact types avoid. A type not listed gives plain parentheses and
    ' no conversion.
    u = If({"NVARCHAR", "VARCHAR", "NCHAR", "CHAR", "NTEXT", "TEXT", "SYSNAME"}.Contains(u), "TEXT", If({"INT", "BIGINT", "SMALLINT", "TINYINT", "BIT"}.Contains(u), "INTEGER",
      If({"FLOAT", "REAL", "DECIMAL", "NUMERIC", "MONEY", "SMALLMONEY"}.Contains(u), "REAL", Nothing)))
    Dim r As New List(Of Tok)
    If u IsNot Nothing Then r.Add(W("CAST"))
    r.Add(New Tok(TK.LP, "("))
    r.AddRange(e)
    If u IsNot Nothing Then r.AddRange({W("AS"), W(u)})
    r.Add(New Tok(TK.RP, ")"))
    Return r
  End Function

  ' SELECT TOP n ... becomes SELECT ... LIMIT n.
  Private Sub Top(t As List(Of Tok))
    Dim k = -1
    While k + 1 < t.Count
      k += 1
      Dim j = k + If(k + 1 < t.Count AndAlso t(k + 1).Kw("DISTINCT", "ALL"), 2, 1)
      If Not t(k).Kw("SELECT") OrElse j + 1 >= t.Count OrElse Not t(j).Kw("TOP") Then Continue While
      Dim e = If(t(j + 1).Kind = TK.LP, Match(t, j + 1), j + 1), lim = t.GetRange(j + 1, e - j), m = j, d = 0
      t.RemoveRange(j, e - j + 1)
      While m < t.Count AndAlso Not (t(m).Kind = TK.RP AndAlso d = 0)
        d += Depth(t(m))
        m += 1
      End While
      t.InsertRange(m, lim.Prepend(W("LIMIT")))
    End While
  End Sub

  ' + joins strings when either side is text (a literal, a text parameter, a text column, a string
  ' function or what is already joined with ||); a numeric + stays +.
  Private Sub Plus(t As List(Of Tok), c As Ctx)
    Dim changed = True
    While changed
      changed = False
      For k = 1 To t.Count - 2
        If t(k).Text <> "+" OrElse t(k).Kind <> TK.Op Then Continue For
        Dim a = OpStart(t, k - 1), b = OpEnd(t, k + 1)
        If a >= 0 AndAlso b >= 0 AndAlso (IsText(t, a, k - 1, c) OrElse IsText(t, k + 1, b, c) OrElse (a > 0 AndAlso t(a - 1).Text = "||") OrElse
            (b + 1 < t.Count AndAlso t(b + 1).Text = "||")) Then
          ' SQL Server uses data type precedence instead: '1' + 2 converts the string and gives 3,
          ' while here the string literal makes it '1' || 2, which is '12'.
          t(k) = New Tok(TK.Op, "||")
          changed = True
        End If
      Next
    End While
  End Sub

  Private Function IsOperand(x As Tok) As Boolean
    Return x.Kind = TK.Str OrElse x.Kind = TK.Num OrElse x.Kind = TK.Param OrElse (x.Kind = TK.Word AndAlso Not x.Kw(NotOperand))
  End Function

  Private Function OpStart(t As List(Of Tok), j As Integer) As Integer
    If t(j).Kind <> TK.RP Then Return If(IsOperand(t(j)), j, -1)
    Dim k = Match(t, j)
    Return If(k > 0 AndAlso t(k - 1).Kind = TK.Word AndAlso IsOperand(t(k - 1)), k - 1, k)
  End Function

  Private Function OpEnd(t As List(Of Tok), j As Integer) As Integer
    If t(j).Kind = TK.LP Then Return Match(t, j)
    If IsOperand(t(j)) AndAlso t(j).Kind = TK.Word AndAlso j + 1 < t.Count AndAlso t(j + 1).Kind = TK.LP Then Return Match(t, j + 1)
    Return If(IsOperand(t(j)), j, -1)
  End Function

  Private Function IsText(t As List(Of Tok), a As Integer, b As Integer, c As Ctx) As Boolean
    Dim x = t(a)
    If a = b Then
      If x.Kind = TK.Param Then Return c.Params.ContainsKey(x.Text) AndAlso c.Params(x.Text).IsText
      Return x.Kind = TK.Str OrElse (x.Kind = TK.Word AndAlso c.TextCols.Contains(x.Bare()))
    End If
    If x.Kw("SUBSTR", "UPPER", "LOWER", "LTRIM", "RTRIM", "TRIM", "REPLACE", "LEFT", "RIGHT") Then Return True
    If x.Kw("CAST") Then Return t(b - 1).Kw("TEXT")
    If x.Kind = TK.Word AndAlso Not x.Kw("IFNULL", "COALESCE") Then Return False
    a += If(x.Kind = TK.Word, 1, 0)
    If t(a + 1).Kw("SELECT") Then Return False
    ' a group or argument list: text when its top level joins with || or holds a text operand
    Dim d = 0
    For k = a + 1 To b - 1
      d += Depth(t(k))
      If d = 0 AndAlso (t(k).Text = "||" OrElse (IsOperand(t(k)) AndAlso t(k + 1).Kind <> TK.LP AndAlso IsText(t, k, k, c))) Then Return True
    Next
    Return False
  End Function

  ' Nested joins "A JOIN B JOIN C ON c1 ON c2" get parentheses: "A JOIN (B JOIN C ON c1) ON c2".
  Private Sub Joins(t As List(Of Tok))
    Dim k = 0
    While k < t.Count
      If t(k).Kw("FROM") Then
        Dim e = k + 1, d = 0
        While e < t.Count AndAlso Not (d = 0 AndAlso (t(e).Kind = TK.RP OrElse t(e).Kw(ClauseStop)))
          d += Depth(t(e))
          e += 1
        End While
        Dim seg = t.GetRange(k + 1, e - k - 1), p = 0, out As New List(Of Tok)
        Try
          Do
            out.AddRange(Source(seg, p).Item1)
            If p >= seg.Count OrElse seg(p).Kind <> TK.Comma Then Exit Do
            out.Add(seg(p))
            p += 1
          Loop
        Catch ex As SqlError
          p = -1
        End Try
        If p = seg.Count AndAlso out.Count <> seg.Count Then   ' changed only where parentheses came in
          t.RemoveRange(k + 1, seg.Count)
          t.InsertRange(k + 1, out)
        End If
      End If
      k += 1
    End While
  End Sub

  Private Function JoinLen(s As List(Of Tok), p As Integer) As Integer
    If p >= s.Count Then Return 0
    If s(p).Kw("JOIN") Then Return 1
    If Not s(p).Kw("INNER", "CROSS", "LEFT", "RIGHT", "FULL") Then Return 0
    Dim q = p + If(p + 1 < s.Count AndAlso s(p + 1).Kw("OUTER") AndAlso Not s(p).Kw("INNER", "CROSS"), 2, 1)
    Return If(q < s.Count AndAlso s(q).Kw("JOIN"), q - p + 1, 0)
  End Function

  ' A table or (group), with its alias.
  Private Function Primary(s As List(Of Tok), ByRef p As Integer) As List(Of Tok)
    If p >= s.Count Then Throw New SqlError(102, "Incorrect syntax near the keyword 'JOIN'.")
    Dim st = p
    p = If(s(p).Kind = TK.LP, Match(s, p), p) + 1
    If p < s.Count AndAlso s(p).Kw("AS") Then
      p += 2
    ElseIf p < s.Count AndAlso s(p).Kind = TK.Word AndAlso Not s(p).Kw(AliasStop) Then
      p += 1
    End If
    If p > s.Count Then Throw New SqlError(102, "Incorrect syntax near the keyword 'AS'.")
    Return s.GetRange(st, p - st)
  End Function

  ' A table source as SQL Server reads it: each JOIN takes a whole table source up to its ON.
  Private Function Source(s As List(Of Tok), ByRef p As Integer) As (List(Of Tok), Boolean)
    Dim left = Primary(s, p), isJoin = False
    Do
      Dim n = JoinLen(s, p)
      If n = 0 Then Exit Do
      Dim out As New List(Of Tok)(left.Concat(s.GetRange(p, n))), cross = s(p).Kw("CROSS")
      p += n
      If cross Then
        out.AddRange(Primary(s, p))
      Else
        Dim r = Source(s, p)
        out.AddRange(If(r.Item2, r.Item1.Prepend(New Tok(TK.LP, "(")).Append(New Tok(TK.RP, ")")), r.Item1))
        If p < s.Count AndAlso s(p).Kw("ON") Then
          Dim c0 = p
          p += 1
          While p < s.Count AndAlso JoinLen(s, p) = 0 AndAlso Not s(p).Kw("ON") AndAlso s(p).Kind <> TK.Comma
            p = If(s(p).Kind = TK.LP, Match(s, p), p) + 1
          End While
          out.AddRange(s.GetRange(c0, p - c0))
        End If
      End If
      left = out
      isJoin = True
    Loop
    Return (left, isJoin)
  End Function
End Module
