' Stand-in for Microsoft SQL Server: runs translated statements on the session's SQLite database and
' encodes the results; databases, stored procedures and the sys.databases list live here.
Imports System.Globalization
Imports System.IO
Imports Microsoft.Data.Sqlite

Partial Public Class Session
    Private Db As SqliteConnection
    Private DbName As String
    Private Out As TdsOut
    Private DoneTok As Integer = &HFD          ' DONE in batches, DONEINPROC in RPCs and procedures
    Private FmtOnly, Browse As Boolean
    Private Shared ReadOnly SystemDbs As String() = {"master", "tempdb", "model", "msdb"}

    ' ---- databases: one SQLite file per database, the system ones in memory ----

    Private Function DbFile(name As String) As String
        If name.IndexOfAny(Path.GetInvalidFileNameChars()) >= 0 OrElse name.Contains("..") OrElse name = "" Then Return Nothing
        Return Directory.GetFiles(Folder, "*.db").FirstOrDefault(Function(f) String.Equals(Path.GetFileNameWithoutExtension(f), name, StringComparison.OrdinalIgnoreCase))
    End Function

    Private Function UserDbs() As List(Of String)
        Return Directory.GetFiles(Folder, "*.db").Select(Function(f) Path.GetFileNameWithoutExtension(f)).OrderBy(Function(x) x, StringComparer.OrdinalIgnoreCase).ToList()
    End Function

    Private Sub OpenDb(name As String)
        Dim sysIdx = Array.FindIndex(SystemDbs, Function(x) x.Equals(name, StringComparison.OrdinalIgnoreCase))
        Dim file = If(sysIdx >= 0, Nothing, DbFile(name))
        If sysIdx < 0 AndAlso file Is Nothing Then Throw New SqlError(911, "Database '" & name & "' does not exist. Make sure that the name is entered correctly.")
        ' The four system databases open here as fresh in-memory databases, so a table or
        ' procedure made in master, model or msdb is gone after the next USE, unlike SQL Server,
        ' which keeps them.
        Dim c As New SqliteConnection(If(file Is Nothing, "Data Source=:memory:", "Data Source=" & file & ";Pooling=False"))
        c.Open()
        For Each s In {"PRAGMA journal_mode=WAL", "PRAGMA busy_timeout=20000", "CREATE TABLE IF NOT EXISTS __procs(name TEXT PRIMARY KEY COLLATE NOCASE, src TEXT)"}
            Using cmd = c.CreateCommand()
                cmd.CommandText = s : cmd.ExecuteNonQuery()
            End Using
        Next
        ' has_dbaccess gives 1 for any name here, even one with no file; SQL Server's HAS_DBACCESS
        ' gives 0 without access and NULL for a database that does not exist.
        c.CreateFunction("has_dbaccess", Function(n As Object) 1L)
        c.CreateFunction("db_name", Function() DbName)
        c.CreateFunction("floor", Function(v As Object) As Object
                                      If TypeOf v Is Long OrElse TypeOf v Is DBNull Then Return v
                                      Return Math.Floor(TdsOut.ToDouble(v))
                                  End Function)
        c.CreateFunction("dateadd", Function(part As String, n As Object, d As Object) SqlDateAdd(part, n, d))
        SyncLock DbLock
            Db?.Dispose()
            Db = c
        End SyncLock
        DbName = If(sysIdx >= 0, SystemDbs(sysIdx), Path.GetFileNameWithoutExtension(file))
    End Sub

    ' DATEADD(part, n, d): keeps the text style of d (yyyy/MM/dd or yyyy-MM-dd) so text comparisons still work.
    Private Shared Function SqlDateAdd(part As String, n As Object, d As Object) As Object
        If TypeOf d Is DBNull OrElse TypeOf n Is DBNull Then Return DBNull.Value
        Dim t = TdsOut.ToDate(d), k = TdsOut.ToDouble(n), s = TdsOut.ToStr(d)
        ' A part not listed below, such as quarter or millisecond, is added as days here, and the
        ' result is text in the style of d; SQL Server adds the part named and gives a datetime
        ' for a text date.
        Select Case part
            Case "year", "yy", "yyyy" : t = t.AddYears(CInt(k))
            Case "month", "mm", "m" : t = t.AddMonths(CInt(k))
            Case "week", "wk", "ww" : t = t.AddDays(7 * k)
            Case "hour", "hh" : t = t.AddHours(k)
            Case "minute", "mi", "n" : t = t.AddMinutes(k)
            Case "second", "ss", "s" : t = t.AddSeconds(k)
            Case Else : t = t.AddDays(k)
        End Select
        Return t.ToString(If(s.Contains("/"), "yyyy/MM/dd", "yyyy-MM-dd") & If(s.Trim().Length > 10, " HH:mm:ss.fff", ""), CultureInfo.InvariantCulture)
    End Function

    ' sys.databases / sysdatabases: a temporary table filled from the data folder before each use.
    Private Sub RefreshSysDbs()
        ' Only three columns are kept, so a query on sys.databases that names any other column SQL
        ' Server has, such as state_desc, fails here with an invalid column error.
        Run1("CREATE TEMP TABLE IF NOT EXISTS sysdbs(name nvarchar(128) COLLATE NOCASE NOT NULL, database_id int NOT NULL, dbid int NOT NULL)")
        Run1("DELETE FROM temp.sysdbs")
        Dim all = SystemDbs.Concat(UserDbs()).ToList()
        For k = 0 To all.Count - 1
            Using cmd = Db.CreateCommand()
                cmd.CommandText = "INSERT INTO temp.sysdbs VALUES(@n, @i, @i)"
                cmd.Parameters.AddWithValue("@n", all(k)) : cmd.Parameters.AddWithValue("@i", k + 1)
                cmd.ExecuteNonQuery()
            End Using
        Next
    End Sub

    ' ---- requests ----

    Private Sub RunBatch(sql As String)
        Out = New TdsOut : FmtOnly = False : Browse = False : DoneTok = &HFD
        Try
            RunList(TSql.Parse(sql), New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase))
            CheckTxEnded()
            Out.FinishBatch()
        Catch ex As Exception
            ErrorOut(ex) : CheckTxEnded() : Out.Done(&HFD, If(Attention, 0, 2), 0, 0)
        End Try
    End Sub

    Private Sub ErrorOut(ex As Exception)
        If Attention Then Return    ' the client is cancelling: it skips to the attention acknowledgement
        ' An exception that is neither a SqlError nor a recognised SQLite message keeps number
        ' 50000 here, where SQL Server would report the error's own number.
        Dim num = 50000, msg = ex.Message
        If TypeOf ex Is SqlError Then
            num = DirectCast(ex, SqlError).Number
        ElseIf TypeOf ex Is SqliteException Then
            msg = System.Text.RegularExpressions.Regex.Replace(msg, "^SQLite Error \d+: '(.*)'\.?$", "$1", System.Text.RegularExpressions.RegexOptions.Singleline)
            If msg.Contains("no such table") Then
                num = 208 : msg = "Invalid object name '" & msg.Substring(msg.LastIndexOf(":"c) + 1).Trim() & "'."
            ElseIf msg.Contains("no such column") Then
                num = 207 : msg = "Invalid column name '" & msg.Substring(msg.LastIndexOf(":"c) + 1).Trim() & "'."
            ElseIf msg.Contains("UNIQUE constraint") Then
                num = 2627 : msg = "Violation of PRIMARY KEY or UNIQUE constraint: " & msg
            ElseIf msg.Contains("NOT NULL constraint") Then
                num = 515 : msg = "Cannot insert the value NULL into column: " & msg
            End If
        Else
            Console.Error.WriteLine(ex.ToString())
        End If
        Out.Message(True, num, 16, msg, "")
    End Sub

    ' Runs statements; returns False when RETURN was met.
    Private Function RunList(stmts As List(Of Stmt), vars As Dictionary(Of String, Object)) As Boolean
        For Each s In stmts
            Select Case s.Kind
                Case "IF"
                    If FmtOnly Then Continue For
                    Dim cond As New List(Of Tok)(TSql.Tokenize("SELECT CASE WHEN"))
                    cond.AddRange(s.Toks) : cond.AddRange(TSql.Tokenize("THEN 1 ELSE 0 END"))
                    Dim branch = If(TdsOut.ToLong(Scalar(cond, vars)) = 1, 0, 1)
                    If branch < s.Body.Count AndAlso Not RunList(New List(Of Stmt) From {s.Body(branch)}, vars) Then Return False
                Case "BLOCK"
                    If Not RunList(s.Body, vars) Then Return False
                Case Else
                    If Not RunSimple(s.Toks, vars) Then Return False
            End Select
        Next
        Return True
    End Function

    Private Function RunSimple(ts As List(Of Tok), vars As Dictionary(Of String, Object)) As Boolean
        Dim h = ts(0).Name, second = If(ts.Count > 1, ts(1).Name, "")
        Select Case h
            ' Only a variable assignment, FMTONLY and NO_BROWSETABLE take effect; SET NOCOUNT ON,
            ' which in SQL Server stops the row counts, leaves them being sent here.
            Case "SET"
                If ts.Count > 2 AndAlso ts(1).Kind = TK.Param AndAlso ts(2).IsOp("=") Then
                    Dim v = Scalar(TSql.Tokenize("SELECT").Concat(ts.Skip(3)).ToList(), vars)
                    Dim key = vars.Keys.FirstOrDefault(Function(x) x.Equals(ts(1).Text, StringComparison.OrdinalIgnoreCase))
                    If key Is Nothing Then Throw New SqlError(137, "Must declare the scalar variable """ & ts(1).Text & """.")
                    vars(key) = v
                ElseIf second = "FMTONLY" Then
                    FmtOnly = ts(ts.Count - 1).Is("ON")
                ElseIf second = "NO_BROWSETABLE" Then
                    Browse = ts(ts.Count - 1).Is("ON")
                End If                                   ' other SET options are ignored
            Case "DECLARE"
                For Each d In TSql.SplitCommas(ts.Skip(1).ToList())
                    If d.Count = 0 OrElse d(0).Kind <> TK.Param Then Continue For
                    Dim eq = d.FindIndex(Function(x) x.IsOp("="))
                    Dim typ = TSql.Join(d.Skip(1).Take(If(eq > 0, eq, d.Count) - 1).Where(Function(x) Not x.Is("AS"))).Replace(" ", "")
                    vars(d(0).Text) = Coerce(If(eq > 0, Scalar(TSql.Tokenize("SELECT").Concat(d.Skip(eq + 1)).ToList(), vars), DBNull.Value), typ)
                Next
            ' The condition of a WHILE statement is never tested here, so nothing is looped as SQL
            ' Server would loop it.
            Case "PRINT", "BEGIN", "COMMIT", "ROLLBACK", "SAVE", "WHILE"
                ' PRINT, and transaction statements in text (transactions come as TM requests), are ignored
            Case "RETURN"
                Return False
            Case "USE"
                Dim i = 1, name = TSql.ObjName(ts, i), old = DbName
                If InTx() Then Throw New SqlError(226, "USE statement not allowed within multi-statement transaction.")
                OpenDb(name)
                Out.EnvString(1, DbName, old)
                Out.Message(False, 5701, 0, "Changed database context to '" & DbName & "'.", "")
            Case "EXEC", "EXECUTE"
                ExecStatement(ts, vars)
            Case "CREATE", "ALTER", "DROP"
                Dim j = 1
                If second = "OR" Then j = 3
                Dim what = If(j < ts.Count, ts(j).Name, "")
                If FmtOnly Then Return True
                If what = "DATABASE" Then
                    j += 1
                    Dim name = TSql.ObjName(ts, j)
                    If h = "CREATE" Then CreateDatabase(name) Else If h = "DROP" Then DropDatabase(name)
                ElseIf what = "PROC" OrElse what = "PROCEDURE" Then
                    j += 1
                    If h = "DROP" AndAlso j + 1 < ts.Count AndAlso ts(j).Is("IF") Then j += 2
                    Dim name = TSql.ObjName(ts, j)
                    If h = "DROP" Then
                        ProcSql("DELETE FROM __procs WHERE name = @n", name, Nothing)
                    Else
                        If h = "CREATE" AndAlso second <> "OR" AndAlso ProcSource(name) IsNot Nothing Then Throw New SqlError(2714, "There is already an object named '" & name & "' in the database.")
                        ProcSql("INSERT OR REPLACE INTO __procs(name, src) VALUES(@n, @s)", name, TSql.Join(ts))
                    End If
                ElseIf what = "TABLE" AndAlso h = "CREATE" Then
                    CreateTable(ts)
                ElseIf what = "TRIGGER" AndAlso h = "CREATE" Then
                    CreateTrigger(ts)
                ElseIf what = "TABLE" AndAlso h = "ALTER" AndAlso ts.Count > 4 AndAlso ts.Skip(3).Any(Function(x) x.Is("ADD")) Then
                    Dim k = 2, table = TSql.ObjName(ts, k)
                    ' ADD CONSTRAINT is passed over here with nothing done, while SQL Server adds
                    ' the key or check that it names.
                    If ts(k).Is("ADD") AndAlso Not ts(k + 1).Is("CONSTRAINT") Then
                        For Each item In TSql.SplitCommas(ts.Skip(k + 1).ToList())
                            Exec(TSql.Tokenize("ALTER TABLE [" & table & "] ADD COLUMN " & TSql.ColumnDef(Translated(item, vars), False)), vars)
                        Next
                    End If
                ElseIf what = "VIEW" AndAlso h <> "DROP" Then
                    Dim k = j + 1, name = TSql.ObjName(ts, k)
                    If h = "ALTER" OrElse second = "OR" Then Run1("DROP VIEW IF EXISTS [" & name & "]")
                    Dim body = ts.Skip(k).ToList()
                    Exec(TSql.Tokenize("CREATE VIEW [" & name & "]").Concat(body).ToList(), vars)
                Else
                    Exec(TSql.StripStorage(ts), vars)
                End If
            Case "TRUNCATE"
                Dim k = 2
                ' As a DELETE this fires the table's DELETE triggers for each row, unlike SQL
                ' Server's TRUNCATE TABLE, which fires no triggers.
                Exec(TSql.Tokenize("DELETE FROM [" & TSql.ObjName(ts, k) & "]"), vars)
            Case Else
                Exec(ts, vars)
        End Select
        Return True
    End Function

    Private Function Translated(ts As List(Of Tok), vars As Dictionary(Of String, Object)) As List(Of Tok)
        Dim used As New HashSet(Of String), sys = False
        Return TSql.TranslateToks(ts, vars.Keys, used, sys)
    End Function

    Private Sub CreateTable(ts As List(Of Tok))
        Dim a = TSql.StripStorage(Translated(ts, New Dictionary(Of String, Object)))
        Dim open = a.FindIndex(Function(x) x.IsOp("("))
        Dim close = TSql.Closing(a, open)
        Dim items = TSql.SplitCommas(a.GetRange(open + 1, close - open - 1))
        Dim hasIdentity = items.Any(Function(it) it.Any(Function(x) x.Is("IDENTITY")))
        Run1(TSql.Join(a.Take(open)) & " (" & String.Join(", ", items.Select(Function(it) TSql.ColumnDef(it, hasIdentity))) & ")")
    End Sub

    ' CREATE TRIGGER name ON table AFTER INSERT, DELETE AS statements: a SQLite row trigger name_EVENT for each
    ' event, in which the tables inserted and deleted are the row (NEW, OLD) or no row. SET statements are left out.
    Private Sub CreateTrigger(ts As List(Of Tok))
        Dim k = 2, name = TSql.ObjName(ts, k)
        k += 1
        Dim table = TSql.ObjName(ts, k), asAt = ts.FindIndex(k, Function(x) x.Is("AS"))
        Dim cols = TableInfo("main", table).Keys
        ' Only INSERT and DELETE get a SQLite trigger, so an AFTER UPDATE trigger that SQL Server
        ' would run does nothing here. Each trigger also runs once per row, where SQL Server runs
        ' it once per statement: a three-row delete runs the body three times here instead of
        ' once.
        For Each ev In ts.GetRange(k, asAt - k).Where(Function(x) x.Is("INSERT", "DELETE")).Select(Function(x) x.Name)
            Dim body As New List(Of String)
            For Each s In SimpleStatements(New TSql.Parser(ts.Skip(asAt + 1).ToList()).ParseAll()).Where(Function(x) Not x(0).Is("SET"))
                Dim a = Translated(s, New Dictionary(Of String, Object))
                For i = a.Count - 1 To 0 Step -1
                    If Not a(i).Is("INSERTED", "DELETED") OrElse (i + 1 < a.Count AndAlso a(i + 1).IsOp(".")) Then Continue For
                    Dim row = If(a(i).Name = "INSERTED", "NEW", "OLD")
                    Dim src = If((row = "NEW") = (ev = "INSERT"), "SELECT " & String.Join(", ", cols.Select(Function(c) row & ".[" & c & "] AS [" & c & "]")), "SELECT * FROM [" & table & "] WHERE 0")
                    a.InsertRange(i, TSql.Tokenize("(" & src & ") AS"))
                Next
                body.Add(TSql.Join(a))
            Next
            Run1("CREATE TRIGGER [" & name & "_" & ev & "] AFTER " & ev & " ON [" & table & "] FOR EACH ROW BEGIN " & String.Join("; ", body) & "; END")
        Next
    End Sub

    Private Shared Function SimpleStatements(stmts As List(Of Stmt)) As IEnumerable(Of List(Of Tok))
        Return stmts.SelectMany(Function(s) If(s.Kind = "BLOCK", SimpleStatements(s.Body), If(s.Kind = "SIMPLE", {s.Toks}, New List(Of Tok)() {})))
    End Function

    Private Sub CreateDatabase(name As String)
        If SystemDbs.Contains(name.ToLowerInvariant()) OrElse DbFile(name) IsNot Nothing Then Throw New SqlError(1801, "Database '" & name & "' already exists. Choose a different database name.")
        If name = "" OrElse name.IndexOfAny(Path.GetInvalidFileNameChars()) >= 0 OrElse name.Contains("..") Then Throw New SqlError(102, "Incorrect database name '" & name & "'.")
        Using c As New SqliteConnection("Data Source=" & Path.Combine(Folder, name & ".db") & ";Pooling=False")
            c.Open()
            Using cmd = c.CreateCommand()
                cmd.CommandText = "PRAGMA journal_mode=WAL; CREATE TABLE IF NOT EXISTS __procs(name TEXT PRIMARY KEY COLLATE NOCASE, src TEXT)"
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Private Sub DropDatabase(name As String)
        Dim f = DbFile(name)
        If f Is Nothing Then Throw New SqlError(3701, "Cannot drop the database '" & name & "', because it does not exist or you do not have permission.")
        If String.Equals(name, DbName, StringComparison.OrdinalIgnoreCase) Then Throw New SqlError(3702, "Cannot drop database """ & name & """ because it is currently in use.")
        For Each x In {f, f & "-wal", f & "-shm"}
            If File.Exists(x) Then File.Delete(x)
        Next
    End Sub

    ' ---- executing one statement ----

    Private Sub Exec(ts As List(Of Tok), vars As Dictionary(Of String, Object))
        Dim head = ts(0).Name
        If FmtOnly AndAlso head <> "SELECT" Then Return
        Using cmd = NewCommand(ts, vars)
            Dim affected As Integer
            If Environment.GetEnvironmentVariable("SQLSTANDIN_TRACE") IsNot Nothing Then Console.Error.WriteLine(DateTime.Now.ToString("HH:mm:ss.fff ") & cmd.CommandText & " | " & String.Join(", ", cmd.Parameters.Cast(Of SqliteParameter).Select(Function(p) p.ParameterName & "=" & Left(TdsOut.ToStr(p.Value), 40))))
            Using r = cmd.ExecuteReader()
                If r.FieldCount > 0 Then SendResult(r)
                While r.NextResult() : End While
                affected = r.RecordsAffected
            End Using
            Dim cur = If(head = "INSERT", &HC3, If(head = "DELETE", &HC4, If(head = "UPDATE", &HC5, 0)))
            If cur <> 0 Then Out.Done(DoneTok, &H11, cur, Math.Max(affected, 0))
        End Using
    End Sub

    Private Function Scalar(ts As List(Of Tok), vars As Dictionary(Of String, Object)) As Object
        Using cmd = NewCommand(ts, vars)
            Return If(cmd.ExecuteScalar(), DBNull.Value)
        End Using
    End Function

    ' The statement translated for SQLite, with the variables that it uses bound.
    Private Function NewCommand(ts As List(Of Tok), vars As Dictionary(Of String, Object)) As SqliteCommand
        Dim used As New HashSet(Of String), usesSys = False
        Dim sql = TSql.Translate(ts, vars.Keys, used, usesSys)
        If usesSys Then RefreshSysDbs()
        Dim cmd = Db.CreateCommand()
        cmd.CommandText = sql
        For Each n In used
            cmd.Parameters.AddWithValue(n, If(vars(n), DBNull.Value))
        Next
        Return cmd
    End Function

    ' Buffers a result set, types its columns (declared types of base columns, values for expressions), sends it.
    Private Sub SendResult(r As SqliteDataReader)
        Dim n = r.FieldCount, rows As New List(Of Object())
        Dim schema = r.GetSchemaTable()
        If Not FmtOnly Then
            While r.Read()
                Dim v(n - 1) As Object
                r.GetValues(v)
                rows.Add(v)
            End While
        End If
        Dim tables As New Dictionary(Of String, Dictionary(Of String, Object()))(StringComparer.OrdinalIgnoreCase)
        Dim cols As New List(Of Col)
        For i = 0 To n - 1
            Dim c As New Col With {.Name = r.GetName(i)}
            Dim sr = schema.Rows(i), tb = TryCast(sr("BaseTableName"), String), bc = TryCast(sr("BaseColumnName"), String)
            Dim info As Object() = Nothing
            If Not String.IsNullOrEmpty(tb) AndAlso Not String.IsNullOrEmpty(bc) Then
                Dim sch = If(TryCast(sr("BaseSchemaName"), String), "main")
                If Not tables.ContainsKey(sch & "." & tb) Then tables(sch & "." & tb) = TableInfo(sch, tb)
                tables(sch & "." & tb).TryGetValue(bc, info)
            End If
            Dim ix = i
            If info IsNot Nothing AndAlso c.SetType(CStr(info(2))) Then
                Dim pk = CLng(info(5)) > 0
                c.Table = tb : c.BaseName = CStr(info(1)) : c.IsKey = pk
                c.Identity = pk AndAlso CStr(info(2)).Equals("INTEGER", StringComparison.OrdinalIgnoreCase)
                c.Nullable = CLng(info(3)) = 0 AndAlso Not pk
            Else
                c.Infer(rows.Select(Function(x) x(ix)))
                If Not System.Text.RegularExpressions.Regex.IsMatch(c.Name, "^[\p{L}_#@][\p{L}\p{N}_#@$ ]*$") Then c.Name = ""
            End If
            If rows.Any(Function(x) TypeOf x(ix) Is DBNull) Then c.Nullable = True
            If c.Size > 0 AndAlso (c.Kind = "nvarchar" OrElse c.Kind = "varbinary") Then
                Dim longest = rows.Select(Function(x) If(TypeOf x(ix) Is Byte(), DirectCast(x(ix), Byte()).Length, If(TypeOf x(ix) Is DBNull, 0, TdsOut.ToStr(x(ix)).Length))).DefaultIfEmpty(0).Max()
                If longest > c.Size Then c.Size = If(longest > If(c.Kind = "nvarchar", 4000, 8000), -1, If(c.Kind = "nvarchar", 4000, 8000))
            End If
            cols.Add(c)
        Next
        Dim o As New TdsOut    ' encoded apart, so a conversion error leaves no half result set
        o.ColMetadata(cols)
        If Browse Then o.BrowseInfo(cols)
        For Each row In rows
            o.Row(cols, row)
        Next
        Out.Bytes(o.Buf.ToArray())
        Out.Done(DoneTok, &H11, &HC1, rows.Count)
    End Sub

    ' Columns of a table: name -> {cid, name, type, notnull, default, pk}.
    Private Function TableInfo(schema As String, table As String) As Dictionary(Of String, Object())
        Dim d As New Dictionary(Of String, Object())(StringComparer.OrdinalIgnoreCase)
        Using cmd = Db.CreateCommand()
            cmd.CommandText = "PRAGMA """ & schema.Replace("""", "") & """.table_info(""" & table.Replace("""", "") & """)"
            Using r = cmd.ExecuteReader()
                While r.Read()
                    Dim v(5) As Object
                    r.GetValues(v)
                    d(CStr(v(1))) = v
                End While
            End Using
        End Using
        Return d
    End Function

    ' ---- stored procedures: kept as their CREATE text in the __procs table of the database ----

    Private Sub ProcSql(sql As String, name As String, src As String)
        Using cmd = Db.CreateCommand()
            cmd.CommandText = sql
            cmd.Parameters.AddWithValue("@n", name)
            If src IsNot Nothing Then cmd.Parameters.AddWithValue("@s", src)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Private Function ProcSource(name As String) As String
        Using cmd = Db.CreateCommand()
            cmd.CommandText = "SELECT src FROM __procs WHERE name = @n"
            cmd.Parameters.AddWithValue("@n", name)
            Return TryCast(cmd.ExecuteScalar(), String)
        End Using
    End Function

    Private Sub CallProc(fullName As String, args As Dictionary(Of String, Object), positional As List(Of Object))
        Dim k0 = 0, name = TSql.ObjName(TSql.Tokenize(fullName), k0)
        Dim src = ProcSource(name)
        If src Is Nothing Then Throw New SqlError(2812, "Could not find stored procedure '" & name & "'.")
        Dim ts = TSql.Tokenize(src)
        Dim i = ts.FindIndex(Function(x) x.Is("PROC", "PROCEDURE")) + 1
        TSql.ObjName(ts, i)
        Dim vars As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase), pos = 0
        While i < ts.Count AndAlso Not ts(i).Is("AS")
            If ts(i).Kind <> TK.Param Then i += 1 : Continue While
            Dim pname = ts(i).Text : i += 1
            If ts(i).Is("AS") Then i += 1
            Dim typ = ts(i).Text : i += 1
            If i < ts.Count AndAlso ts(i).IsOp("(") Then
                Dim e = TSql.Closing(ts, i)
                typ &= TSql.Join(ts.GetRange(i, e - i + 1)).Replace(" ", "") : i = e + 1
            End If
            Dim v As Object = DBNull.Value
            If i < ts.Count AndAlso ts(i).IsOp("=") Then
                Dim neg = ts(i + 1).IsOp("-")
                Dim lit = ts(i + 1 + If(neg, 1, 0))
                i += 2 + If(neg, 1, 0)
                If lit.Kind = TK.Str Then v = lit.Text.Substring(1, lit.Text.Length - 2).Replace("''", "'") Else If lit.Kind = TK.Num Then v = TdsOut.ToDouble(If(neg, "-", "") & lit.Text)
            End If
            If args.ContainsKey(pname) Then v = args(pname) Else If pos < positional.Count Then v = positional(pos)
            pos += 1
            vars(pname) = Coerce(v, typ)
        End While
        Dim saved = DoneTok
        DoneTok = &HFF
        Try
            RunList(New TSql.Parser(ts.Skip(i + 1).ToList()).ParseAll(), vars)
        Finally
            DoneTok = saved
        End Try
    End Sub

    ' Converts an argument to the declared parameter type, as SQL Server does on a call.
    Private Shared Function Coerce(v As Object, typ As String) As Object
        If TypeOf v Is DBNull OrElse v Is Nothing Then Return DBNull.Value
        Dim c As New Col
        If Not c.SetType(typ) Then Return v
        Try
            Select Case c.Kind
                Case "int", "bigint", "smallint", "tinyint", "bit"
                    If TypeOf v Is String AndAlso CStr(v).Trim() = "" Then Return 0L
                    Return TdsOut.ToLong(v)
                Case "float", "money", "decimal"
                    ' money and decimal are held as Double here, so a value such as 0.1 can lose
                    ' the exactness that SQL Server keeps for these types.
                    Return TdsOut.ToDouble(v)
                Case "datetime" : Return TdsOut.DateText(TdsOut.ToDate(v))
                Case "nvarchar" : Return Normalize(TdsOut.ToStr(v))
            End Select
        Catch ex As Exception When Not TypeOf ex Is SqlError
            Throw New SqlError(245, "Conversion failed when converting the value '" & TdsOut.ToStr(v) & "' to data type " & typ & ".")
        End Try
        Return v
    End Function

    ' EXEC name @p = value, ... | EXEC name value, ...
    Private Sub ExecStatement(ts As List(Of Tok), vars As Dictionary(Of String, Object))
        Dim i = 1
        ' In EXEC @r = name, the @r part is skipped and never set, while SQL Server stores the
        ' procedure's return status in it.
        If i + 1 < ts.Count AndAlso ts(i).Kind = TK.Param AndAlso ts(i + 1).IsOp("=") Then i += 2
        Dim start = i
        Dim name = TSql.ObjName(ts, i)
        Dim args As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase), pos As New List(Of Object)
        If i < ts.Count Then
            For Each a In TSql.SplitCommas(ts.Skip(i).ToList())
                ' OUTPUT is dropped and the argument is only passed in: the procedure runs on its
                ' own copies, so the caller's variable is not updated as it would be in SQL
                ' Server.
                If a.Count > 0 AndAlso a(a.Count - 1).Is("OUTPUT", "OUT") Then a.RemoveAt(a.Count - 1)
                If a.Count = 0 Then Continue For
                Dim named = a.Count > 2 AndAlso a(0).Kind = TK.Param AndAlso a(1).IsOp("=")
                Dim expr = If(named, a.Skip(2).ToList(), a)
                Dim v = Scalar(TSql.Tokenize("SELECT").Concat(expr).ToList(), vars)
                If named Then args(a(0).Text) = v Else pos.Add(v)
            Next
        End If
        If FmtOnly Then Return
        CallProc(name, args, pos)
    End Sub
End Class
