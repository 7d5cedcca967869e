' Stand-in for Microsoft SQL Server: rewrites T-SQL statements into SQLite.
' Each rule is one small function over the token list; Rewrite runs them in order.
Imports System.Globalization
Imports System.Text.RegularExpressions

Public Module TSqlRewriter

    Private ReadOnly Hints As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "NOLOCK", "READUNCOMMITTED", "READCOMMITTED", "ROWLOCK", "UPDLOCK", "HOLDLOCK", "NOWAIT", "READPAST",
        "TABLOCK", "TABLOCKX", "XLOCK", "PAGLOCK", "INDEX", "SERIALIZABLE", "REPEATABLEREAD", "FORCESEEK",
        "NOEXPAND", "READCOMMITTEDLOCK", "SNAPSHOT", "FORCESCAN"}

    ''' <summary>Words that end a term of an arithmetic chain.</summary>
    Private ReadOnly NotPrimary As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "SELECT", "FROM", "WHERE", "AND", "OR", "NOT", "AS", "ON", "JOIN", "INNER", "LEFT", "RIGHT", "OUTER",
        "CROSS", "FULL", "GROUP", "ORDER", "BY", "HAVING", "UNION", "ALL", "DISTINCT", "TOP", "WHEN", "THEN",
        "ELSE", "END", "IS", "IN", "LIKE", "BETWEEN", "EXISTS", "INTO", "VALUES", "SET", "UPDATE", "DELETE",
        "INSERT", "LIMIT", "ASC", "DESC", "ESCAPE", "COLLATE", "OVER", "EXCEPT", "INTERSECT", "DEFAULT", "USING",
        "GLOB", "REGEXP", "MATCH", "OFFSET", "NULLS", "FIRST", "LAST", "APPLY", "PIVOT", "WITH", "PERCENT", "TIES"}

    Private ReadOnly DayFirst As New Regex("^(\d{1,2})\.(\d{1,2})\.(\d{4})(?:\s+(\d{1,2}):(\d{2})(?::(\d{2})(?:\.(\d{1,7}))?)?)?$", RegexOptions.Compiled)
    Private ReadOnly IsoDate As New Regex("^(\d{4})-(\d{2})-(\d{2})(?:[ T](\d{1,2}):(\d{2})(?::(\d{2})(?:\.(\d{1,7}))?)?)?$", RegexOptions.Compiled)

    ''' <summary>Full rewrite of an expression-bearing statement.</summary>
    Public Function Rewrite(src As List(Of Tok)) As List(Of Tok)
        Dim t As New List(Of Tok)(src)
        t = DropSchemaPrefixes(t)
        t = SystemViews(t)
        t = DateLiterals(t)
        t = GlobalVariables(t)
        t = TableHints(t)
        t = DropOptionClause(t)
        t = TopToLimit(t)
        t = Functions(t)
        t = ArithmeticChains(t, 0, t.Count)
        Return t
    End Function

    ' ---- rule: dbo. / db.dbo. / db..x prefixes --------------------------------------------------
    Public Function DropSchemaPrefixes(t As List(Of Tok)) As List(Of Tok)
        Dim r As New List(Of Tok)
        Dim i = 0
        While i < t.Count
            ' db . dbo . name   or   db . . name
            If t(i).IsName() AndAlso i + 3 < t.Count AndAlso t(i + 1).IsOp(".") AndAlso t(i + 2).IsOp(".") AndAlso t(i + 3).IsName() Then
                i += 3
                Continue While
            End If
            If t(i).IsName() AndAlso i + 4 < t.Count AndAlso t(i + 1).IsOp(".") AndAlso IsDbo(t(i + 2)) AndAlso t(i + 3).IsOp(".") AndAlso t(i + 4).IsName() Then
                i += 4
                Continue While
            End If
            If IsDbo(t(i)) AndAlso i + 2 < t.Count AndAlso t(i + 1).IsOp(".") AndAlso t(i + 2).IsName() AndAlso Not (i > 0 AndAlso t(i - 1).IsOp(".")) Then
                i += 2
                Continue While
            End If
            r.Add(t(i))
            i += 1
        End While
        Return r
    End Function

    Private Function IsDbo(k As Tok) As Boolean
        Return k.IsName() AndAlso String.Equals(k.Text, "dbo", StringComparison.OrdinalIgnoreCase)
    End Function

    ' ---- rule: INFORMATION_SCHEMA.X, sys.X -> views of the catalogue ------------------------------
    Public Function SystemViews(t As List(Of Tok)) As List(Of Tok)
        Dim r As New List(Of Tok)
        Dim i = 0
        While i < t.Count
            If t(i).IsName() AndAlso i + 2 < t.Count AndAlso t(i + 1).IsOp(".") AndAlso t(i + 2).IsName() AndAlso
               (String.Equals(t(i).Text, "INFORMATION_SCHEMA", StringComparison.OrdinalIgnoreCase) OrElse String.Equals(t(i).Text, "sys", StringComparison.OrdinalIgnoreCase)) Then
                r.Add(New Tok(TokKind.QIdent, t(i).Text.ToUpperInvariant() & "_" & t(i + 2).Text.ToUpperInvariant()))
                i += 3
                Continue While
            End If
            r.Add(t(i))
            i += 1
        End While
        Return r
    End Function

    ' ---- rule: day-first and ISO date literals -> 'yyyy-MM-dd HH:mm:ss' ---------------------------
    Public Function DateLiterals(t As List(Of Tok)) As List(Of Tok)
        For i = 0 To t.Count - 1
            If t(i).Kind = TokKind.Str Then
                ' Every string literal that parses as a date is rewritten wherever it stands, so
                ' SELECT '1.2.2020' gives '2020-02-01 00:00:00' here, where SQL Server returns the
                ' text unchanged. The day-first reading also ignores SET DATEFORMAT, which SQL
                ' Server applies when it converts such text.
                Dim d = ParseDateLiteral(t(i).Text)
                If d.HasValue Then t(i) = New Tok(TokKind.Str, FormatDate(d.Value))
            End If
        Next
        Return t
    End Function

    Public Function ParseDateLiteral(s As String) As DateTime?
        If s Is Nothing OrElse s.Length < 8 OrElse s.Length > 30 Then Return Nothing
        Dim m = DayFirst.Match(s.Trim())
        Dim yy, mo, dd As Integer
        If m.Success Then
            dd = CInt(m.Groups(1).Value) : mo = CInt(m.Groups(2).Value) : yy = CInt(m.Groups(3).Value)
        Else
            m = IsoDate.Match(s.Trim())
            If Not m.Success Then Return Nothing
            yy = CInt(m.Groups(1).Value) : mo = CInt(m.Groups(2).Value) : dd = CInt(m.Groups(3).Value)
        End If
        If mo < 1 OrElse mo > 12 OrElse dd < 1 OrElse dd > DateTime.DaysInMonth(Math.Max(1, Math.Min(9999, yy)), mo) Then Return Nothing
        Dim hh = 0, mi = 0, ss = 0, ms = 0
        If m.Groups(4).Success Then hh = CInt(m.Groups(4).Value)
        If m.Groups(5).Success Then mi = CInt(m.Groups(5).Value)
        If m.Groups(6).Success Then ss = CInt(m.Groups(6).Value)
        If m.Groups(7).Success Then ms = CInt((m.Groups(7).Value & "000").Substring(0, 3))
        If hh > 23 OrElse mi > 59 OrElse ss > 59 Then Return Nothing
        Return New DateTime(yy, mo, dd, hh, mi, ss, ms)
    End Function

    ''' <summary>The one text form dates are stored in.</summary>
    Public Function FormatDate(d As DateTime) As String
        If d.Millisecond <> 0 Then Return d.ToString("yyyy-MM-dd HH:mm:ss.fff", CultureInfo.InvariantCulture)
        Return d.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
    End Function

    ' ---- rule: @@IDENTITY, @@ROWCOUNT … ------------------------------------------------------------
    Public Function GlobalVariables(t As List(Of Tok)) As List(Of Tok)
        Dim r As New List(Of Tok)
        For Each k In t
            If k.Kind = TokKind.Var AndAlso k.Text.StartsWith("@@") Then
                Select Case k.Text.ToUpperInvariant()
                    Case "@@IDENTITY"
                        r.AddRange(Tokenize("last_insert_rowid()"))
                    Case "@@ROWCOUNT"
                        r.AddRange(Tokenize("tsql_rowcount()"))
                    ' @@ERROR is always 0 here, whereas SQL Server gives the error number of the
                    ' previous statement when that statement failed.
                    Case "@@ERROR"
                        r.Add(New Tok(TokKind.Num, "0"))
                    Case "@@TRANCOUNT"
                        r.AddRange(Tokenize("tsql_trancount()"))
                    Case "@@SPID"
                        r.AddRange(Tokenize("tsql_spid()"))
                    ' @@VERSION and @@SERVERNAME are fixed strings here, not the running server's
                    ' version text and instance name.
                    Case "@@VERSION"
                        r.Add(New Tok(TokKind.Str, "Microsoft SQL Server 2012 (stand-in on SQLite)"))
                    Case "@@SERVERNAME"
                        r.Add(New Tok(TokKind.Str, "localhost"))
                    ' @@FETCH_STATUS is always -1 here, while SQL Server reports 0 after a FETCH
                    ' that returned a row.
                    Case "@@FETCH_STATUS"
                        r.Add(New Tok(TokKind.Num, "-1"))
                    ' Any other @@ name becomes NULL here. SQL Server instead gives that
                    ' variable's value, or a syntax error if the name is unknown.
                    Case Else
                        r.Add(New Tok(TokKind.Ident, "NULL"))
                End Select
            Else
                r.Add(k)
            End If
        Next
        Return r
    End Function

    ' ---- rule: WITH (NOLOCK …) and (NOLOCK) table hints ------------------------------------------
    Public Function TableHints(t As List(Of Tok)) As List(Of Tok)
        Dim r As New List(Of Tok)
        Dim i = 0
        While i < t.Count
            ' Table hints are removed, so none of their locking, isolation or index-choice effects
            ' take place, unlike in SQL Server.
            If t(i).IsWord("WITH") AndAlso i + 2 < t.Count AndAlso t(i + 1).IsOp("(") AndAlso t(i + 2).Kind = TokKind.Ident AndAlso Hints.Contains(t(i + 2).Text) Then
                i = MatchParen(t, i + 1) + 1
                Continue While
            End If
            If t(i).IsOp("(") AndAlso i + 2 < t.Count AndAlso t(i + 1).Kind = TokKind.Ident AndAlso Hints.Contains(t(i + 1).Text) AndAlso Not t(i + 1).IsWord("INDEX") AndAlso
               (t(i + 2).IsOp(")") OrElse t(i + 2).IsOp(",")) AndAlso i > 0 AndAlso t(i - 1).IsName() Then
                i = MatchParen(t, i) + 1
                Continue While
            End If
            r.Add(t(i))
            i += 1
        End While
        Return r
    End Function

    ' ---- rule: OPTION (…) at the end --------------------------------------------------------------
    Public Function DropOptionClause(t As List(Of Tok)) As List(Of Tok)
        For i = 0 To t.Count - 2
            ' OPTION query hints are discarded, and only when the clause ends the statement. SQL
            ' Server applies them to the query plan.
            If t(i).IsWord("OPTION") AndAlso t(i + 1).IsOp("(") Then
                Dim e = MatchParen(t, i + 1)
                If e = t.Count - 1 Then Return t.GetRange(0, i)
            End If
        Next
        Return t
    End Function

    ' ---- rule: SELECT TOP n / TOP (n) / TOP n PERCENT -> LIMIT -------------------------------------
    Public Function TopToLimit(t As List(Of Tok)) As List(Of Tok)
        Dim i = 0
        While i < t.Count
            If t(i).IsWord("TOP") AndAlso i > 0 AndAlso (t(i - 1).IsWord("SELECT") OrElse t(i - 1).IsWord("DISTINCT") OrElse t(i - 1).IsWord("ALL") OrElse t(i - 1).IsWord("UPDATE") OrElse t(i - 1).IsWord("DELETE")) Then
                Dim limitToks As New List(Of Tok)
                Dim j = i + 1
                If j < t.Count AndAlso t(j).IsOp("(") Then
                    Dim e = MatchParen(t, j)
                    limitToks.AddRange(t.GetRange(j, e - j + 1))
                    j = e + 1
                ElseIf j < t.Count Then
                    limitToks.Add(t(j))
                    j += 1
                End If
                Dim percent = False
                If j < t.Count AndAlso t(j).IsWord("PERCENT") Then
                    percent = True
                    j += 1
                End If
                ' WITH TIES is dropped, so rows that tie with the last row are not added as SQL
                ' Server would add them.
                If j + 1 < t.Count AndAlso t(j).IsWord("WITH") AndAlso t(j + 1).IsWord("TIES") Then j += 2
                Dim isSelect = Not (t(i - 1).IsWord("UPDATE") OrElse t(i - 1).IsWord("DELETE"))
                t.RemoveRange(i, j - i)
                ' No LIMIT is added after UPDATE TOP, DELETE TOP or TOP n PERCENT. Every matching
                ' row is therefore affected or returned here, while SQL Server stops at n rows or
                ' n percent.
                If isSelect AndAlso Not percent Then
                    ' end of this SELECT: closing paren of the enclosing group, UNION at the same depth, or the end
                    Dim d = 0
                    Dim k = i
                    While k < t.Count
                        If t(k).IsOp("(") Then d += 1
                        If t(k).IsOp(")") Then
                            If d = 0 Then Exit While
                            d -= 1
                        End If
                        If d = 0 AndAlso (t(k).IsWord("UNION") OrElse t(k).IsWord("EXCEPT") OrElse t(k).IsWord("INTERSECT")) Then Exit While
                        k += 1
                    End While
                    Dim ins As New List(Of Tok) From {New Tok(TokKind.Ident, "LIMIT")}
                    ins.AddRange(limitToks)
                    t.InsertRange(k, ins)
                End If
                ' TOP n PERCENT: SQLite has no percentage limit; 100 PERCENT (the form used) means all rows
                Continue While
            End If
            i += 1
        End While
        Return t
    End Function

    ' ---- rule: T-SQL functions -> SQLite functions -----------------------------------------------
    Private ReadOnly Renames As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
        {"ISNULL", "ifnull"}, {"LEN", "tsql_len"}, {"SUBSTRING", "substr"}, {"DATALENGTH", "tsql_datalength"},
        {"LEFT", "tsql_left"}, {"RIGHT", "tsql_right"}, {"COUNT_BIG", "count"}, {"GETUTCDATE", "getutcdate"},
        {"SYSDATETIME", "getdate"}, {"CEILING", "tsql_ceiling"}, {"FLOOR", "tsql_floor"}, {"POWER", "tsql_power"},
        {"SQUARE", "tsql_square"}, {"SQRT", "tsql_sqrt"}, {"ROUND", "tsql_round"}, {"STR", "tsql_str"},
        {"REPLICATE", "tsql_replicate"}, {"SPACE", "tsql_space"}, {"STUFF", "tsql_stuff"}, {"REVERSE", "tsql_reverse"},
        {"ISNUMERIC", "tsql_isnumeric"}, {"ISDATE", "tsql_isdate"}, {"EOMONTH", "tsql_eomonth"}, {"REPLACE", "tsql_replace"},
        {"PATINDEX", "tsql_patindex"}, {"CHAR", "char"}, {"NCHAR", "char"}, {"ASCII", "unicode"}, {"UNICODE", "unicode"},
        {"SCOPE_IDENTITY", "last_insert_rowid"}, {"IDENT_CURRENT", "tsql_ident_current"}, {"FORMAT", "tsql_format"},
        {"DB_NAME", "tsql_db_name"}, {"SUSER_SNAME", "tsql_user_name"}, {"USER_NAME", "tsql_user_name"}, {"SYSTEM_USER", "tsql_user_name"},
        {"HOST_NAME", "tsql_host_name"}, {"APP_NAME", "tsql_host_name"}, {"OBJECT_ID", "object_id"}, {"LOG", "tsql_log"}}

    Private ReadOnly DatePartFns As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {"DATEADD", "DATEDIFF", "DATEPART", "DATENAME", "DATEDIFF_BIG"}

    Public Function Functions(t As List(Of Tok)) As List(Of Tok)
        Dim i = 0
        While i < t.Count
            Dim k = t(i)
            If k.IsWord("CURRENT_TIMESTAMP") AndAlso Not (i + 1 < t.Count AndAlso t(i + 1).IsOp("(")) Then
                t.RemoveAt(i)
                t.InsertRange(i, Tokenize("getdate()"))
                Continue While
            End If
            If k.IsWord("SYSTEM_USER") AndAlso Not (i + 1 < t.Count AndAlso t(i + 1).IsOp("(")) Then
                t.RemoveAt(i)
                t.InsertRange(i, Tokenize("tsql_user_name()"))
                Continue While
            End If
            If k.Kind = TokKind.Ident AndAlso i + 1 < t.Count AndAlso t(i + 1).IsOp("(") AndAlso Not (i > 0 AndAlso t(i - 1).IsOp(".")) Then
                Dim u = k.Up
                If u = "CONVERT" OrElse u = "TRY_CONVERT" Then
                    Dim e = MatchParen(t, i + 1)
                    Dim comma = TopLevelIndex(t, i + 2, e, Function(x) x.IsOp(","))
                    If comma > 0 Then
                        Dim typeText = RenderOriginal(t.GetRange(i + 2, comma - i - 2))
                        t.RemoveRange(i, comma - i + 1)
                        t.InsertRange(i, New Tok() {New Tok(TokKind.Ident, "tsql_convert"), New Tok(TokKind.Op, "("), New Tok(TokKind.Str, typeText), New Tok(TokKind.Op, ",")})
                    End If
                ElseIf u = "CAST" OrElse u = "TRY_CAST" Then
                    Dim e = MatchParen(t, i + 1)
                    Dim asAt = TopLevelLastIndex(t, i + 2, e, Function(x) x.IsWord("AS"))
                    If asAt > 0 Then
                        Dim typeText = RenderOriginal(t.GetRange(asAt + 1, e - asAt - 1))
                        t.RemoveRange(asAt, e - asAt)
                        t.InsertRange(asAt, New Tok() {New Tok(TokKind.Op, ","), New Tok(TokKind.Str, typeText)})
                        t(i) = New Tok(TokKind.Ident, "tsql_cast")
                    End If
                ElseIf DatePartFns.Contains(u) Then
                    If i + 2 < t.Count AndAlso t(i + 2).IsName() Then t(i + 2) = New Tok(TokKind.Str, t(i + 2).Text.ToLowerInvariant())
                    t(i) = New Tok(TokKind.Ident, u.ToLowerInvariant())
                ElseIf Renames.ContainsKey(u) Then
                    t(i) = New Tok(TokKind.Ident, Renames(u))
                End If
            End If
            i += 1
        End While
        Return t
    End Function

    Public Function TopLevelIndex(t As List(Of Tok), a As Integer, b As Integer, f As Func(Of Tok, Boolean)) As Integer
        Dim d = 0
        For i = a To b - 1
            If t(i).IsOp("(") Then d += 1
            If t(i).IsOp(")") Then d -= 1
            If d = 0 AndAlso f(t(i)) Then Return i
        Next
        Return -1
    End Function

    Private Function TopLevelLastIndex(t As List(Of Tok), a As Integer, b As Integer, f As Func(Of Tok, Boolean)) As Integer
        Dim d = 0
        Dim r = -1
        For i = a To b - 1
            If t(i).IsOp("(") Then d += 1
            If t(i).IsOp(")") Then d -= 1
            If d = 0 AndAlso f(t(i)) Then r = i
        Next
        Return r
    End Function

    ' ---- rule: a + b (strings concatenate, numbers add, dates move by days) ----------------------------
    ' Chains of + and - become tsql_add / tsql_sub calls; * / % bind tighter and stay as they are.
    Public Function ArithmeticChains(t As List(Of Tok), a As Integer, b As Integer) As List(Of Tok)
        Dim outp As New List(Of Tok)
        Dim i = a
        While i < b
            Dim tStart = i
            Dim firstTerm As List(Of Tok) = Nothing
            Dim tEnd = ParseTerm(t, i, b, firstTerm)
            If tEnd < 0 Then
                ' not an operand: copy the token (groups are handled inside ParseTerm)
                outp.Add(t(i))
                i += 1
                Continue While
            End If
            Dim acc = firstTerm
            Dim j = tEnd
            Dim changed = False
            While j < b AndAlso (t(j).IsOp("+") OrElse t(j).IsOp("-"))
                Dim nextTerm As List(Of Tok) = Nothing
                Dim e2 = ParseTerm(t, j + 1, b, nextTerm)
                If e2 < 0 Then Exit While
                Dim fn = If(t(j).IsOp("+"), "tsql_add", "tsql_sub")
                Dim n As New List(Of Tok) From {New Tok(TokKind.Ident, fn), New Tok(TokKind.Op, "(")}
                n.AddRange(acc)
                n.Add(New Tok(TokKind.Op, ","))
                n.AddRange(nextTerm)
                n.Add(New Tok(TokKind.Op, ")"))
                acc = n
                j = e2
                changed = True
            End While
            outp.AddRange(acc)
            i = j
        End While
        Return outp
    End Function

    ''' <summary>Parses a term (primary (* / % primary)*) from i; returns the end index or -1.</summary>
    Private Function ParseTerm(t As List(Of Tok), i As Integer, b As Integer, ByRef result As List(Of Tok)) As Integer
        Dim r As New List(Of Tok)
        Dim e = ParsePrimary(t, i, b, r)
        If e < 0 Then Return -1
        While e < b AndAlso (t(e).IsOp("*") OrElse t(e).IsOp("/") OrElse t(e).IsOp("%"))
            Dim r2 As New List(Of Tok)
            Dim e2 = ParsePrimary(t, e + 1, b, r2)
            If e2 < 0 Then Exit While
            r.Add(t(e))
            r.AddRange(r2)
            e = e2
        End While
        result = r
        Return e
    End Function

    Private Function ParsePrimary(t As List(Of Tok), i As Integer, b As Integer, r As List(Of Tok)) As Integer
        If i >= b Then Return -1
        Dim k = t(i)
        If k.IsOp("-") OrElse k.IsOp("+") OrElse k.IsOp("~") Then
            Dim inner As New List(Of Tok)
            Dim e = ParsePrimary(t, i + 1, b, inner)
            If e < 0 Then Return -1
            If Not k.IsOp("+") Then r.Add(k)
            r.AddRange(inner)
            Return e
        End If
        If k.IsOp("(") Then
            Dim e = MatchParen(t, i)
            r.Add(k)
            r.AddRange(ArithmeticChains(t, i + 1, e))
            r.Add(t(e))
            Return e + 1
        End If
        If k.Kind = TokKind.Str OrElse k.Kind = TokKind.Num OrElse k.Kind = TokKind.Var OrElse k.Kind = TokKind.Hex Then
            r.Add(k)
            Return i + 1
        End If
        If k.IsWord("CASE") Then
            ' CASE … END, processed inside
            Dim d = 0
            Dim j = i
            While j < b
                If t(j).IsWord("CASE") Then d += 1
                If t(j).IsWord("END") Then
                    d -= 1
                    If d = 0 Then Exit While
                End If
                If t(j).IsOp("(") Then
                    j = MatchParen(t, j)
                End If
                j += 1
            End While
            If j >= b Then Return -1
            r.Add(k)
            r.AddRange(ArithmeticChains(t, i + 1, j))
            r.Add(t(j))
            Return j + 1
        End If
        If k.IsWord("NULL") Then
            r.Add(k)
            Return i + 1
        End If
        If k.IsName() AndAlso Not (k.Kind = TokKind.Ident AndAlso NotPrimary.Contains(k.Text)) Then
            Dim j = i
            r.Add(t(j))
            j += 1
            While j + 1 < b AndAlso t(j).IsOp(".") AndAlso t(j + 1).IsName()
                r.Add(t(j)) : r.Add(t(j + 1))
                j += 2
            End While
            If j < b AndAlso t(j).IsOp("(") Then
                Dim e = MatchParen(t, j)
                r.Add(t(j))
                r.AddRange(ArithmeticChains(t, j + 1, e))
                r.Add(t(e))
                j = e + 1
                ' OVER (…) after an aggregate
                If j + 1 < b AndAlso t(j).IsWord("OVER") AndAlso t(j + 1).IsOp("(") Then
                    Dim e2 = MatchParen(t, j + 1)
                    r.AddRange(t.GetRange(j, e2 - j + 1))
                    j = e2 + 1
                End If
            End If
            Return j
        End If
        Return -1
    End Function
End Module
