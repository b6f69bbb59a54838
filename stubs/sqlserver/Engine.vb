' Stand-in for Microsoft SQL Server used for running and testing mirivo; not a database server.
' The database behind it: one SQLite file, shared by all connections under one lock.

''' <summary>What one statement gave: a result set (Rows), a row count, or an error.</summary>
Friend Class StmtResult
    Public Names As New List(Of String)
    Public Types As New List(Of String)      ' declared column types; "" for expressions
    Public Rows As List(Of Object())         ' Nothing when the statement returns no result set
    Public Count As Integer = -1             ' rows affected by insert/update/delete; -1 for none
    Public Command As Integer                ' TDS command code for DONE: &HC1 select, &HC3 insert, ...
    Public ErrorNumber As Integer
    Public ErrorText As String
End Class

Friend Class Engine

    Private ReadOnly conn As SqliteConnection
    Private ReadOnly gate As New Object()
    Private ReadOnly columnTypes As New Dictionary(Of String, Dictionary(Of String, String))(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly dateColumns As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
    Public ReadOnly DatabaseName As String

    ''' <summary>Opens the SQLite file; when it does not exist, creates it and loads the T-SQL schema.</summary>
    Sub New(dbFile As String, schemaFile As String)
        DatabaseName = Path.GetFileNameWithoutExtension(dbFile)
        Dim isNew = Not File.Exists(dbFile)
        If isNew AndAlso Not File.Exists(schemaFile) Then Throw New FileNotFoundException("schema file not found: " & schemaFile)
        conn = New SqliteConnection(New SqliteConnectionStringBuilder With {.DataSource = dbFile, .Pooling = False}.ToString())
        conn.Open()
        conn.CreateFunction(Of String, Object, Object)("tsql_convert", Function(decl, v) StoredForm(decl, v))
        conn.CreateFunction(Of String, Object, Object, Object)("dateadd", AddressOf DateAddFn)
        conn.CreateFunction(Of String, Object, Object, Object)("datediff", AddressOf DateDiffFn)
        conn.CreateFunction(Of String, Object, Object)("datepart", AddressOf DatePartFn)
        conn.CreateFunction(Of Object, Object)("year", Function(d) DatePartFn("year", d))
        conn.CreateFunction(Of Object, Object)("month", Function(d) DatePartFn("month", d))
        conn.CreateFunction(Of Object, Object)("day", Function(d) DatePartFn("day", d))
        ' the list of databases (sysdatabases, sys.databases) holds this file
        Exec("CREATE TEMP VIEW sysdatabases AS SELECT '" & DatabaseName.Replace("'", "''") & "' AS name, 1 AS dbid")
        RefreshTypes()
        If isNew Then
            Try
                LoadSchema(schemaFile)
            Catch
                conn.Close()
                File.Delete(dbFile)
                Throw
            End Try
        End If
    End Sub

    Private Sub LoadSchema(schemaFile As String)
        Exec("BEGIN")
        For Each batch In Regex.Split(File.ReadAllText(schemaFile), "^[ \t]*GO[ \t]*\r?$", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
            For Each r In Run(batch, Nothing, Nothing)
                If r.ErrorText IsNot Nothing Then Throw New Exception(schemaFile & ": " & r.ErrorText)
            Next
        Next
        Exec("COMMIT")
    End Sub

    Private Sub Exec(sql As String)
        Using cmd = conn.CreateCommand()
            cmd.CommandText = sql
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>Runs a T-SQL batch: each statement in turn, up to the first that fails.</summary>
    ''' <param name="values">sp_executesql parameter values by name (with @), or Nothing.</param>
    Function Run(sql As String, values As Dictionary(Of String, Object), session As Session) As List(Of StmtResult)
        Dim results As New List(Of StmtResult)
        SyncLock gate
            For Each stmt In SplitStatements(sql)
                Dim r As New StmtResult()
                results.Add(r)
                Try
                    Execute(stmt, values, session, r)
                Catch ex As Exception
                    r.Rows = Nothing
                    r.Count = -1
                    r.ErrorText = Regex.Replace(ex.Message, "^SQLite Error \d+: '(.*)'\.?$", "$1", RegexOptions.Singleline)
                    r.ErrorText = Regex.Replace(r.ErrorText, "^no such table: (.*)$", "Invalid object name '$1'.")
                    r.ErrorText = Regex.Replace(r.ErrorText, "^no such column: (.*)$", "Invalid column name '$1'.")
                    r.ErrorNumber = If(TypeOf ex Is SqlError, CType(ex, SqlError).Number, ErrorNumber(r.ErrorText))
                    Console.Error.WriteLine("sqlserver: error " & r.ErrorNumber & ": " & r.ErrorText & vbLf & "  in: " & Join(stmt))
                    Exit For
                End Try
            Next
        End SyncLock
        Return results
    End Function

    Private Shared Function ErrorNumber(message As String) As Integer
        If message.StartsWith("Invalid object name") Then Return 208
        If message.StartsWith("Invalid column name") Then Return 207
        If message.Contains("syntax error") Then Return 102
        If message.StartsWith("Conversion failed when converting date") Then Return 241
        If message.StartsWith("Conversion failed") Then Return 245
        If message.StartsWith("Error converting") Then Return 8114
        If message.StartsWith("UNIQUE constraint") Then Return 2627
        If message.StartsWith("NOT NULL constraint") Then Return 515
        Return 50000
    End Function

    Private Sub Execute(stmt As List(Of Tok), values As Dictionary(Of String, Object), session As Session, r As StmtResult)
        Dim first = FirstWord(stmt)
        Select Case first
            Case "SET", "USE"
                Return ' session options and the database choice: nothing to do for SQLite
            Case "SELECT" : r.Command = &HC1
            Case "INSERT" : r.Command = &HC3
            Case "DELETE", "TRUNCATE" : r.Command = &HC4
            Case "UPDATE" : r.Command = &HC5
        End Select
        For Each t In stmt
            If t.Kind = TokKind.Word AndAlso t.Text.StartsWith("@") AndAlso Not t.Text.StartsWith("@@") AndAlso
               (values Is Nothing OrElse Not values.ContainsKey(t.Text)) Then
                Throw New SqlError(137, "Must declare the scalar variable """ & t.Text & """.")
            End If
        Next
        Dim identity = If(session Is Nothing OrElse session.LastIdentity Is Nothing, "NULL", CStr(session.LastIdentity))
        Dim text = Rewrite(stmt, dateColumns, identity)
        Using cmd = conn.CreateCommand()
            cmd.CommandText = text
            If values IsNot Nothing Then
                For Each kv In values
                    If text.IndexOf(kv.Key, StringComparison.OrdinalIgnoreCase) >= 0 Then cmd.Parameters.AddWithValue(kv.Key, ToSqlite(kv.Value))
                Next
            End If
            Using rd = cmd.ExecuteReader()
                If rd.FieldCount > 0 Then
                    ReadResult(rd, r)
                ElseIf r.Command >= &HC3 Then
                    r.Count = rd.RecordsAffected
                End If
            End Using
        End Using
        Select Case first
            Case "INSERT"
                If session IsNot Nothing AndAlso r.Count > 0 Then
                    Using cmd = conn.CreateCommand()
                        cmd.CommandText = "SELECT last_insert_rowid()"
                        session.LastIdentity = cmd.ExecuteScalar()
                    End Using
                End If
            Case "TRUNCATE"
                ' truncate also restarts the table's identity
                r.Count = -1
                Dim table = Unquote(stmt.Last(Function(x) x.Kind <> TokKind.Space).Text)
                Using cmd = conn.CreateCommand()
                    cmd.CommandText = "DELETE FROM sqlite_sequence WHERE name = @name"
                    cmd.Parameters.AddWithValue("@name", table)
                    Try
                        cmd.ExecuteNonQuery()
                    Catch ex As SqliteException
                        ' no table has an identity yet: there is no sqlite_sequence
                    End Try
                End Using
            Case "CREATE", "ALTER", "DROP"
                RefreshTypes()
        End Select
    End Sub

    ''' <summary>A parameter value as SQLite stores it (datetime as 'yyyy-MM-dd HH:mm:ss').</summary>
    Private Shared Function ToSqlite(v As Object) As Object
        If v Is Nothing Then Return DBNull.Value
        If TypeOf v Is DateTime Then Return CType(v, DateTime).ToString(DateFormat, CultureInfo.InvariantCulture)
        If TypeOf v Is Boolean Then Return If(CBool(v), 1L, 0L)
        If TypeOf v Is Decimal Then Return CDbl(v)
        If TypeOf v Is Guid Then Return v.ToString().ToUpperInvariant()
        If TypeOf v Is TimeSpan Then Return v.ToString()
        Return v
    End Function

    Private Sub ReadResult(rd As SqliteDataReader, r As StmtResult)
        Dim schema As DataTable = Nothing
        Try
            schema = rd.GetSchemaTable()
        Catch ex As Exception
        End Try
        For i = 0 To rd.FieldCount - 1
            Dim name = rd.GetName(i)
            Dim baseTable = If(schema Is Nothing, "", Convert.ToString(schema.Rows(i)("BaseTableName")))
            Dim baseColumn = If(schema Is Nothing, "", Convert.ToString(schema.Rows(i)("BaseColumnName")))
            ' an expression without alias has no name in SQL Server (SQLite names it by its text)
            If baseColumn = "" AndAlso Regex.IsMatch(name, "^[0-9'""]|[()*+\-/,' ]") Then name = ""
            r.Names.Add(name)
            r.Types.Add(DeclaredType(baseTable, baseColumn))
        Next
        r.Rows = New List(Of Object())
        While rd.Read()
            Dim row(rd.FieldCount - 1) As Object
            For i = 0 To rd.FieldCount - 1
                row(i) = If(rd.IsDBNull(i), Nothing, rd.GetValue(i))
            Next
            r.Rows.Add(row)
        End While
    End Sub

    ''' <summary>A table column's declared type as the schema wrote it, e.g. decimal(18,2); "" if unknown.</summary>
    Private Function DeclaredType(table As String, column As String) As String
        If table = "" OrElse column = "" Then Return ""
        Dim cols As Dictionary(Of String, String) = Nothing
        If Not columnTypes.TryGetValue(table, cols) Then
            cols = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            Using cmd = conn.CreateCommand()
                cmd.CommandText = "SELECT name, type FROM pragma_table_info(@t)"
                cmd.Parameters.AddWithValue("@t", table)
                Using rd = cmd.ExecuteReader()
                    While rd.Read()
                        cols(rd.GetString(0)) = rd.GetString(1)
                    End While
                End Using
            End Using
            columnTypes(table) = cols
        End If
        Dim decl As String = Nothing
        Return If(cols.TryGetValue(column, decl), decl, "")
    End Function

    ''' <summary>After a schema change: for each table, temporary triggers (kept out of the file) that
    ''' convert what is written into int, bit, float, decimal and datetime columns as SQL Server does
    ''' ('' into int is 0, 'abc' into int fails, dates are stored as 'yyyy-MM-dd HH:mm:ss').</summary>
    Private Sub RefreshTypes()
        columnTypes.Clear()
        dateColumns.Clear()
        Dim tables As New List(Of String)
        Using cmd = conn.CreateCommand()
            cmd.CommandText = "SELECT name FROM sqlite_master WHERE type = 'table' AND name NOT LIKE 'sqlite_%'"
            Using rd = cmd.ExecuteReader()
                While rd.Read()
                    tables.Add(rd.GetString(0))
                End While
            End Using
        End Using
        For Each table In tables
            Dim typed As New List(Of String)
            Dim sets As New List(Of String)
            Using cmd = conn.CreateCommand()
                cmd.CommandText = "SELECT name, type, pk FROM pragma_table_info(@t)"
                cmd.Parameters.AddWithValue("@t", table)
                Using rd = cmd.ExecuteReader()
                    While rd.Read()
                        Dim name = rd.GetString(0), decl = rd.GetString(1)
                        Dim kind = TypeKind(decl)
                        If kind = "date" Then dateColumns.Add(name)
                        If kind = "" OrElse kind = "text" OrElse kind = "binary" OrElse (rd.GetInt64(2) > 0 AndAlso decl.ToUpperInvariant() = "INTEGER") Then Continue While
                        typed.Add(Q(name))
                        sets.Add(Q(name) & " = tsql_convert('" & decl.Replace("'", "''") & "', " & Q(name) & ")")
                    End While
                End Using
            End Using
            Exec("DROP TRIGGER IF EXISTS temp." & Q("tsql_insert_" & table))
            Exec("DROP TRIGGER IF EXISTS temp." & Q("tsql_update_" & table))
            If typed.Count = 0 Then Continue For
            Dim body = " ON main." & Q(table) & " BEGIN UPDATE " & Q(table) & " SET " & String.Join(", ", sets) & " WHERE rowid = NEW.rowid; END"
            Exec("CREATE TEMP TRIGGER " & Q("tsql_insert_" & table) & " AFTER INSERT" & body)
            Exec("CREATE TEMP TRIGGER " & Q("tsql_update_" & table) & " AFTER UPDATE OF " & String.Join(", ", typed) & body)
        Next
    End Sub

    Private Shared Function Q(name As String) As String
        Return """" & name.Replace("""", """""") & """"
    End Function

    ' ---------------------------------------------------------------- T-SQL date functions

    Private Shared Function ArgDate(v As Object) As DateTime?
        Dim d As DateTime
        If v Is Nothing OrElse Not TryParseDate(v, d) Then Return Nothing
        Return d
    End Function

    ''' <summary>dateadd(unit, n, date), with the unit quoted by the rewriting.</summary>
    Private Shared Function DateAddFn(unit As String, n As Object, v As Object) As Object
        Dim d = ArgDate(v)
        If d Is Nothing OrElse n Is Nothing Then Return Nothing
        Dim k = CInt(Math.Truncate(CDbl(n)))
        Dim x = d.Value
        Select Case unit
            Case "year", "yy", "yyyy" : x = x.AddYears(k)
            Case "quarter", "qq", "q" : x = x.AddMonths(3 * k)
            Case "month", "mm", "m" : x = x.AddMonths(k)
            Case "week", "wk", "ww" : x = x.AddDays(7 * k)
            Case "day", "dd", "d", "dayofyear", "dy", "y", "weekday", "dw" : x = x.AddDays(k)
            Case "hour", "hh" : x = x.AddHours(k)
            Case "minute", "mi", "n" : x = x.AddMinutes(k)
            Case "second", "ss", "s" : x = x.AddSeconds(k)
            Case Else : Throw New SqlError(155, "'" & unit & "' is not a recognized dateadd option.")
        End Select
        Return x.ToString(DateFormat, CultureInfo.InvariantCulture)
    End Function

    ''' <summary>datediff(unit, a, b): how many unit boundaries lie between a and b.</summary>
    Private Shared Function DateDiffFn(unit As String, va As Object, vb As Object) As Object
        Dim a = ArgDate(va), b = ArgDate(vb)
        If a Is Nothing OrElse b Is Nothing Then Return Nothing
        Dim x = a.Value, y = b.Value
        Select Case unit
            Case "year", "yy", "yyyy" : Return CLng(y.Year - x.Year)
            Case "quarter", "qq", "q" : Return CLng((y.Year - x.Year) * 4 + (y.Month - 1) \ 3 - (x.Month - 1) \ 3)
            Case "month", "mm", "m" : Return CLng((y.Year - x.Year) * 12 + y.Month - x.Month)
            Case "week", "wk", "ww" : Return CLng(Math.Floor((y.Date.AddDays(-CInt(y.DayOfWeek)) - x.Date.AddDays(-CInt(x.DayOfWeek))).TotalDays / 7))
            Case "day", "dd", "d", "dayofyear", "dy", "y" : Return CLng((y.Date - x.Date).TotalDays)
            Case "hour", "hh" : Return CLng(Math.Floor((Trunc(y, TimeSpan.TicksPerHour) - Trunc(x, TimeSpan.TicksPerHour)).TotalHours))
            Case "minute", "mi", "n" : Return CLng(Math.Floor((Trunc(y, TimeSpan.TicksPerMinute) - Trunc(x, TimeSpan.TicksPerMinute)).TotalMinutes))
            Case "second", "ss", "s" : Return CLng(Math.Floor((Trunc(y, TimeSpan.TicksPerSecond) - Trunc(x, TimeSpan.TicksPerSecond)).TotalSeconds))
            Case Else : Throw New SqlError(155, "'" & unit & "' is not a recognized datediff option.")
        End Select
    End Function

    Private Shared Function Trunc(d As DateTime, ticks As Long) As DateTime
        Return New DateTime(d.Ticks - d.Ticks Mod ticks)
    End Function

    ''' <summary>datepart(unit, date), year(date), month(date), day(date).</summary>
    Private Shared Function DatePartFn(unit As String, v As Object) As Object
        Dim d = ArgDate(v)
        If d Is Nothing Then Return Nothing
        Dim x = d.Value
        Select Case unit
            Case "year", "yy", "yyyy" : Return CLng(x.Year)
            Case "quarter", "qq", "q" : Return CLng((x.Month + 2) \ 3)
            Case "month", "mm", "m" : Return CLng(x.Month)
            Case "dayofyear", "dy", "y" : Return CLng(x.DayOfYear)
            Case "day", "dd", "d" : Return CLng(x.Day)
            Case "weekday", "dw" : Return CLng(x.DayOfWeek) + 1
            Case "hour", "hh" : Return CLng(x.Hour)
            Case "minute", "mi", "n" : Return CLng(x.Minute)
            Case "second", "ss", "s" : Return CLng(x.Second)
            Case Else : Throw New SqlError(155, "'" & unit & "' is not a recognized datepart option.")
        End Select
    End Function

End Class
