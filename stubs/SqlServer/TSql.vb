' Stand-in for Microsoft SQL Server: T-SQL tokenizer, statement splitter and translator to SQLite.
' Covers only the T-SQL that the program sends (see Program.vb for the list).
Imports System.Text
Imports System.Text.RegularExpressions

Public Enum TK
    Word    ' identifier or keyword, bare or [bracketed]
    Str     ' 'string literal' (an N prefix is dropped)
    Num
    Param   ' @name or @@name
    Op      ' operator or punctuation
End Enum

Public Class Tok
    Public Kind As TK
    Public Text As String       ' text to emit
    Public Name As String       ' upper-case name of a word, brackets removed
    Public Bracketed As Boolean
    Sub New(k As TK, t As String)
        Kind = k : Text = t : Name = t.ToUpperInvariant()
    End Sub
    Function [Is](ParamArray words As String()) As Boolean
        Return Kind = TK.Word AndAlso Not Bracketed AndAlso Array.IndexOf(words, Name) >= 0
    End Function
    Function IsOp(s As String) As Boolean
        Return Kind = TK.Op AndAlso Text = s
    End Function
    Public Overrides Function ToString() As String
        Return Text
    End Function
End Class

' A parsed statement: SIMPLE (Toks), IF (Toks = condition, Body = then [, else]) or BLOCK (Body).
Public Class Stmt
    Public Kind As String
    Public Toks As List(Of Tok)
    Public Body As New List(Of Stmt)
End Class

Public Class SqlError
    Inherits Exception
    Public Number As Integer
    Sub New(num As Integer, msg As String)
        MyBase.New(msg) : Number = num
    End Sub
End Class

Public Module TSql
    Private ReadOnly StmtWords As String() = {"SELECT", "INSERT", "UPDATE", "DELETE", "CREATE", "ALTER", "DROP", "USE", "SET", "IF", "ELSE",
        "BEGIN", "END", "EXEC", "EXECUTE", "DECLARE", "PRINT", "RETURN", "TRUNCATE", "COMMIT", "ROLLBACK", "WHILE"}
    Private ReadOnly TextTypes As String() = {"NVARCHAR", "VARCHAR", "NCHAR", "CHAR", "TEXT", "NTEXT", "SYSNAME"}

    Public Function Tokenize(sql As String) As List(Of Tok)
        Dim r As New List(Of Tok), i = 0, n = sql.Length
        While i < n
            Dim c = sql(i)
            If Char.IsWhiteSpace(c) Then i += 1 : Continue While
            If c = "-"c AndAlso i + 1 < n AndAlso sql(i + 1) = "-"c Then
                While i < n AndAlso sql(i) <> vbLf : i += 1 : End While
                Continue While
            End If
            If c = "/"c AndAlso i + 1 < n AndAlso sql(i + 1) = "*"c Then
                Dim e = sql.IndexOf("*/", i + 2, StringComparison.Ordinal)
                i = If(e < 0, n, e + 2) : Continue While
            End If
            Dim st = i
            If (c = "N"c OrElse c = "n"c) AndAlso i + 1 < n AndAlso sql(i + 1) = "'"c Then i += 1 : st = i : c = "'"c
            If c = "'"c Then
                i += 1
                While i < n
                    If sql(i) = "'"c Then
                        If i + 1 < n AndAlso sql(i + 1) = "'"c Then i += 2 Else Exit While
                    Else
                        i += 1
                    End If
                End While
                i = Math.Min(i + 1, n)
                r.Add(New Tok(TK.Str, sql.Substring(st, i - st)))
            ElseIf c = "["c OrElse c = """"c Then
                ' A doubled ]] inside brackets is not read as an escaped ], and double quotes
                ' always mark an identifier here; SQL Server unescapes ]] and, with
                ' QUOTED_IDENTIFIER OFF, reads double-quoted text as a string.
                Dim e = sql.IndexOf(If(c = "["c, "]"c, """"c), i + 1)
                If e < 0 Then e = n
                Dim inner = sql.Substring(i + 1, e - i - 1)
                r.Add(New Tok(TK.Word, "[" & inner & "]") With {.Bracketed = True, .Name = inner.ToUpperInvariant()})
                i = e + 1
            ElseIf Char.IsLetter(c) OrElse c = "_"c OrElse c = "#"c Then
                While i < n AndAlso (Char.IsLetterOrDigit(sql(i)) OrElse "_#$".IndexOf(sql(i)) >= 0) : i += 1 : End While
                r.Add(New Tok(TK.Word, sql.Substring(st, i - st)))
            ElseIf c = "@"c Then
                i += 1
                While i < n AndAlso (Char.IsLetterOrDigit(sql(i)) OrElse "_@#$".IndexOf(sql(i)) >= 0) : i += 1 : End While
                r.Add(New Tok(TK.Param, sql.Substring(st, i - st)))
            ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso i + 1 < n AndAlso Char.IsDigit(sql(i + 1))) Then
                While i < n AndAlso (Char.IsLetterOrDigit(sql(i)) OrElse sql(i) = "."c) : i += 1 : End While
                r.Add(New Tok(TK.Num, sql.Substring(st, i - st)))
            Else
                Dim two = If(i + 1 < n, sql.Substring(i, 2), "")
                If two = "<>" OrElse two = "<=" OrElse two = ">=" OrElse two = "!=" OrElse two = "!<" OrElse two = "!>" OrElse two = "||" Then
                    r.Add(New Tok(TK.Op, two)) : i += 2
                Else
                    r.Add(New Tok(TK.Op, c.ToString())) : i += 1
                End If
            End If
        End While
        Return r
    End Function

    ' Splits a request into statements; GO lines separate batches.
    Public Function Parse(sql As String) As List(Of Stmt)
        Dim all As New List(Of Stmt)
        ' GO lines are split off here and every batch lands in one statement list; SQL Server
        ' itself gets GO only from client tools and rejects it inside a command text.
        For Each part In Regex.Split(sql, "^\s*GO\s*;?\s*$", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
            all.AddRange(New Parser(Tokenize(part)).ParseAll())
        Next
        Return all
    End Function

    Public Class Parser
        Private ReadOnly t As List(Of Tok)
        Private p As Integer
        Sub New(toks As List(Of Tok))
            t = toks
        End Sub

        Function ParseAll() As List(Of Stmt)
            Dim r As New List(Of Stmt)
            While SkipSemis()
                r.Add(ParseOne())
            End While
            Return r
        End Function

        Private Function SkipSemis() As Boolean
            While p < t.Count AndAlso t(p).IsOp(";") : p += 1 : End While
            Return p < t.Count
        End Function

        Private Function ParseOne() As Stmt
            Dim k = t(p)
            If k.Is("IF") Then
                p += 1
                Dim s As New Stmt With {.Kind = "IF", .Toks = Scan(Nothing)}
                If SkipSemis() Then s.Body.Add(ParseOne())
                If SkipSemis() AndAlso t(p).Is("ELSE") Then p += 1 : SkipSemis() : s.Body.Add(ParseOne())
                Return s
            End If
            ' A stray ELSE is consumed and replaced by a PRINT with no argument, where SQL Server
            ' raises a syntax error.
            If k.Is("ELSE") Then p += 1 : Return New Stmt With {.Kind = "SIMPLE", .Toks = New List(Of Tok) From {New Tok(TK.Word, "PRINT")}}
            If k.Is("BEGIN") AndAlso Not (p + 1 < t.Count AndAlso t(p + 1).Is("TRAN", "TRANSACTION")) Then
                p += 1
                Dim b As New Stmt With {.Kind = "BLOCK"}
                While SkipSemis() AndAlso Not t(p).Is("END")
                    b.Body.Add(ParseOne())
                End While
                ' An unclosed BEGIN simply runs to the end of the tokens without an error, unlike
                ' SQL Server, which rejects the batch.
                p += 1
                Return b
            End If
            If k.Is("CREATE", "ALTER") Then
                Dim j = p + 1
                If j + 1 < t.Count AndAlso t(j).Is("OR") Then j += 2
                If j < t.Count AndAlso t(j).Is("PROC", "PROCEDURE", "FUNCTION", "TRIGGER") Then
                    Dim rest = t.GetRange(p, t.Count - p)
                    p = t.Count
                    Return New Stmt With {.Kind = "SIMPLE", .Toks = rest}
                End If
            End If
            Return New Stmt With {.Kind = "SIMPLE", .Toks = Scan(k)}
        End Function

        ' Collects tokens up to the start of the next statement (head Nothing = an IF condition).
        Private Function Scan(head As Tok) As List(Of Tok)
            Dim r As New List(Of Tok), depth = 0, caseDepth = 0, seenSet = False, seenBody = False
            Dim h = If(head Is Nothing, "", head.Name)
            Dim isView = h = "CREATE" AndAlso p + 1 < t.Count AndAlso t(p + 1).Is("VIEW")
            If head IsNot Nothing Then r.Add(t(p)) : p += 1
            While p < t.Count
                Dim k = t(p)
                If k.IsOp("(") Then depth += 1
                If k.IsOp(")") Then depth -= 1
                If depth <= 0 Then
                    If k.IsOp(";") Then Exit While
                    If k.Is("CASE") Then caseDepth += 1
                    If k.Is("END") AndAlso caseDepth > 0 Then
                        caseDepth -= 1
                    ElseIf k.Is("ELSE") AndAlso caseDepth > 0 Then
                    ElseIf k.Is(StmtWords) AndAlso Not isView Then
                        Dim prev = If(r.Count > 0, r(r.Count - 1), Nothing)
                        Dim go = True
                        If k.Is("SELECT") AndAlso prev IsNot Nothing AndAlso prev.Is("UNION", "ALL", "EXCEPT", "INTERSECT") Then go = False
                        If k.Is("SELECT") AndAlso (h = "INSERT" OrElse h = "WITH") AndAlso Not seenBody Then go = False : seenBody = True
                        If k.Is("SET") AndAlso h = "UPDATE" AndAlso Not seenSet Then go = False : seenSet = True
                        If k.Is("SET", "DROP") AndAlso h = "ALTER" Then go = False
                        If k.Is("IF") AndAlso h = "DROP" AndAlso r.Count = 2 Then go = False
                        If go Then Exit While
                    End If
                    If k.Is("VALUES") Then seenBody = True
                End If
                r.Add(k) : p += 1
            End While
            Return r
        End Function
    End Class

    ' Index of the ")" that closes the "(" at index i.
    Public Function Closing(a As List(Of Tok), i As Integer) As Integer
        Dim d = 0
        For j = i To a.Count - 1
            If a(j).IsOp("(") Then d += 1
            If a(j).IsOp(")") Then d -= 1 : If d = 0 Then Return j
        Next
        Return a.Count - 1
    End Function

    Public Function Join(a As IEnumerable(Of Tok)) As String
        Return String.Join(" ", a.Select(Function(x) x.Text))
    End Function

    Public Function IsTextType(name As String) As Boolean
        Return Array.IndexOf(TextTypes, name) >= 0
    End Function

    Public Function Bare(k As Tok) As String
        Return If(k.Bracketed, k.Text.Substring(1, k.Text.Length - 2), k.Text)
    End Function

    ' Name of an object: the last part of [db].[dbo].[name]; i moves past it.
    Public Function ObjName(a As List(Of Tok), ByRef i As Integer) As String
        Dim name = ""
        While i < a.Count
            If a(i).Kind = TK.Word Then
                name = Bare(a(i)) : i += 1
                If i >= a.Count OrElse Not a(i).IsOp(".") Then Exit While
            ElseIf a(i).IsOp(".") Then
                i += 1
            Else
                Exit While
            End If
        End While
        Return name
    End Function

    ''' Translates one T-SQL statement (or expression) to SQLite; names maps @parameters to their bound spelling.
    Public Function Translate(src As List(Of Tok), names As ICollection(Of String), used As HashSet(Of String), ByRef usesSys As Boolean) As String
        Return Join(TranslateToks(src, names, used, usesSys))
    End Function

    Public Function TranslateToks(src As List(Of Tok), names As ICollection(Of String), used As HashSet(Of String), ByRef usesSys As Boolean) As List(Of Tok)
        Dim a As New List(Of Tok)(src)
        Dim i = 0
        While i < a.Count
            Dim k = a(i)
            Dim nx = If(i + 1 < a.Count, a(i + 1), Nothing)
            If k.Kind = TK.Word AndAlso (k.Name = "MASTER" OrElse k.Name = "SYS") AndAlso nx IsNot Nothing AndAlso nx.IsOp(".") Then
                Dim j = i + 1
                While j < a.Count AndAlso (a(j).IsOp(".") OrElse (a(j).Kind = TK.Word AndAlso a(j).Name = "DBO")) : j += 1 : End While
                If j < a.Count AndAlso a(j).Kind = TK.Word AndAlso (a(j).Name = "SYSDATABASES" OrElse a(j).Name = "DATABASES") Then
                    a.RemoveRange(i, j - i + 1) : a.Insert(i, New Tok(TK.Word, "sysdbs")) : usesSys = True
                End If
            ElseIf k.Kind = TK.Word AndAlso k.Name = "SYSDATABASES" Then
                a(i) = New Tok(TK.Word, "sysdbs") : usesSys = True
            ElseIf k.Kind = TK.Word AndAlso k.Name = "DBO" AndAlso nx IsNot Nothing AndAlso nx.IsOp(".") Then
                a.RemoveRange(i, 2) : Continue While
            ElseIf k.Kind = TK.Word AndAlso Not k.Bracketed AndAlso nx IsNot Nothing AndAlso nx.IsOp("(") Then
                Select Case k.Name
                    Case "ISNULL" : a(i) = New Tok(TK.Word, "ifnull")
                    Case "LEN" : a(i) = New Tok(TK.Word, "length")
                    Case "SUBSTRING" : a(i) = New Tok(TK.Word, "substr")
                    Case "SCOPE_IDENTITY" : a(i) = New Tok(TK.Word, "last_insert_rowid")
                    Case "GETDATE"
                        a.RemoveRange(i, 3)
                        a.InsertRange(i, Tokenize("strftime('%Y-%m-%d %H:%M:%f','now','localtime')"))
                    Case "DATEADD"
                        If i + 2 < a.Count AndAlso a(i + 2).Kind = TK.Word Then a(i + 2) = New Tok(TK.Str, "'" & a(i + 2).Text.ToLowerInvariant() & "'")
                    Case "CONVERT"
                        ' CONVERT(type, expr[, style]) -> CAST(expr AS type)
                        Dim e = Closing(a, i + 1), c1 = -1, c2 = -1, d = 0
                        For j = i + 2 To e - 1
                            If a(j).IsOp("(") Then d += 1
                            If a(j).IsOp(")") Then d -= 1
                            If d = 0 AndAlso a(j).IsOp(",") Then
                                If c1 < 0 Then c1 = j Else If c2 < 0 Then c2 = j
                            End If
                        Next
                        If c1 > 0 Then
                            Dim typ = a.GetRange(i + 2, c1 - i - 2)
                            Dim expr = a.GetRange(c1 + 1, If(c2 > 0, c2, e) - c1 - 1)
                            a.RemoveRange(i, e - i + 1)
                            Dim nw As New List(Of Tok) From {New Tok(TK.Word, "CAST"), New Tok(TK.Op, "(")}
                            nw.AddRange(expr) : nw.Add(New Tok(TK.Word, "AS")) : nw.AddRange(typ) : nw.Add(New Tok(TK.Op, ")"))
                            a.InsertRange(i, nw)
                        End If
                End Select
                If i + 3 < a.Count AndAlso a(i + 2).Is("MAX") AndAlso a(i + 3).IsOp(")") AndAlso (IsTextType(k.Name) OrElse k.Name.EndsWith("BINARY")) Then
                    a(i + 2) = New Tok(TK.Num, "2147483647")
                End If
            ElseIf k.Kind = TK.Str AndAlso (k.Name = "'TRUE'" OrElse k.Name = "'FALSE'") Then
                ' Any 'TRUE' or 'FALSE' literal becomes 1 or 0 wherever it stands, so SELECT
                ' 'TRUE' yields a number here; SQL Server converts these strings only where a bit
                ' value is expected.
                a(i) = New Tok(TK.Num, If(k.Name = "'TRUE'", "1", "0"))
            ElseIf k.Kind = TK.Param Then
                If k.Name = "@@IDENTITY" Then
                    a(i) = New Tok(TK.Word, "last_insert_rowid()")
                ElseIf k.Name = "@@ROWCOUNT" Then
                    a(i) = New Tok(TK.Word, "changes()")
                Else
                    Dim canon = names.FirstOrDefault(Function(x) String.Equals(x, k.Text, StringComparison.OrdinalIgnoreCase))
                    If canon Is Nothing Then Throw New SqlError(137, "Must declare the scalar variable """ & k.Text & """.")
                    a(i) = New Tok(TK.Param, canon) : used.Add(canon)
                End If
            End If
            i += 1
        End While
        FixTop(a)
        FixConcat(a)
        Return a
    End Function

    ' SELECT [DISTINCT] TOP n ... -> SELECT [DISTINCT] ... LIMIT n (at the end of that SELECT's parentheses).
    Private Sub FixTop(a As List(Of Tok))
        For i = a.Count - 1 To 1 Step -1
            If Not (a(i).Is("TOP") AndAlso a(i - 1).Is("SELECT", "DISTINCT", "ALL")) Then Continue For
            Dim nTok = a.GetRange(i + 1, If(a(i + 1).IsOp("("), Closing(a, i + 1) - i, 1))
            a.RemoveRange(i, nTok.Count + 1)
            Dim d = 0, e = i
            While e < a.Count
                If a(e).IsOp("(") Then d += 1
                If a(e).IsOp(")") Then d -= 1 : If d < 0 Then Exit While
                If d = 0 AndAlso a(e).IsOp(";") Then Exit While
                e += 1
            End While
            a.Insert(e, New Tok(TK.Word, "LIMIT"))
            a.InsertRange(e + 1, nTok)
        Next
    End Sub

    ' SQL Server's + joins strings: it becomes || when an operand is a string literal, a CAST to a text type,
    ' or when an earlier + of the same expression did.
    Private Sub FixConcat(a As List(Of Tok))
        Dim chain As New Stack(Of Boolean)
        chain.Push(False)
        For i = 0 To a.Count - 1
            Dim k = a(i)
            If k.IsOp("(") Then chain.Push(False) : Continue For
            If k.IsOp(")") Then
                If chain.Count > 1 Then chain.Pop()
                Continue For
            End If
            If k.IsOp(",") OrElse k.IsOp("=") OrElse k.IsOp("<") OrElse k.IsOp(">") OrElse k.IsOp("<>") OrElse k.IsOp("<=") OrElse k.IsOp(">=") OrElse k.IsOp("!=") OrElse
               k.Is("AND", "OR", "WHEN", "THEN", "ELSE", "END", "FROM", "WHERE", "AS", "SELECT", "ON", "BETWEEN", "LIKE", "IN", "IS", "BY", "SET", "VALUES", "NOT") Then
                chain.Pop() : chain.Push(False) : Continue For
            End If
            If Not k.IsOp("+") OrElse i = 0 OrElse i = a.Count - 1 Then Continue For
            Dim isStr = chain.Peek() OrElse TextLiteral(a(i - 1)) OrElse TextLiteral(a(i + 1))
            If Not isStr AndAlso a(i - 1).IsOp(")") Then
                Dim d = 0, j = i - 1
                While j > 0
                    If a(j).IsOp(")") Then d += 1
                    If a(j).IsOp("(") Then d -= 1 : If d = 0 Then Exit While
                    j -= 1
                End While
                isStr = j > 0 AndAlso TextCast(a, j - 1)
            End If
            If Not isStr Then isStr = TextCast(a, i + 1)
            If isStr Then a(i) = New Tok(TK.Op, "||") : chain.Pop() : chain.Push(True)
        Next
    End Sub

    ' A string literal that SQL Server would not read as a number next to a numeric operand.
    Private Function TextLiteral(k As Tok) As Boolean
        Return k.Kind = TK.Str AndAlso Not Double.TryParse(k.Text.Trim("'"c), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, Nothing)
    End Function

    Private Function TextCast(a As List(Of Tok), i As Integer) As Boolean
        If i >= a.Count OrElse Not a(i).Is("CAST") OrElse i + 1 >= a.Count Then Return False
        Dim e = Closing(a, i + 1), d = 0
        For j = i + 1 To e
            If a(j).IsOp("(") Then d += 1
            If a(j).IsOp(")") Then d -= 1
            If d = 1 AndAlso a(j).Is("AS") AndAlso j + 1 <= e Then Return IsTextType(a(j + 1).Name)
        Next
        Return False
    End Function

    ' CREATE TABLE / ALTER TABLE ADD column definition: SQL Server types and options -> SQLite.
    ' An IDENTITY column becomes INTEGER PRIMARY KEY AUTOINCREMENT (then other PRIMARY KEYs become UNIQUE).
    Public Function ColumnDef(item As List(Of Tok), hasIdentity As Boolean) As String
        Dim a As New List(Of Tok)(item)
        If a.Count = 0 Then Return ""
        If a(0).Is("CONSTRAINT", "PRIMARY", "UNIQUE", "FOREIGN", "CHECK", "INDEX") Then
            For i = 0 To a.Count - 2
                If hasIdentity AndAlso a(i).Is("PRIMARY") AndAlso a(i + 1).Is("KEY") Then a(i) = New Tok(TK.Word, "UNIQUE") : a.RemoveAt(i + 1) : Exit For
            Next
            Return Join(a)
        End If
        Dim r As New List(Of Tok) From {a(0)}
        Dim typ As New List(Of Tok), i2 = 1
        If i2 < a.Count AndAlso a(i2).Kind = TK.Word AndAlso Not a(i2).Is("NOT", "NULL", "DEFAULT", "IDENTITY", "PRIMARY", "CONSTRAINT", "COLLATE", "UNIQUE") Then
            Dim tn = a(i2).Name
            typ.Add(New Tok(TK.Word, If(tn = "INTEGER", "int", Bare(a(i2))))) : i2 += 1
            If i2 < a.Count AndAlso a(i2).IsOp("(") Then
                Dim e = Closing(a, i2)
                For j = i2 To e
                    typ.Add(If(a(j).Is("MAX"), New Tok(TK.Num, "2147483647"), a(j)))
                Next
                i2 = e + 1
            End If
        End If
        Dim rest = a.GetRange(i2, a.Count - i2)
        Dim ident = rest.FindIndex(Function(x) x.Is("IDENTITY"))
        If ident >= 0 Then
            Dim cnt = If(ident + 1 < rest.Count AndAlso rest(ident + 1).IsOp("("), Closing(rest, ident + 1) - ident + 1, 1)
            rest.RemoveRange(ident, cnt)
            typ = Tokenize("INTEGER PRIMARY KEY AUTOINCREMENT")
        End If
        For i = rest.Count - 2 To 0 Step -1
            If rest(i).Is("PRIMARY") AndAlso rest(i + 1).Is("KEY") Then
                If ident >= 0 Then rest.RemoveRange(i, 2) Else If hasIdentity Then rest(i) = New Tok(TK.Word, "UNIQUE") : rest.RemoveAt(i + 1)
            ElseIf rest(i).Is("COLLATE") Then
                rest.RemoveRange(i, 2)
            End If
        Next
        r.AddRange(typ)
        If typ.Count > 0 AndAlso IsTextType(typ(0).Name) Then r.AddRange(Tokenize("COLLATE NOCASE"))
        r.AddRange(rest)
        Return Join(r)
    End Function

    ' Removes index/storage options SQLite does not know: CLUSTERED, ON [PRIMARY], WITH (PAD_INDEX = ...).
    Public Function StripStorage(src As List(Of Tok)) As List(Of Tok)
        Dim a As New List(Of Tok)(src)
        For i = a.Count - 1 To 0 Step -1
            If i >= a.Count Then Continue For
            If a(i).Is("CLUSTERED", "NONCLUSTERED", "ASC") AndAlso Not a(i).Bracketed Then
                a.RemoveAt(i)
            ElseIf (a(i).Is("ON", "TEXTIMAGE_ON")) AndAlso i + 1 < a.Count AndAlso a(i + 1).Name = "PRIMARY" AndAlso a(i + 1).Bracketed Then
                a.RemoveRange(i, 2)
            ElseIf a(i).Is("WITH") AndAlso i + 1 < a.Count AndAlso a(i + 1).IsOp("(") Then
                a.RemoveRange(i, Closing(a, i + 1) - i + 1)
            End If
        Next
        Return a
    End Function

    ' Splits tokens at commas of depth 0.
    Public Function SplitCommas(a As List(Of Tok)) As List(Of List(Of Tok))
        Dim r As New List(Of List(Of Tok)) From {New List(Of Tok)}, d = 0
        For Each k In a
            If k.IsOp("(") Then d += 1
            If k.IsOp(")") Then d -= 1
            If d = 0 AndAlso k.IsOp(",") Then r.Add(New List(Of Tok)) Else r(r.Count - 1).Add(k)
        Next
        Return r
    End Function
End Module
