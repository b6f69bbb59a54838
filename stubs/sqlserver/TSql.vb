' Stand-in for Microsoft SQL Server used for running and testing mirivo; not a database server.
' T-SQL text as mirivo sends it: split into statements and rewritten into SQLite's dialect, and
' values converted the way SQL Server converts them to a column's declared type.

Friend Enum TokKind
    Space   ' white space and comments
    Word
    Num
    Str     ' 'text' (an N'...' prefix is dropped)
    Quoted  ' [name] or "name"
    Sym
End Enum

Friend Class Tok
    Public Kind As TokKind
    Public Text As String
    Public Sub New(kind As TokKind, text As String)
        Me.Kind = kind
        Me.Text = text
    End Sub
End Class

''' <summary>An error with a SQL Server error number, sent to the client as an ERROR token.</summary>
Friend Class SqlError
    Inherits Exception
    Public ReadOnly Number As Integer
    Public Sub New(number As Integer, message As String)
        MyBase.New(message)
        Me.Number = number
    End Sub
End Class

Friend Module TSql

    Private ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
    Public Const DateFormat As String = "yyyy-MM-dd HH:mm:ss"

    ' ---------------------------------------------------------------- tokens

    Private Function IsWordChar(c As Char) As Boolean
        Return Char.IsLetterOrDigit(c) OrElse c = "_"c OrElse c = "@"c OrElse c = "#"c OrElse c = "$"c
    End Function

    Function Tokenize(sql As String) As List(Of Tok)
        Dim list As New List(Of Tok)
        Dim i = 0
        Dim n = sql.Length
        While i < n
            Dim c = sql(i)
            Dim start = i
            Dim kind As TokKind
            Dim nextC = If(i + 1 < n, sql(i + 1), ChrW(0))
            If Char.IsWhiteSpace(c) Then
                While i < n AndAlso Char.IsWhiteSpace(sql(i))
                    i += 1
                End While
                kind = TokKind.Space
            ElseIf c = "-"c AndAlso nextC = "-"c Then
                While i < n AndAlso sql(i) <> vbLf
                    i += 1
                End While
                kind = TokKind.Space
            ElseIf c = "/"c AndAlso nextC = "*"c Then
                Dim e = sql.IndexOf("*/", i + 2, StringComparison.Ordinal)
                i = If(e < 0, n, e + 2)
                kind = TokKind.Space
            ElseIf c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso nextC = "'"c) Then
                If c <> "'"c Then
                    i += 1
                    start = i
                End If
                i += 1
                While i < n
                    If sql(i) = "'"c Then
                        If i + 1 < n AndAlso sql(i + 1) = "'"c Then
                            i += 2
                            Continue While
                        End If
                        i += 1
                        Exit While
                    End If
                    i += 1
                End While
                kind = TokKind.Str
            ElseIf c = "["c OrElse c = """"c Then
                Dim close = If(c = "["c, "]"c, """"c)
                i += 1
                While i < n
                    If sql(i) = close Then
                        If i + 1 < n AndAlso sql(i + 1) = close Then
                            i += 2
                            Continue While
                        End If
                        i += 1
                        Exit While
                    End If
                    i += 1
                End While
                kind = TokKind.Quoted
            ElseIf IsWordChar(c) Then
                kind = If(Char.IsDigit(c), TokKind.Num, TokKind.Word)
                While i < n AndAlso (IsWordChar(sql(i)) OrElse (kind = TokKind.Num AndAlso sql(i) = "."c))
                    i += 1
                End While
            Else
                i += 1
                If i < n AndAlso "<>!".IndexOf(c) >= 0 AndAlso "=>".IndexOf(sql(i)) >= 0 Then i += 1
                kind = TokKind.Sym
            End If
            list.Add(New Tok(kind, sql.Substring(start, i - start)))
        End While
        Return list
    End Function

    Function Join(toks As IEnumerable(Of Tok)) As String
        Dim sb As New StringBuilder()
        For Each t In toks
            sb.Append(t.Text)
        Next
        Return sb.ToString().Trim()
    End Function

    Private Function IsWord(toks As List(Of Tok), i As Integer, ParamArray words As String()) As Boolean
        If i < 0 OrElse i >= toks.Count OrElse toks(i).Kind <> TokKind.Word Then Return False
        For Each w In words
            If String.Equals(toks(i).Text, w, StringComparison.OrdinalIgnoreCase) Then Return True
        Next
        Return False
    End Function

    Private Function IsSym(toks As List(Of Tok), i As Integer, s As String) As Boolean
        Return i >= 0 AndAlso i < toks.Count AndAlso toks(i).Kind = TokKind.Sym AndAlso toks(i).Text = s
    End Function

    Private Function NextSig(toks As List(Of Tok), i As Integer) As Integer
        For j = i + 1 To toks.Count - 1
            If toks(j).Kind <> TokKind.Space Then Return j
        Next
        Return -1
    End Function

    Private Function PrevSig(toks As List(Of Tok), i As Integer) As Integer
        For j = i - 1 To 0 Step -1
            If toks(j).Kind <> TokKind.Space Then Return j
        Next
        Return -1
    End Function

    ''' <summary>The index of the ")" that closes the "(" at i.</summary>
    Private Function Closing(toks As List(Of Tok), i As Integer) As Integer
        Dim depth = 0
        For j = i To toks.Count - 1
            If IsSym(toks, j, "(") Then depth += 1
            If IsSym(toks, j, ")") Then
                depth -= 1
                If depth = 0 Then Return j
            End If
        Next
        Return toks.Count - 1
    End Function

    Function Unquote(name As String) As String
        If name.Length >= 2 AndAlso (name(0) = "["c OrElse name(0) = """"c) Then
            Dim q = If(name(0) = "["c, "]", """")
            Return name.Substring(1, name.Length - 2).Replace(q & q, q)
        End If
        Return name
    End Function

    Function FirstWord(toks As List(Of Tok)) As String
        Dim i = NextSig(toks, -1)
        Return If(i >= 0 AndAlso toks(i).Kind = TokKind.Word, toks(i).Text.ToUpperInvariant(), "")
    End Function

    ' ---------------------------------------------------------------- statements

    ''' <summary>Splits a batch into statements: at ";" and, as T-SQL allows, where a new statement's
    ''' first keyword follows the last one without a separator ("insert ... select SCOPE_IDENTITY()").</summary>
    Function SplitStatements(sql As String) As List(Of List(Of Tok))
        Dim result As New List(Of List(Of Tok))
        Dim cur As New List(Of Tok)
        Dim depth = 0, first = "", prev = "", sawValues = False, selects = 0
        For Each t In Tokenize(sql)
            Dim w = If(t.Kind = TokKind.Word, t.Text.ToUpperInvariant(), "")
            If depth = 0 AndAlso t.Kind = TokKind.Sym AndAlso t.Text = ";" Then
                If first <> "" Then result.Add(cur)
                cur = New List(Of Tok)
                first = "" : prev = "" : sawValues = False : selects = 0
                Continue For
            End If
            If depth = 0 AndAlso first <> "" AndAlso StartsStatement(w, first, prev, sawValues, selects) Then
                result.Add(cur)
                cur = New List(Of Tok)
                first = "" : prev = "" : sawValues = False : selects = 0
            End If
            cur.Add(t)
            If t.Kind = TokKind.Space Then Continue For
            If first = "" Then first = If(w = "", "?", w)
            If t.Text = "(" Then depth += 1
            If t.Text = ")" Then depth = Math.Max(0, depth - 1)
            If depth = 0 AndAlso w = "VALUES" Then sawValues = True
            If depth = 0 AndAlso w = "SELECT" Then selects += 1
            prev = If(w = "", t.Text, w)
        Next
        If first <> "" Then result.Add(cur)
        Return result
    End Function

    Private Function StartsStatement(w As String, first As String, prev As String, sawValues As Boolean, selects As Integer) As Boolean
        Select Case w
            Case "SELECT"
                If prev = "UNION" OrElse prev = "ALL" OrElse prev = "EXCEPT" OrElse prev = "INTERSECT" OrElse prev = "AS" Then Return False
                If (first = "INSERT" OrElse first = "WITH") AndAlso Not sawValues AndAlso selects = 0 Then Return False
                Return True
            Case "INSERT", "DELETE"
                Return prev <> "ON"
            Case "UPDATE"
                Return prev <> "ON"
            Case "SET"
                Return first <> "UPDATE" AndAlso prev <> "DELETE" AndAlso prev <> "UPDATE"
            Case "TRUNCATE", "CREATE", "DROP", "ALTER", "USE"
                Return True
        End Select
        Return False
    End Function

    ''' <summary>Rewrites one T-SQL statement into SQLite's dialect.</summary>
    ''' <param name="dateColumns">Names of datetime columns: a date literal compared with one of them
    ''' is written in the stored form.</param>
    ''' <param name="identity">What SCOPE_IDENTITY() and @@IDENTITY stand for in this session.</param>
    Function Rewrite(toks As List(Of Tok), dateColumns As HashSet(Of String), identity As String) As String
        toks = New List(Of Tok)(toks)
        Dim i = 0
        While i < toks.Count
            Dim t = toks(i)
            Dim nx = NextSig(toks, i)
            If (t.Kind = TokKind.Word OrElse t.Kind = TokKind.Quoted) AndAlso IsSym(toks, nx, ".") AndAlso
               String.Equals(Unquote(t.Text), "dbo", StringComparison.OrdinalIgnoreCase) Then
                ' dbo.table -> table
                toks.RemoveRange(i, nx - i + 1)
                Continue While
            End If
            If IsWord(toks, i, "master") AndAlso IsSym(toks, nx, ".") Then
                ' master..sysdatabases -> sysdatabases
                Dim e = nx
                While IsSym(toks, e, ".")
                    e = NextSig(toks, e)
                End While
                toks.RemoveRange(i, e - i)
                Continue While
            End If
            If IsWord(toks, i, "sys") AndAlso IsSym(toks, nx, ".") AndAlso IsWord(toks, NextSig(toks, nx), "databases") Then
                toks.RemoveRange(i, NextSig(toks, nx) - i + 1)
                toks.Insert(i, New Tok(TokKind.Word, "sysdatabases"))
            ElseIf IsWord(toks, i, "isnull") AndAlso IsSym(toks, nx, "(") Then
                t.Text = "ifnull"
            ElseIf IsWord(toks, i, "getdate", "scope_identity") AndAlso IsSym(toks, nx, "(") AndAlso IsSym(toks, NextSig(toks, nx), ")") Then
                Dim replacement = If(IsWord(toks, i, "getdate"), "(datetime('now','localtime'))", identity)
                toks.RemoveRange(i, NextSig(toks, nx) - i + 1)
                toks.Insert(i, New Tok(TokKind.Word, replacement))
            ElseIf IsWord(toks, i, "@@identity") Then
                t.Text = identity
            ElseIf IsWord(toks, i, "dateadd", "datediff", "datepart") AndAlso IsSym(toks, nx, "(") AndAlso toks(NextSig(toks, nx)).Kind = TokKind.Word Then
                ' dateadd(day, ...) -> dateadd('day', ...): the functions are defined in Engine
                Dim u = toks(NextSig(toks, nx))
                u.Kind = TokKind.Str
                u.Text = "'" & u.Text.ToLowerInvariant() & "'"
            ElseIf t.Kind = TokKind.Str Then
                NormalizeDateLiteral(toks, i, dateColumns)
            End If
            i += 1
        End While

        RewriteTop(toks)
        Select Case FirstWord(toks)
            Case "TRUNCATE"
                ' truncate table X -> delete from X (Engine also restarts X's identity)
                Dim k = NextSig(toks, -1)
                toks(k).Text = "DELETE"
                Dim tb = NextSig(toks, k)
                If IsWord(toks, tb, "table") Then toks(tb).Text = "FROM"
            Case "DELETE"
                Return RewriteDeleteTop(toks)
            Case "CREATE"
                If IsWord(toks, NextSig(toks, NextSig(toks, -1)), "table") Then Return RewriteCreateTable(toks)
                toks.RemoveAll(Function(x) x.Kind = TokKind.Word AndAlso (x.Text.Equals("clustered", StringComparison.OrdinalIgnoreCase) OrElse x.Text.Equals("nonclustered", StringComparison.OrdinalIgnoreCase)))
        End Select
        Return Join(toks)
    End Function

    ''' <summary>select [distinct] top N / top (N) ... -> select [distinct] ... LIMIT N, at the end of that select.</summary>
    Private Sub RewriteTop(toks As List(Of Tok))
        Dim i = -1
        While i + 1 < toks.Count
            i += 1
            If Not IsWord(toks, i, "select") Then Continue While
            Dim j = NextSig(toks, i)
            If IsWord(toks, j, "distinct", "all") Then j = NextSig(toks, j)
            If Not IsWord(toks, j, "top") Then Continue While
            Dim k = NextSig(toks, j)
            Dim count As String
            Dim last As Integer
            If k >= 0 AndAlso (toks(k).Kind = TokKind.Num OrElse toks(k).Text.StartsWith("@")) Then
                count = toks(k).Text
                last = k
            ElseIf IsSym(toks, k, "(") Then
                last = Closing(toks, k)
                count = Join(toks.GetRange(k + 1, last - k - 1))
            Else
                Continue While
            End If
            Dim e = last + 1, depth = 0
            While e < toks.Count
                If IsSym(toks, e, "(") Then depth += 1
                If IsSym(toks, e, ")") Then
                    If depth = 0 Then Exit While
                    depth -= 1
                End If
                If depth = 0 AndAlso IsSym(toks, e, ";") Then Exit While
                e += 1
            End While
            toks.Insert(e, New Tok(TokKind.Space, " LIMIT " & count & " "))
            toks.RemoveRange(j, last - j + 1)
        End While
    End Sub

    ''' <summary>DELETE TOP (N) [FROM] t WHERE ... -> DELETE FROM t WHERE rowid IN (SELECT rowid FROM t WHERE ... LIMIT N).</summary>
    Private Function RewriteDeleteTop(toks As List(Of Tok)) As String
        Dim d = NextSig(toks, -1)
        Dim j = NextSig(toks, d)
        If Not IsWord(toks, j, "top") Then Return Join(toks)
        Dim k = NextSig(toks, j)
        Dim count As String
        If IsSym(toks, k, "(") Then
            Dim c = Closing(toks, k)
            count = Join(toks.GetRange(k + 1, c - k - 1))
            k = c
        Else
            count = toks(k).Text
        End If
        Dim tb = NextSig(toks, k)
        If IsWord(toks, tb, "from") Then tb = NextSig(toks, tb)
        Dim tbEnd = tb
        While IsSym(toks, NextSig(toks, tbEnd), ".")
            tbEnd = NextSig(toks, NextSig(toks, tbEnd))
        End While
        Dim table = Join(toks.GetRange(tb, tbEnd - tb + 1))
        Dim rest = Join(toks.GetRange(tbEnd + 1, toks.Count - tbEnd - 1))
        Return "DELETE FROM " & table & " WHERE rowid IN (SELECT rowid FROM " & table & " " & rest & " LIMIT " & count & ")"
    End Function

    ''' <summary>A string literal compared with a datetime column (=, &lt;, &gt;, between) is written in the
    ''' stored form 'yyyy-MM-dd HH:mm:ss', so that text comparison in SQLite orders it as SQL Server does.</summary>
    Private Sub NormalizeDateLiteral(toks As List(Of Tok), i As Integer, dateColumns As HashSet(Of String))
        If dateColumns Is Nothing OrElse dateColumns.Count = 0 Then Return
        Dim p = PrevSig(toks, i)
        Dim operand = -1
        If p >= 0 AndAlso toks(p).Kind = TokKind.Sym AndAlso "= < > <= >= <> !=".Split(" "c).Contains(toks(p).Text) Then
            operand = PrevSig(toks, p)
        ElseIf IsWord(toks, p, "between") Then
            operand = PrevSig(toks, p)
        ElseIf IsWord(toks, p, "and") AndAlso PrevSig(toks, p) >= 0 AndAlso toks(PrevSig(toks, p)).Kind = TokKind.Str AndAlso IsWord(toks, PrevSig(toks, PrevSig(toks, p)), "between") Then
            operand = PrevSig(toks, PrevSig(toks, PrevSig(toks, p)))
        End If
        If operand < 0 OrElse (toks(operand).Kind <> TokKind.Word AndAlso toks(operand).Kind <> TokKind.Quoted) Then Return
        If Not dateColumns.Contains(Unquote(toks(operand).Text)) Then Return
        Dim d As DateTime
        Dim text = toks(i).Text
        If TryParseDate(text.Substring(1, text.Length - 2).Replace("''", "'"), d) Then toks(i).Text = "'" & d.ToString(DateFormat, Inv) & "'"
    End Sub

    ''' <summary>CREATE TABLE in SQL Server's form -> SQLite's: an IDENTITY column becomes
    ''' INTEGER PRIMARY KEY AUTOINCREMENT, text columns compare case-insensitively (COLLATE NOCASE, as
    ''' SQL Server's default collations do), (max), CLUSTERED, WITH (...) and ON [PRIMARY] go.</summary>
    Private Function RewriteCreateTable(toks As List(Of Tok)) As String
        Dim open = toks.FindIndex(Function(x) x.Kind = TokKind.Sym AndAlso x.Text = "(")
        If open < 0 Then Return Join(toks)
        Dim close = Closing(toks, open)
        ' column and constraint definitions, split at the commas between them
        Dim defs As New List(Of List(Of Tok))
        Dim cur As New List(Of Tok)
        Dim depth = 0
        For i = open + 1 To close - 1
            If IsSym(toks, i, "(") Then depth += 1
            If IsSym(toks, i, ")") Then depth -= 1
            If depth = 0 AndAlso IsSym(toks, i, ",") Then
                defs.Add(cur)
                cur = New List(Of Tok)
            Else
                cur.Add(toks(i))
            End If
        Next
        defs.Add(cur)
        Dim identityColumn As String = Nothing
        For Each def In defs
            If def.Any(Function(x) x.Kind = TokKind.Word AndAlso x.Text.Equals("identity", StringComparison.OrdinalIgnoreCase)) Then
                identityColumn = Unquote(def(NextSig(def, -1)).Text)
            End If
        Next

        Dim out As New List(Of String)
        For Each def In defs
            ' drop CLUSTERED, NONCLUSTERED, ROWGUIDCOL, WITH (...) and ON [PRIMARY]
            Dim i = 0
            While i < def.Count
                Dim nx = NextSig(def, i)
                If IsWord(def, i, "clustered", "nonclustered", "rowguidcol") Then
                    def.RemoveAt(i)
                ElseIf IsWord(def, i, "with") AndAlso IsSym(def, nx, "(") Then
                    def.RemoveRange(i, Closing(def, nx) - i + 1)
                ElseIf IsWord(def, i, "on") AndAlso nx >= 0 AndAlso Unquote(def(nx).Text).Equals("primary", StringComparison.OrdinalIgnoreCase) Then
                    def.RemoveRange(i, nx - i + 1)
                Else
                    i += 1
                End If
            End While
            Dim f = NextSig(def, -1)
            If f < 0 Then Continue For
            If IsWord(def, f, "constraint", "primary", "unique", "foreign", "check") Then
                Dim pk = def.FindIndex(Function(x) x.Kind = TokKind.Word AndAlso x.Text.Equals("primary", StringComparison.OrdinalIgnoreCase))
                If pk >= 0 AndAlso identityColumn IsNot Nothing Then
                    Dim cols = def.Where(Function(x) x.Kind = TokKind.Word OrElse x.Kind = TokKind.Quoted).
                                   Select(Function(x) Unquote(x.Text)).
                                   SkipWhile(Function(x) Not x.Equals("key", StringComparison.OrdinalIgnoreCase)).Skip(1).
                                   Where(Function(x) Not (x.Equals("asc", StringComparison.OrdinalIgnoreCase) OrElse x.Equals("desc", StringComparison.OrdinalIgnoreCase))).ToList()
                    If cols.Count = 1 AndAlso cols(0).Equals(identityColumn, StringComparison.OrdinalIgnoreCase) Then Continue For
                    ' the identity column is the rowid key, so another key becomes unique
                    def(pk).Text = "UNIQUE"
                    def.RemoveAt(NextSig(def, pk))
                End If
                out.Add(Join(def))
                Continue For
            End If
            Dim name = def(f).Text
            If identityColumn IsNot Nothing AndAlso Unquote(name).Equals(identityColumn, StringComparison.OrdinalIgnoreCase) Then
                out.Add(name & " INTEGER PRIMARY KEY AUTOINCREMENT NOT NULL")
                Continue For
            End If
            Dim ty = NextSig(def, f)
            If ty < 0 Then
                out.Add(Join(def))
                Continue For
            End If
            def(ty).Text = Unquote(def(ty).Text)
            Dim typeName = def(ty).Text.ToLowerInvariant()
            ' decimal columns keep REAL values (a type name holding "floa" has REAL affinity), so that
            ' sum() over them is not an integer, as in SQL Server
            If {"decimal", "numeric", "money", "smallmoney"}.Contains(typeName) Then def(ty).Text &= "_floating"
            Dim typeEnd = ty
            Dim po = NextSig(def, ty)
            If IsSym(def, po, "(") Then
                typeEnd = Closing(def, po)
                If IsWord(def, NextSig(def, po), "max") Then
                    def.RemoveRange(po, typeEnd - po + 1)
                    typeEnd = ty
                End If
            End If
            Dim isText = {"char", "varchar", "nchar", "nvarchar", "text", "ntext", "sysname"}.Contains(typeName)
            Dim collate = def.FindIndex(Function(x) x.Kind = TokKind.Word AndAlso x.Text.Equals("collate", StringComparison.OrdinalIgnoreCase))
            If collate >= 0 Then
                def(NextSig(def, collate)).Text = "NOCASE"
            ElseIf isText Then
                def.Insert(typeEnd + 1, New Tok(TokKind.Space, " COLLATE NOCASE"))
            End If
            If identityColumn IsNot Nothing Then
                Dim pk = def.FindIndex(Function(x) x.Kind = TokKind.Word AndAlso x.Text.Equals("primary", StringComparison.OrdinalIgnoreCase))
                If pk >= 0 Then
                    def(pk).Text = "UNIQUE"
                    def.RemoveAt(NextSig(def, pk))
                End If
            End If
            out.Add(Join(def))
        Next
        Return Join(toks.GetRange(0, open)) & " (" & vbLf & "  " & String.Join("," & vbLf & "  ", out) & vbLf & ")"
    End Function

    ' ---------------------------------------------------------------- types and values

    ''' <summary>The kind of value a declared column type holds: int, int8, bit, float, decimal, date,
    ''' binary, text; "" when there is no declared type (an expression).</summary>
    Function TypeKind(decl As String) As String
        Dim t = If(decl, "").Trim().ToLowerInvariant()
        If t = "" Then Return ""
        If t.StartsWith("bigint") Then Return "int8"
        If t.Contains("int") Then Return "int"
        If t.StartsWith("bit") Then Return "bit"
        If t.Contains("decimal") OrElse t.Contains("numeric") OrElse t.Contains("money") Then Return "decimal"
        If t.Contains("float") OrElse t.Contains("real") OrElse t.Contains("double") Then Return "float"
        If t.Contains("date") Then Return "date"
        If t.Contains("binary") OrElse t.Contains("image") OrElse t.Contains("blob") Then Return "binary"
        Return "text"
    End Function

    ''' <summary>Precision and scale of decimal(p,s), numeric(p,s), money, smallmoney.</summary>
    Sub DecimalSpec(decl As String, ByRef precision As Integer, ByRef scale As Integer)
        Dim t = If(decl, "").ToLowerInvariant()
        precision = 18
        scale = 0
        If t.StartsWith("smallmoney") Then
            precision = 10 : scale = 4
        ElseIf t.Contains("money") Then
            precision = 19 : scale = 4
        Else
            Dim m = Regex.Match(t, "\(\s*(\d+)\s*(?:,\s*(\d+)\s*)?\)")
            If m.Success Then
                precision = Math.Min(38, Math.Max(1, Integer.Parse(m.Groups(1).Value)))
                If m.Groups(2).Success Then scale = Math.Min(precision, Integer.Parse(m.Groups(2).Value))
            End If
        End If
    End Sub

    ''' <summary>Reads a date as SQL Server reads one from text: yyyy-MM-dd, yyyy/MM/dd, yyyyMMdd,
    ''' M/d/yyyy, with or without a time; '' is 1900-01-01; a number counts days from 1900-01-01.</summary>
    Function TryParseDate(v As Object, ByRef d As DateTime) As Boolean
        If TypeOf v Is DateTime Then
            d = CType(v, DateTime)
            Return True
        End If
        If TypeOf v Is Long OrElse TypeOf v Is Double Then
            d = New DateTime(1900, 1, 1).AddDays(CDbl(v))
            Return True
        End If
        Dim s = TryCast(v, String)
        If s Is Nothing Then Return False
        s = s.Trim()
        If s = "" Then
            d = New DateTime(1900, 1, 1)
            Return True
        End If
        If DateTime.TryParseExact(s, {DateFormat, "yyyy-MM-dd", "yyyy-MM-dd HH:mm:ss.FFFFFFF", "yyyy-MM-ddTHH:mm:ss.FFFFFFF", "yyyyMMdd", "yyyyMMdd HH:mm:ss"},
                                  Inv, DateTimeStyles.None, d) Then Return True
        Return DateTime.TryParse(s, Inv, DateTimeStyles.AllowWhiteSpaces, d) OrElse
               DateTime.TryParse(s, CultureInfo.CurrentCulture, DateTimeStyles.AllowWhiteSpaces, d)
    End Function

    ''' <summary>Converts a value stored in SQLite to the kind its column declares, failing as SQL Server
    ''' fails. Returns Long (int, int8, bit), Double (float), Decimal, DateTime, Byte() or String;
    ''' Nothing for NULL.</summary>
    Function ToKind(kind As String, decl As String, v As Object) As Object
        If v Is Nothing OrElse TypeOf v Is DBNull Then Return Nothing
        Dim s = TryCast(v, String)
        Dim t = If(s, "").Trim()
        Select Case kind
            Case "int", "int8"
                If TypeOf v Is Long Then Return v
                If TypeOf v Is Double Then Return CLng(Math.Truncate(CDbl(v)))
                Dim n As Long
                If s IsNot Nothing AndAlso t = "" Then Return 0L
                If s IsNot Nothing AndAlso Long.TryParse(t, NumberStyles.AllowLeadingSign, Inv, n) Then Return n
                Throw New SqlError(245, "Conversion failed when converting the nvarchar value '" & Shown(v) & "' to data type int.")
            Case "bit"
                If TypeOf v Is Long OrElse TypeOf v Is Double Then Return If(CDbl(v) <> 0, 1L, 0L)
                Dim f As Double
                If s IsNot Nothing Then
                    If t = "" OrElse t.Equals("false", StringComparison.OrdinalIgnoreCase) Then Return 0L
                    If t.Equals("true", StringComparison.OrdinalIgnoreCase) Then Return 1L
                    If Double.TryParse(t, NumberStyles.Float, Inv, f) Then Return If(f <> 0, 1L, 0L)
                End If
                Throw New SqlError(245, "Conversion failed when converting the nvarchar value '" & Shown(v) & "' to data type bit.")
            Case "float"
                If TypeOf v Is Long OrElse TypeOf v Is Double Then Return CDbl(v)
                Dim f As Double
                If s IsNot Nothing AndAlso t = "" Then Return 0.0
                If s IsNot Nothing AndAlso Double.TryParse(t, NumberStyles.Float, Inv, f) Then Return f
                Throw New SqlError(8114, "Error converting data type nvarchar to float.")
            Case "decimal"
                Dim p, sc As Integer
                DecimalSpec(decl, p, sc)
                Dim m As Decimal
                Try
                    If TypeOf v Is Long OrElse TypeOf v Is Double Then
                        m = CDec(v)
                    ElseIf s Is Nothing OrElse Not Decimal.TryParse(t, NumberStyles.Float, Inv, m) Then
                        Throw New SqlError(8114, "Error converting data type nvarchar to numeric.")
                    End If
                Catch ex As OverflowException
                    Throw New SqlError(8115, "Arithmetic overflow error converting to data type numeric.")
                End Try
                Return Math.Round(m, Math.Min(sc, 28), MidpointRounding.AwayFromZero)
            Case "date"
                Dim d As DateTime
                If TryParseDate(v, d) Then Return d
                Throw New SqlError(241, "Conversion failed when converting date and/or time from character string.")
            Case "binary"
                If TypeOf v Is Byte() Then Return v
                Return Encoding.Unicode.GetBytes(Shown(v))
            Case Else
                Return Shown(v)
        End Select
    End Function

    ''' <summary>A stored value as text, as SQL Server converts numbers and binary to nvarchar.</summary>
    Function Shown(v As Object) As String
        If TypeOf v Is Byte() Then Return "0x" & Convert.ToHexString(CType(v, Byte()))
        If TypeOf v Is Double Then Return CDbl(v).ToString("R", Inv)
        Return Convert.ToString(v, Inv)
    End Function

    ''' <summary>The form a typed column's value is stored in: Long, Double, or 'yyyy-MM-dd HH:mm:ss'.</summary>
    Function StoredForm(decl As String, v As Object) As Object
        Dim value = ToKind(TypeKind(decl), decl, v)
        If TypeOf value Is DateTime Then Return CType(value, DateTime).ToString(DateFormat, Inv)
        If TypeOf value Is Decimal Then Return CDbl(value)
        Return value
    End Function

End Module
