' Stand-in for Microsoft SQL Server: runs T-SQL batches of one client session on SQLite.
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Microsoft.Data.Sqlite

''' <summary>One result column with the T-SQL type it is sent as.</summary>
Public Class ColInfo
    Public Name As String
    Public Kind As String      ' int, bit, float, decimal, datetime, guid, nstring, binary
    Public Size As Integer     ' int: 1/2/4/8, float: 4/8, nstring/binary: max length (-1 = max)
    Public Prec As Byte
    Public Scale As Byte
End Class

Public MustInherit Class EngineEvent
End Class

Public Class ResultSetEvent
    Inherits EngineEvent
    Public Columns As New List(Of ColInfo)
    Public Rows As New List(Of Object())
    ' browse-mode information (SqlClient KeyInfo): base tables, and per column its table (1-based, 0 = expression)
    Public TableNames As List(Of String)
    Public ColTable As List(Of Integer)
    Public ColKey As List(Of Boolean)
    Public ColBaseName As List(Of String)
End Class

Public Class DoneEvent
    Inherits EngineEvent
    Public Count As Long
    Public HasCount As Boolean
    Public Cmd As Integer      ' 0xC1 select, 0xC3 insert, 0xC4 delete, 0xC5 update
End Class

Public Class TranEvent
    Inherits EngineEvent
    Public Kind As Integer     ' 8 begin, 9 commit, 10 rollback
    Public Descriptor As Long
End Class

Public Class EnvDatabaseEvent
    Inherits EngineEvent
    Public OldName As String
    Public NewName As String
End Class

Public Class SqlError
    Inherits Exception
    Public Number As Integer
    Public Severity As Byte
    Public Sub New(num As Integer, msg As String, Optional sev As Byte = 16)
        MyBase.New(msg)
        Number = num
        Severity = sev
    End Sub
End Class

Public Class ReturnSignal
    Inherits Exception
End Class

Public Class Session
    Public Db As Database
    Public Cn As SqliteConnection
    Public ReadOnly Vars As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
    Public TranCount As Integer
    Public TranDescriptor As Long
    Public NoCount As Boolean
    Public FmtOnly As Boolean
    ''' <summary>GETDATE() of the running statement: one value for all its rows, as in T-SQL.</summary>
    Public StatementTime As Date?
    Public LastRowCount As Long
    Public UserName As String = "sa"
    Public Spid As Integer
    Private Shared nextDescriptor As Long = 1
    Private events As List(Of EngineEvent)

    Public Sub New(dbName As String, spidNo As Integer)
        Spid = spidNo
        Use(If(String.IsNullOrEmpty(dbName), "master", dbName))
    End Sub

    Public Sub Use(dbName As String)
        If Cn IsNot Nothing Then
            If TranCount > 0 Then Throw New SqlError(574, "USE statement is not allowed within a transaction.")
            Cn.Dispose()
        End If
        Db = Database.GetDatabase(dbName)
        Cn = Db.OpenRaw()
        SqlFunctions.Register(Cn, Me)
    End Sub

    Public Sub Close()
        Try
            If TranCount > 0 AndAlso Not beginPending Then RunRaw("ROLLBACK")
        Catch
        End Try
        TranCount = 0
        beginPending = False
        If Cn IsNot Nothing Then Cn.Dispose()
        Cn = Nothing
    End Sub

    ''' <summary>Connection reset from the client's pool: roll back and forget the variables.</summary>
    Public Sub Reset()
        If TranCount > 0 Then
            Try
                If Not beginPending Then RunRaw("ROLLBACK")
            Catch
            End Try
            TranCount = 0
            beginPending = False
        End If
        ' Temp tables this session created are kept across the reset here, whereas
        ' sp_reset_connection in SQL Server drops them.
        Vars.Clear()
        NoCount = False
        FmtOnly = False
        BrowseMode = False
    End Sub

    ' ---------------------------------------------------------------------------------------------
    ''' <summary>Runs a batch; params are sp_executesql's parameters (name with @ → value).</summary>
    Public Function Execute(sql As String, params As Dictionary(Of String, Object)) As List(Of EngineEvent)
        events = New List(Of EngineEvent)
        Vars.Clear()
        If params IsNot Nothing Then
            For Each kv In params
                Vars(kv.Key) = kv.Value
            Next
        End If
        Try
            Dim stmts = BatchParser.Parse(sql)
            For Each s In stmts
                StatementTime = DateTime.Now
                Run(s)
            Next
        Catch ex As ReturnSignal
        Catch ex As SqlError
            ' Any error ends the whole batch here, and the statements after it never run. SQL
            ' Server ends only the failing statement for most severity-16 errors, such as a
            ' duplicate key, and then goes on with the rest of the batch.
            Throw New BatchError(ex, events)
        Catch ex As TSqlSyntaxException
            Throw New BatchError(New SqlError(ex.Number, ex.Message), events)
        Catch ex As SqliteException
            Throw New BatchError(TranslateError(ex), events)
        Catch ex As Exception
            Throw New BatchError(New SqlError(50000, ex.Message), events)
        Finally
            StatementTime = Nothing
            For Each n In tableVars
                RunRaw("DROP TABLE IF EXISTS temp.""#tv_" & n.Substring(1) & """")
            Next
            tableVars.Clear()
        End Try
        Return events
    End Function

    Public Shared Function TranslateError(ex As SqliteException) As SqlError
        Dim m = ex.Message
        Dim p = m.IndexOf("SQLite Error ")
        If p >= 0 Then
            Dim q = m.IndexOf(": ", p)
            If q > 0 Then m = m.Substring(q + 2)
        End If
        m = m.Trim().TrimEnd("."c).Trim("'"c)
        Dim mt = Regex.Match(m, "^no such table: (.+)$")
        If mt.Success Then Return New SqlError(208, "Invalid object name '" & mt.Groups(1).Value & "'.")
        mt = Regex.Match(m, "^no such column: (.+)$")
        If mt.Success Then Return New SqlError(207, "Invalid column name '" & mt.Groups(1).Value.Split("."c).Last() & "'.")
        mt = Regex.Match(m, "^near ""(.+)"": syntax error$")
        If mt.Success Then Return New SqlError(102, "Incorrect syntax near '" & mt.Groups(1).Value & "'.")
        mt = Regex.Match(m, "^(?:table|view|index|trigger) ""?(.+?)""? already exists$")
        If mt.Success Then Return New SqlError(2714, "There is already an object named '" & mt.Groups(1).Value & "' in the database.")
        mt = Regex.Match(m, "^UNIQUE constraint failed: (.+)$")
        ' The text names the columns from SQLite's message, unlike SQL Server's 2627 text, which
        ' names the constraint and the duplicate key value.
        If mt.Success Then Return New SqlError(2627, "Violation of PRIMARY KEY or UNIQUE KEY constraint. Cannot insert duplicate key (" & mt.Groups(1).Value & ").", 14)
        mt = Regex.Match(m, "^NOT NULL constraint failed: (\w+)\.(\w+)$")
        If mt.Success Then Return New SqlError(515, "Cannot insert the value NULL into column '" & mt.Groups(2).Value & "', table '" & mt.Groups(1).Value & "'; column does not allow nulls. INSERT fails.")
        mt = Regex.Match(m, "^duplicate column name: (.+)$")
        If mt.Success Then Return New SqlError(2705, "Column names in each table must be unique. Column name '" & mt.Groups(1).Value & "' is specified more than once.")
        If m = "interrupted" Then Return New SqlError(3617, "Query cancelled by the client (attention).", 11)
        If m = "incomplete input" Then Return New SqlError(102, "Incorrect syntax near the end of the batch.")
        If m.Contains("database is locked") Then Return New SqlError(1222, "Lock request time out period exceeded.")
        Return New SqlError(50000, m)
    End Function

    Private Sub Emit(e As EngineEvent)
        events.Add(e)
    End Sub

    Private Sub Run(s As Stmt)
        If TypeOf s Is BlockStmt Then
            For Each x In DirectCast(s, BlockStmt).Body
                Run(x)
            Next
        ElseIf TypeOf s Is IfStmt Then
            Dim i = DirectCast(s, IfStmt)
            If EvalCondition(i.Cond) Then
                If i.ThenPart IsNot Nothing Then Run(i.ThenPart)
            ElseIf i.ElsePart IsNot Nothing Then
                Run(i.ElsePart)
            End If
        ElseIf TypeOf s Is WhileStmt Then
            Dim w = DirectCast(s, WhileStmt)
            Dim guard = 0
            While EvalCondition(w.Cond)
                Run(w.Body)
                guard += 1
                ' This cap of one million iterations exists only in this stub; a WHILE loop in SQL
                ' Server has no iteration limit.
                If guard > 1000000 Then Throw New SqlError(50000, "WHILE loop ran too long.")
            End While
        Else
            Try
                RunSimple(DirectCast(s, SimpleStmt).Tokens)
            Catch ex As SqliteException When SkipExisting
                Dim e = TranslateError(ex)
                If e.Number <> 2714 AndAlso e.Number <> 2705 Then Throw
                Skipped += 1
            Catch ex As SqlError When SkipExisting AndAlso (ex.Number = 2714 OrElse ex.Number = 2705)
                Skipped += 1
            End Try
        End If
    End Sub

    ''' <summary>Script mode (--init): a CREATE of an object that is already there is skipped, the batch goes on.</summary>
    Public SkipExisting As Boolean
    Public Skipped As Integer

    ' ---------------------------------------------------------------------------------------------
    ''' <summary>Table variables (DECLARE @t TABLE) of the running batch, dropped when it ends.</summary>
    Private ReadOnly tableVars As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)

    Private Sub RunSimple(t As List(Of Tok))
        If tableVars.Count > 0 Then t = t.Select(Function(x) If(x.Kind = TokKind.Var AndAlso tableVars.Contains(x.Text), New Tok(TokKind.Ident, "#tv_" & x.Text.Substring(1)), x)).ToList()
        Dim first = t(0).Up
        Select Case first
            Case "DECLARE" : RunDeclare(t)
            Case "SET" : RunSet(t)
            Case "SELECT", "WITH"
                If IsAssignmentSelect(t) Then
                    RunAssignSelect(t)
                Else
                    Query(t)
                End If
            Case "INSERT", "UPDATE", "DELETE"
                Dml(t)
            Case "BEGIN", "COMMIT", "ROLLBACK", "SAVE"
                RunTran(t)
            Case "CREATE", "ALTER", "DROP", "TRUNCATE"
                Ddl.Run(Me, t)
            ' PRINT is ignored and sends nothing, whereas SQL Server returns the printed text to
            ' the client as an informational message.
            Case "PRINT", "GO"
            Case "DBCC"
                ' DBREINDEX rebuilds the indexes (SQLite's REINDEX); CHECKIDENT needs nothing, as a new row
                ' takes the next ID after the highest one anyway.
                If t.Count > 1 AndAlso t(1).Up = "DBREINDEX" Then RunRaw("REINDEX")
            Case "RETURN"
                Throw New ReturnSignal()
            Case "USE"
                Dim oldName = Db.Name
                Use(t(1).Text)
                Emit(New EnvDatabaseEvent With {.OldName = oldName, .NewName = Db.Name})
            Case "RAISERROR"
                Dim args = t.Skip(1).ToList()
                If args.Count > 0 AndAlso args(0).IsOp("(") Then args = args.Skip(1).ToList()
                ' Every RAISERROR here becomes error 50000 of severity 16 and ends the batch, with
                ' the first string literal as its unformatted text. Severity, state and
                ' substitution arguments are ignored, while SQL Server treats severity 10 or lower
                ' as an informational message and fills the arguments into the text.
                Dim msg = If(args.Count > 0 AndAlso args(0).Kind = TokKind.Str, args(0).Text, "Error")
                Throw New SqlError(50000, msg)
            Case "EXEC", "EXECUTE"
                Dim nm = If(t.Count > 1, t(t.Count - 1).Text, "")
                If t.Count > 1 Then nm = t(1).Text
                ' No procedure is ever run: every EXEC written in the batch text, including system
                ' procedures, fails with error 2812, where SQL Server would execute it.
                Throw New SqlError(2812, "Could not find stored procedure '" & nm & "'.")
            Case Else
                Throw New SqlError(102, "Incorrect syntax near '" & t(0).Text & "'.")
        End Select
    End Sub

    ''' <summary>Runs one SQLite statement and returns the command (with bound parameters).</summary>
    Public LastSql As String

    Public Function MakeCommand(sql As String) As SqliteCommand
        LastSql = sql
        EnsureBegun()
        Dim cm = New SqliteCommand(sql, Cn)
        For Each m As Match In Regex.Matches(sql, "@[A-Za-z_][A-Za-z0-9_@#$]*")
            If Not cm.Parameters.Contains(m.Value) Then
                Dim v As Object = Nothing
                If Not Vars.TryGetValue(m.Value, v) Then
                    If IsInsideString(sql, m.Index) Then Continue For
                    Throw New SqlError(137, "Must declare the scalar variable """ & m.Value & """.", 15)
                End If
                cm.Parameters.AddWithValue(m.Value, ToSqlite(v))
            End If
        Next
        Return cm
    End Function

    Private Shared Function IsInsideString(sql As String, pos As Integer) As Boolean
        Dim q = 0
        For i = 0 To pos - 1
            If sql(i) = "'"c Then q += 1
        Next
        Return q Mod 2 = 1
    End Function

    Public Shared Function ToSqlite(v As Object) As Object
        If v Is Nothing OrElse v Is DBNull.Value Then Return DBNull.Value
        If TypeOf v Is Boolean Then Return If(CBool(v), 1L, 0L)
        If TypeOf v Is DateTime Then Return TSqlRewriter.FormatDate(CDate(v))
        If TypeOf v Is Guid Then Return DirectCast(v, Guid).ToString("D").ToUpperInvariant()
        If TypeOf v Is Decimal Then
            Dim d = CDec(v)
            If d = Math.Truncate(d) AndAlso Math.Abs(d) < 9.0E+18D Then Return CLng(d)
            Return CDbl(d)
        End If
        If TypeOf v Is Single Then Return CDbl(CSng(v))
        If TypeOf v Is Integer OrElse TypeOf v Is Short OrElse TypeOf v Is Byte OrElse TypeOf v Is SByte OrElse TypeOf v Is UShort OrElse TypeOf v Is UInteger Then Return CLng(v)
        Return v
    End Function

    Public Sub RunRaw(sql As String)
        Using cm = New SqliteCommand(sql, Cn)
            cm.ExecuteNonQuery()
        End Using
    End Sub

    Public Function Scalar(exprTokens As List(Of Tok)) As Object
        Dim sql = "SELECT " & Render(TSqlRewriter.Rewrite(exprTokens))
        Using cm = MakeCommand(sql)
            Dim v = cm.ExecuteScalar()
            If v Is Nothing Then Return DBNull.Value
            Return v
        End Using
    End Function

    Private Function EvalCondition(cond As List(Of Tok)) As Boolean
        Dim t As New List(Of Tok)
        t.AddRange(Tokenize("CASE WHEN"))
        t.AddRange(cond)
        t.AddRange(Tokenize("THEN 1 ELSE 0 END"))
        Dim v = Scalar(t)
        Return v IsNot DBNull.Value AndAlso CLng(v) = 1
    End Function

    ' ---- DECLARE / SET / SELECT @x = … --------------------------------------------------------------
    Private Sub RunDeclare(t As List(Of Tok))
        For Each part In SplitTop(t, 1, t.Count)
            If part.Count = 0 Then Continue For
            If part(0).Kind <> TokKind.Var Then Throw New SqlError(102, "Incorrect syntax near '" & part(0).Text & "'.")
            Dim name = part(0).Text
            Dim eq = part.FindIndex(Function(x) x.IsOp("="))
            Dim typeToks = If(eq > 0, part.GetRange(1, eq - 1), part.GetRange(1, part.Count - 1))
            If typeToks.Count > 0 AndAlso typeToks(0).IsWord("AS") Then typeToks.RemoveAt(0)
            If typeToks.Count > 0 AndAlso typeToks(0).IsWord("TABLE") Then
                ' a table variable is a temp table #tv_<name> of this batch
                RunRaw("DROP TABLE IF EXISTS temp.""#tv_" & name.Substring(1) & """")
                Ddl.Run(Me, Tokenize("CREATE TABLE #tv_" & name.Substring(1)).Concat(typeToks.Skip(1)).ToList())
                tableVars.Add(name)
                Continue For
            End If
            ' The declared type is never applied, so the value is kept as SQLite returns it.
            ' DECLARE @i int = 2.7 keeps 2.7, where SQL Server converts it to 2. Declaring the
            ' same name twice also just overwrites it here, where SQL Server raises error 134.
            Vars(name) = DBNull.Value
            If eq > 0 Then Vars(name) = Scalar(part.GetRange(eq + 1, part.Count - eq - 1))
        Next
    End Sub

    Private Sub RunSet(t As List(Of Tok))
        If t.Count >= 3 AndAlso t(1).Kind = TokKind.Var Then
            Dim name = t(1).Text
            If Not Vars.ContainsKey(name) Then Throw New SqlError(137, "Must declare the scalar variable """ & name & """.", 15)
            Dim op = t(2).Text
            Dim expr = t.GetRange(3, t.Count - 3)
            If op.Length = 2 AndAlso op.EndsWith("=") Then
                Dim e2 As New List(Of Tok) From {t(1), New Tok(TokKind.Op, op.Substring(0, 1)), New Tok(TokKind.Op, "(")}
                e2.AddRange(expr)
                e2.Add(New Tok(TokKind.Op, ")"))
                expr = e2
            End If
            Vars(name) = Scalar(expr)
            Return
        End If
        ' SET options
        If t.Count >= 3 AndAlso t(1).IsWord("NOCOUNT") Then NoCount = t(2).IsWord("ON")
        ' FMTONLY (SqlClient's CommandBehavior.SchemaOnly): metadata only, no rows, no changes
        If t.Count >= 3 AndAlso t(1).IsWord("FMTONLY") Then FmtOnly = t(2).IsWord("ON")
        If t.Count >= 3 AndAlso t(1).IsWord("NO_BROWSETABLE") Then BrowseMode = t(2).IsWord("ON")
        ' DATEFORMAT, ANSI_NULLS, QUOTED_IDENTIFIER, TRANSACTION ISOLATION LEVEL …: nothing to do
    End Sub

    Public Shared Function SplitTop(t As List(Of Tok), a As Integer, b As Integer) As List(Of List(Of Tok))
        Dim r As New List(Of List(Of Tok))
        Dim cur As New List(Of Tok)
        Dim d = 0
        For i = a To b - 1
            If t(i).IsOp("(") Then d += 1
            If t(i).IsOp(")") Then d -= 1
            If d = 0 AndAlso t(i).IsOp(",") Then
                r.Add(cur)
                cur = New List(Of Tok)
            Else
                cur.Add(t(i))
            End If
        Next
        r.Add(cur)
        Return r
    End Function

    Private Function IsAssignmentSelect(t As List(Of Tok)) As Boolean
        If t(0).IsWord("WITH") Then Return False
        Dim i = 1
        If i < t.Count AndAlso (t(i).IsWord("DISTINCT") OrElse t(i).IsWord("ALL")) Then i += 1
        Return i + 1 < t.Count AndAlso t(i).Kind = TokKind.Var AndAlso Not t(i).Text.StartsWith("@@") AndAlso (t(i + 1).IsOp("=") OrElse t(i + 1).IsOp("+=") OrElse t(i + 1).IsOp("-="))
    End Function

    Private Sub RunAssignSelect(t As List(Of Tok))
        ' SELECT @a = e1, @b = e2 [FROM …]
        Dim d = 0
        Dim endList = t.Count
        For i = 1 To t.Count - 1
            If t(i).IsOp("(") Then d += 1
            If t(i).IsOp(")") Then d -= 1
            If d = 0 AndAlso (t(i).IsWord("FROM") OrElse t(i).IsWord("WHERE") OrElse t(i).IsWord("ORDER") OrElse t(i).IsWord("GROUP") OrElse t(i).IsWord("UNION")) Then
                endList = i
                Exit For
            End If
        Next
        Dim items = SplitTop(t, 1, endList)
        Dim names As New List(Of String)
        Dim q As New List(Of Tok) From {t(0)}
        For Each it In items
            If it.Count < 3 OrElse it(0).Kind <> TokKind.Var Then Throw New SqlError(141, "A SELECT statement that assigns a value to a variable must not be combined with data-retrieval operations.")
            If Not Vars.ContainsKey(it(0).Text) Then Throw New SqlError(137, "Must declare the scalar variable """ & it(0).Text & """.", 15)
            names.Add(it(0).Text)
            If q.Count > 1 Then q.Add(New Tok(TokKind.Op, ","))
            If it(1).Text.Length = 2 Then
                q.Add(it(0))
                q.Add(New Tok(TokKind.Op, it(1).Text.Substring(0, 1)))
                q.Add(New Tok(TokKind.Op, "("))
                q.AddRange(it.Skip(2))
                q.Add(New Tok(TokKind.Op, ")"))
            Else
                q.Add(New Tok(TokKind.Op, "("))
                q.AddRange(it.Skip(2))
                q.Add(New Tok(TokKind.Op, ")"))
            End If
        Next
        q.AddRange(t.Skip(endList))
        Dim sql = Render(TSqlRewriter.Rewrite(q))
        Using cm = MakeCommand(sql)
            Using rd = cm.ExecuteReader()
                While rd.Read()
                    For i = 0 To names.Count - 1
                        Vars(names(i)) = rd.GetValue(i)
                    Next
                End While
            End Using
        End Using
    End Sub

    ' ---- queries and data changes ------------------------------------------------------------------
    Private Sub Query(t As List(Of Tok))
        Dim rw = TSqlRewriter.Rewrite(t)
        ' SELECT … INTO newtable FROM …
        Dim intoAt = -1
        Dim d = 0
        For i = 1 To rw.Count - 2
            If rw(i).IsOp("(") Then d += 1
            If rw(i).IsOp(")") Then d -= 1
            If d = 0 AndAlso rw(i).IsWord("INTO") Then intoAt = i : Exit For
            If d = 0 AndAlso rw(i).IsWord("FROM") Then Exit For
        Next
        ' SET FMTONLY ON is not checked on this path, so the new table is still created and
        ' filled. SQL Server returns only metadata under FMTONLY and changes nothing.
        If intoAt > 0 Then
            Dim target = rw(intoAt + 1)
            Dim sel = rw.Take(intoAt).Concat(rw.Skip(intoAt + 2)).ToList()
            Dim cSql = "CREATE " & If(target.Text.StartsWith("#"), "TEMP ", "") & "TABLE " & target.Render() & " AS " & Render(sel)
            Using cm = MakeCommand(cSql)
                cm.ExecuteNonQuery()
            End Using
            Using cm = MakeCommand("SELECT count(*) FROM " & target.Render())
                LastRowCount = CLng(cm.ExecuteScalar())
            End Using
            Emit(New DoneEvent With {.Count = LastRowCount, .HasCount = Not NoCount, .Cmd = &HC1})
            Return
        End If
        Dim sql = Render(rw)
        Dim rs = RunQuery(sql, TypeMap.GuessSelectList(t, Db), WrittenNames(rw))
        If FmtOnly Then rs.Rows.Clear()
        LastRowCount = rs.Rows.Count
        Emit(rs)
        Emit(New DoneEvent With {.Count = rs.Rows.Count, .HasCount = Not NoCount, .Cmd = &HC1})
    End Sub

    ''' <summary>SET NO_BROWSETABLE ON (SqlClient's KeyInfo): results carry their base tables and key columns.</summary>
    Public BrowseMode As Boolean

    Private Sub FillBrowseInfo(rs As ResultSetEvent, rd As SqliteDataReader)
        rs.TableNames = New List(Of String)
        rs.ColTable = New List(Of Integer)
        rs.ColKey = New List(Of Boolean)
        rs.ColBaseName = New List(Of String)
        Dim st As System.Data.DataTable = Nothing
        Try
            st = rd.GetSchemaTable()
        Catch
        End Try
        For i = 0 To rd.FieldCount - 1
            Dim tbl As String = Nothing
            Dim baseCol As String = Nothing
            Dim isKey = False
            If st IsNot Nothing AndAlso i < st.Rows.Count Then
                Dim r = st.Rows(i)
                If st.Columns.Contains("BaseTableName") AndAlso Not IsDBNull(r("BaseTableName")) Then tbl = CStr(r("BaseTableName"))
                If st.Columns.Contains("BaseColumnName") AndAlso Not IsDBNull(r("BaseColumnName")) Then baseCol = CStr(r("BaseColumnName"))
                If st.Columns.Contains("IsKey") AndAlso Not IsDBNull(r("IsKey")) Then isKey = CBool(r("IsKey"))
            End If
            If String.IsNullOrEmpty(tbl) OrElse tbl.StartsWith("__") Then
                rs.ColTable.Add(0)
            Else
                Dim k = rs.TableNames.FindIndex(Function(x) String.Equals(x, tbl, StringComparison.OrdinalIgnoreCase))
                If k < 0 Then
                    rs.TableNames.Add(tbl)
                    k = rs.TableNames.Count - 1
                End If
                rs.ColTable.Add(k + 1)
            End If
            rs.ColKey.Add(isKey)
            rs.ColBaseName.Add(baseCol)
        Next
    End Sub

    Public Function RunQuery(sql As String, Optional guesses As List(Of String) = Nothing, Optional written As HashSet(Of String) = Nothing) As ResultSetEvent
        Dim rs As New ResultSetEvent
        Using cm = MakeCommand(sql)
            Using rd = cm.ExecuteReader()
                Dim n = rd.FieldCount
                Dim decl(n - 1) As String
                For i = 0 To n - 1
                    Try
                        decl(i) = rd.GetDataTypeName(i)
                    Catch
                        decl(i) = Nothing
                    End Try
                Next
                While rd.Read()
                    Dim row(n - 1) As Object
                    For i = 0 To n - 1
                        row(i) = rd.GetValue(i)
                        If decl(i) Is Nothing Then
                            Try
                                decl(i) = rd.GetDataTypeName(i)
                            Catch
                            End Try
                        End If
                    Next
                    rs.Rows.Add(row)
                End While
                If BrowseMode Then FillBrowseInfo(rs, rd)
                For i = 0 To n - 1
                    Dim nm = rd.GetName(i)
                    Dim guess = If(guesses IsNot Nothing AndAlso guesses.Count = n, guesses(i), Nothing)
                    rs.Columns.Add(TypeMap.ColumnFor(If(IsGeneratedName(nm) AndAlso Not (written IsNot Nothing AndAlso written.Contains(nm)), "", nm), decl(i), rs.Rows, i, guess))
                Next
            End Using
        End Using
        Return rs
    End Function

    ''' <summary>Names written in brackets or quotes, and 'text' aliases: kept as written even with a space.</summary>
    Private Shared Function WrittenNames(t As List(Of Tok)) As HashSet(Of String)
        Dim r As New HashSet(Of String)(StringComparer.Ordinal)
        For i = 0 To t.Count - 1
            If t(i).Kind = TokKind.QIdent OrElse (t(i).Kind = TokKind.Str AndAlso i > 0 AndAlso t(i - 1).IsWord("AS")) Then r.Add(t(i).Text)
        Next
        Return r
    End Function

    ''' <summary>SQLite names an unnamed expression column by its text; SQL Server leaves it blank.</summary>
    Private Shared Function IsGeneratedName(nm As String) As Boolean
        Return nm.Contains("("c) OrElse nm.Contains(" "c) OrElse nm.StartsWith("'") OrElse (nm.Length > 0 AndAlso (Char.IsDigit(nm(0)) OrElse nm(0) = "@"c OrElse nm(0) = "-"c))
    End Function

    Private Sub Dml(t As List(Of Tok))
        Dim outAt = TSqlRewriter.TopLevelIndex(t, 1, t.Count, Function(x) x.IsWord("OUTPUT"))
        If outAt > 0 AndAlso Not t(0).IsWord("INSERT") Then DmlOutput(t, outAt) : Return
        Dim rw = RewriteDml(t)
        Dim cmd = If(rw(0).IsWord("INSERT"), &HC3, If(rw(0).IsWord("DELETE"), &HC4, &HC5))
        If FmtOnly Then Return
        Dim sql = Render(rw)
        Using cm = MakeCommand(sql)
            LastRowCount = cm.ExecuteNonQuery()
        End Using
        Emit(New DoneEvent With {.Count = LastRowCount, .HasCount = Not NoCount, .Cmd = cmd})
    End Sub

    ''' <summary>UPDATE T SET … OUTPUT deleted.…|inserted.… [WHERE …] and DELETE [FROM] T OUTPUT deleted.… [WHERE …]:
    ''' the rows the statement changes are found by rowid and read before (deleted) or after (inserted) it.</summary>
    Private Sub DmlOutput(t As List(Of Tok), outAt As Integer)
        Dim endAt = TSqlRewriter.TopLevelIndex(t, outAt, t.Count, Function(x) x.IsWord("WHERE"))
        If endAt < 0 Then endAt = t.Count
        Dim list = t.GetRange(outAt + 1, endAt - outAt - 1)
        Dim rw = RewriteDml(t.Take(outAt).Concat(t.Skip(endAt)).ToList())
        Dim tbl = rw(If(rw(0).IsWord("DELETE"), 2, 1)).Render()
        Dim wAt = TSqlRewriter.TopLevelIndex(rw, 1, rw.Count, Function(x) x.IsWord("WHERE"))
        Dim ids = RunQuery("SELECT rowid FROM " & tbl & If(wAt < 0, "", " WHERE " & Render(rw.Skip(wAt + 1)))).Rows.Select(Function(r) r(0))
        Dim sel = Tokenize("SELECT")
        For i = 0 To list.Count - 1
            sel.Add(If((list(i).IsWord("deleted") OrElse list(i).IsWord("inserted")) AndAlso i + 1 < list.Count AndAlso list(i + 1).IsOp("."), New Tok(TokKind.Ident, tbl), list(i)))
        Next
        sel.AddRange(Tokenize("FROM " & tbl & " WHERE rowid IN (" & String.Join(",", ids) & ")"))
        ' When any inserted column is listed, the rows are read only once, after the change, so
        ' deleted.x then shows the new value. SQL Server returns the pre-change value for deleted
        ' and the post-change value for inserted in the same row.
        Dim after = list.Any(Function(x) x.IsWord("inserted"))
        Dim selSql = Render(TSqlRewriter.Rewrite(sel))
        Dim guesses = TypeMap.GuessSelectList(sel, Db)
        Dim rs = If(after, Nothing, RunQuery(selSql, guesses))
        Using cm = MakeCommand(Render(rw))
            LastRowCount = cm.ExecuteNonQuery()
        End Using
        If after Then rs = RunQuery(selSql, guesses)
        Emit(rs)
        Emit(New DoneEvent With {.Count = LastRowCount, .HasCount = Not NoCount, .Cmd = If(rw(0).IsWord("DELETE"), &HC4, &HC5)})
    End Sub

    ''' <summary>An INSERT, UPDATE or DELETE in SQLite's form.</summary>
    Public Shared Function RewriteDml(t As List(Of Tok)) As List(Of Tok)
        Dim rw = TSqlRewriter.Rewrite(t)
        If rw(0).IsWord("INSERT") Then
            If Not rw(1).IsWord("INTO") Then rw.Insert(1, New Tok(TokKind.Ident, "INTO"))
        ElseIf rw(0).IsWord("DELETE") Then
            ' DELETE x FROM T x JOIN … / DELETE FROM x FROM …: SQLite deletes from one table by rowid
            FixDeleteFrom(rw)
            If Not rw(1).IsWord("FROM") Then rw.Insert(1, New Tok(TokKind.Ident, "FROM"))
        Else
            ' UPDATE alias SET … FROM table alias …: SQLite wants the real table after UPDATE
            FixUpdateFrom(rw)
        End If
        Return rw
    End Function

    Private Shared Sub FixDeleteFrom(rw As List(Of Tok))
        ' DELETE [FROM] x FROM T [AS] x JOIN … WHERE …  →  DELETE FROM T WHERE rowid IN (SELECT x.rowid FROM T x JOIN … WHERE …)
        Dim ti = If(rw.Count > 1 AndAlso rw(1).IsWord("FROM"), 2, 1)
        If ti + 2 >= rw.Count OrElse Not rw(ti).IsName() OrElse Not rw(ti + 1).IsWord("FROM") Then Return
        Dim target = rw(ti)
        Dim source = rw.GetRange(ti + 2, rw.Count - ti - 2)
        ' the real table: the source's table named x or aliased x
        Dim tbl As Tok = target
        For i = 0 To source.Count - 2
            Dim k = If(source(i + 1).IsWord("AS") AndAlso i + 2 < source.Count, i + 2, i + 1)
            If (i = 0 OrElse source(i - 1).IsOp(",") OrElse source(i - 1).IsWord("JOIN")) AndAlso source(i).IsName() AndAlso source(k).IsName() AndAlso String.Equals(source(k).Text, target.Text, StringComparison.OrdinalIgnoreCase) Then tbl = source(i) : Exit For
        Next
        Dim nw As New List(Of Tok) From {rw(0), New Tok(TokKind.Ident, "FROM"), tbl, New Tok(TokKind.Ident, "WHERE"), New Tok(TokKind.Ident, "rowid"), New Tok(TokKind.Ident, "IN"),
            New Tok(TokKind.Op, "("), New Tok(TokKind.Ident, "SELECT"), target, New Tok(TokKind.Op, "."), New Tok(TokKind.Ident, "rowid"), New Tok(TokKind.Ident, "FROM")}
        nw.AddRange(source)
        nw.Add(New Tok(TokKind.Op, ")"))
        rw.Clear()
        rw.AddRange(nw)
    End Sub

    Private Shared Sub FixUpdateFrom(rw As List(Of Tok))
        ' UPDATE x SET … FROM T x [JOIN …] WHERE …  →  UPDATE T AS x SET … FROM (joins without T) …
        If rw.Count < 4 OrElse Not rw(2).IsWord("SET") Then Return
        ' SET T.col = …: SQLite takes only bare column names on the left of an assignment
        Dim sd = 0
        Dim atStart = True
        Dim si = 3
        While si < rw.Count
            If sd = 0 AndAlso (rw(si).IsWord("FROM") OrElse rw(si).IsWord("WHERE")) Then Exit While
            If atStart AndAlso si + 3 < rw.Count AndAlso rw(si).IsName() AndAlso rw(si + 1).IsOp(".") AndAlso rw(si + 2).IsName() AndAlso rw(si + 3).IsOp("=") Then rw.RemoveRange(si, 2)
            atStart = False
            If rw(si).IsOp("(") Then sd += 1
            If rw(si).IsOp(")") Then sd -= 1
            If sd = 0 AndAlso rw(si).IsOp(",") Then atStart = True
            si += 1
        End While
        Dim alias1 = rw(1).Text
        Dim d = 0
        Dim fromAt = -1
        For i = 3 To rw.Count - 1
            If rw(i).IsOp("(") Then d += 1
            If rw(i).IsOp(")") Then d -= 1
            If d = 0 AndAlso rw(i).IsWord("FROM") Then fromAt = i : Exit For
        Next
        If fromAt < 0 OrElse fromAt + 1 >= rw.Count Then Return
        ' FROM T alias  or  FROM T AS alias  where alias (or T) = target
        Dim j = fromAt + 1
        Dim tbl = rw(j)
        Dim k = j + 1
        If k < rw.Count AndAlso rw(k).IsWord("AS") Then k += 1
        Dim al As Tok = Nothing
        If k < rw.Count AndAlso rw(k).IsName() AndAlso Not (rw(k).Kind = TokKind.Ident AndAlso {"WHERE", "JOIN", "INNER", "LEFT", "RIGHT", "CROSS", "ON"}.Contains(rw(k).Up)) Then al = rw(k) : k += 1
        Dim matches = String.Equals(tbl.Text, alias1, StringComparison.OrdinalIgnoreCase) OrElse (al IsNot Nothing AndAlso String.Equals(al.Text, alias1, StringComparison.OrdinalIgnoreCase))
        If Not matches Then Return
        ' remove "T alias" from FROM; what follows is "JOIN x ON …" or "WHERE"
        Dim rest = rw.Skip(k).ToList()
        If rest.Any(Function(x) x.IsWord("LEFT")) Then
            ' a LEFT JOIN keeps the rows without a match: UPDATE T AS __upd SET c = (SELECT e FROM … WHERE src.rowid = __upd.rowid …)
            ' WHERE __upd.rowid IN (SELECT src.rowid FROM … WHERE …)
            Dim src = If(al, tbl)
            Dim source = rw.Skip(fromAt + 1).ToList()
            Dim wAt = source.Count
            d = 0
            For i = 0 To source.Count - 1
                If source(i).IsOp("(") Then d += 1
                If source(i).IsOp(")") Then d -= 1
                If d = 0 AndAlso source(i).IsWord("WHERE") Then wAt = i : Exit For
            Next
            Dim match = Tokenize("WHERE " & src.Render() & ".rowid = __upd.rowid")
            If wAt < source.Count Then match.Add(New Tok(TokKind.Ident, "AND")) : match.Add(New Tok(TokKind.Op, "(")) : match.AddRange(source.Skip(wAt + 1)) : match.Add(New Tok(TokKind.Op, ")"))
            Dim lw As New List(Of Tok) From {rw(0), tbl, New Tok(TokKind.Ident, "AS"), New Tok(TokKind.Ident, "__upd"), rw(2)}
            For Each item In Session.SplitTop(rw, 3, fromAt)
                Dim eq = item.FindIndex(Function(x) x.IsOp("="))
                If lw.Count > 5 Then lw.Add(New Tok(TokKind.Op, ","))
                lw.AddRange(item.Take(eq + 1))
                lw.AddRange(Tokenize("(SELECT"))
                lw.AddRange(item.Skip(eq + 1))
                lw.Add(New Tok(TokKind.Ident, "FROM"))
                lw.AddRange(source.Take(wAt))
                lw.AddRange(match)
                lw.Add(New Tok(TokKind.Op, ")"))
            Next
            lw.AddRange(Tokenize("WHERE __upd.rowid IN (SELECT " & src.Render() & ".rowid FROM"))
            lw.AddRange(source)
            lw.Add(New Tok(TokKind.Op, ")"))
            rw.Clear()
            rw.AddRange(lw)
            Return
        End If
        Dim joinPart As New List(Of Tok)
        Dim wherePart As New List(Of Tok)
        Dim onConds As New List(Of List(Of Tok))
        ' turn "JOIN a ON c1 JOIN b ON c2" into "a, b" with the conditions added to WHERE
        Dim idx = 0
        Dim cur As List(Of Tok) = Nothing
        Dim inOn = False
        d = 0
        While idx < rest.Count
            Dim x = rest(idx)
            If x.IsOp("(") Then d += 1
            If x.IsOp(")") Then d -= 1
            If d = 0 AndAlso x.IsWord("WHERE") Then
                wherePart = rest.Skip(idx + 1).ToList()
                Exit While
            End If
            If d = 0 AndAlso (x.IsWord("INNER") OrElse x.IsWord("LEFT") OrElse x.IsWord("OUTER") OrElse x.IsWord("CROSS")) Then
                idx += 1
                Continue While
            End If
            If d = 0 AndAlso x.IsWord("JOIN") Then
                If joinPart.Count > 0 Then joinPart.Add(New Tok(TokKind.Op, ","))
                inOn = False
                idx += 1
                Continue While
            End If
            If d = 0 AndAlso x.IsWord("ON") Then
                cur = New List(Of Tok)
                onConds.Add(cur)
                inOn = True
                idx += 1
                Continue While
            End If
            If inOn Then cur.Add(x) Else joinPart.Add(x)
            idx += 1
        End While
        Dim nw As New List(Of Tok) From {rw(0), tbl}
        If al IsNot Nothing Then
            nw.Add(New Tok(TokKind.Ident, "AS"))
            nw.Add(al)
        End If
        nw.AddRange(rw.GetRange(2, fromAt - 2))
        If joinPart.Count > 0 Then
            nw.Add(New Tok(TokKind.Ident, "FROM"))
            nw.AddRange(joinPart)
        End If
        Dim conds As New List(Of List(Of Tok))(onConds)
        If wherePart.Count > 0 Then conds.Add(wherePart)
        If conds.Count > 0 Then
            nw.Add(New Tok(TokKind.Ident, "WHERE"))
            For ci = 0 To conds.Count - 1
                If ci > 0 Then nw.Add(New Tok(TokKind.Ident, "AND"))
                nw.Add(New Tok(TokKind.Op, "("))
                nw.AddRange(conds(ci))
                nw.Add(New Tok(TokKind.Op, ")"))
            Next
        End If
        rw.Clear()
        rw.AddRange(nw)
    End Sub

    ' ---- transactions ------------------------------------------------------------------------------
    Private Sub RunTran(t As List(Of Tok))
        Dim u = t(0).Up
        If u = "BEGIN" Then
            BeginTran()
        ElseIf u = "COMMIT" Then
            CommitTran()
        ElseIf u = "ROLLBACK" Then
            If t.Count >= 3 AndAlso t(2).IsName() AndAlso Not t(2).IsWord("TRAN") AndAlso Not t(2).IsWord("TRANSACTION") AndAlso TranCount > 0 AndAlso savepoints.Contains(t(2).Text) Then
                RunRaw("ROLLBACK TO """ & t(2).Text & """")
                Return
            End If
            RollbackTran()
        ElseIf u = "SAVE" Then
            If TranCount = 0 Then Throw New SqlError(628, "Cannot issue SAVE TRANSACTION when there is no active transaction.")
            Dim nm = If(t.Count >= 3, t(2).Text, "sp")
            savepoints.Add(nm)
            EnsureBegun()
            RunRaw("SAVEPOINT """ & nm & """")
        End If
    End Sub

    Private ReadOnly savepoints As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)

    ''' <summary>SQL Server locks at a transaction's first statement, not at BEGIN TRAN; SQLite's write lock is taken then too.</summary>
    Private beginPending As Boolean

    Private Sub EnsureBegun()
        If Not beginPending Then Return
        beginPending = False
        ' BEGIN IMMEDIATE takes SQLite's reserved lock on the whole database. A second session's
        ' write transaction therefore waits or fails with 'database is locked', which
        ' TranslateError sends as 1222. SQL Server locks only the rows and pages a transaction
        ' touches.
        RunRaw("BEGIN IMMEDIATE")
    End Sub

    Public Sub BeginTran()
        If TranCount = 0 Then
            beginPending = True
            TranDescriptor = Threading.Interlocked.Increment(nextDescriptor)
            If events IsNot Nothing Then Emit(New TranEvent With {.Kind = 8, .Descriptor = TranDescriptor})
        End If
        TranCount += 1
    End Sub

    Public Sub CommitTran()
        If TranCount = 0 Then Throw New SqlError(3902, "The COMMIT TRANSACTION request has no corresponding BEGIN TRANSACTION.")
        TranCount -= 1
        If TranCount = 0 Then
            If Not beginPending Then RunRaw("COMMIT")
            beginPending = False
            savepoints.Clear()
            If events IsNot Nothing Then Emit(New TranEvent With {.Kind = 9, .Descriptor = TranDescriptor})
            TranDescriptor = 0
        End If
    End Sub

    Public Sub RollbackTran()
        If TranCount = 0 Then Throw New SqlError(3903, "The ROLLBACK TRANSACTION request has no corresponding BEGIN TRANSACTION.")
        TranCount = 0
        If Not beginPending Then RunRaw("ROLLBACK")
        beginPending = False
        savepoints.Clear()
        If events IsNot Nothing Then Emit(New TranEvent With {.Kind = 10, .Descriptor = TranDescriptor})
        TranDescriptor = 0
    End Sub

    ''' <summary>For transaction-manager requests: runs f with a fresh event list.</summary>
    Public Function RunTm(f As Action) As List(Of EngineEvent)
        events = New List(Of EngineEvent)
        Try
            f()
        Catch ex As SqlError
            Throw New BatchError(ex, events)
        Catch ex As SqliteException
            Throw New BatchError(TranslateError(ex), events)
        End Try
        Return events
    End Function
End Class

Public Class BatchError
    Inherits Exception
    Public Err As SqlError
    Public Events As List(Of EngineEvent)
    Public Sub New(e As SqlError, ev As List(Of EngineEvent))
        MyBase.New(e.Message)
        Err = e
        Events = ev
    End Sub
End Class

' ---------------------------------------------------------------------------------------------
Public Module TypeMap
    Private ReadOnly CanonDate As New Regex("^\d{4}-\d{2}-\d{2} \d{2}:\d{2}:\d{2}(\.\d{1,3})?$", RegexOptions.Compiled)

    Public Function IsCanonicalDate(s As String) As Boolean
        Return s IsNot Nothing AndAlso CanonDate.IsMatch(s)
    End Function

    ''' <summary>The T-SQL type of a result column: from the declared column type, else from the values.</summary>
    Public Function ColumnFor(name As String, decl As String, rows As List(Of Object()), idx As Integer, Optional guess As String = Nothing) As ColInfo
        Dim c As New ColInfo With {.Name = name}
        If decl IsNot Nothing AndAlso decl <> "INTEGER" AndAlso decl <> "REAL" AndAlso decl <> "TEXT" AndAlso decl <> "BLOB" Then
            If FromDecl(c, decl.ToLowerInvariant()) Then Return c
        End If
        ' infer from the values
        Dim anyInt = False, anyReal = False, anyText = False, anyBlob = False, allDates = True, big = False
        For Each r In rows
            Dim v = r(idx)
            If v Is Nothing OrElse v Is DBNull.Value Then Continue For
            If TypeOf v Is Long Then
                anyInt = True
                If CLng(v) > Integer.MaxValue OrElse CLng(v) < Integer.MinValue Then big = True
            ElseIf TypeOf v Is Double Then
                anyReal = True
            ElseIf TypeOf v Is String Then
                anyText = True
                If Not IsCanonicalDate(CStr(v)) Then allDates = False
            ElseIf TypeOf v Is Byte() Then
                anyBlob = True
            End If
        Next
        If anyBlob Then
            c.Kind = "binary" : c.Size = -1
        ElseIf anyText Then
            If allDates AndAlso Not anyInt AndAlso Not anyReal Then
                c.Kind = "datetime"
            Else
                c.Kind = "nstring" : c.Size = -1
            End If
        ElseIf anyReal Then
            c.Kind = "float" : c.Size = 8
        ElseIf anyInt Then
            c.Kind = "int" : c.Size = If(big, 8, 4)
        ElseIf guess Is Nothing OrElse Not FromDecl(c, guess) Then
            ' With no non-null values and no usable guess, the column is sent as a 4-byte int. SQL
            ' Server always reports the expression's real type, even for an empty result.
            c.Kind = "int" : c.Size = 4
        End If
        Return c
    End Function

    ''' <summary>
    ''' Static type guesses for the items of the outermost select list (used when the values give
    ''' no answer, e.g. no rows): '' as X is text, DATEADD is a date, CASE … THEN 'a' is text.
    ''' </summary>
    Public Function GuessSelectList(t As List(Of Tok), Optional db As Database = Nothing) As List(Of String)
        If t.Count < 2 OrElse Not t(0).IsWord("SELECT") Then Return Nothing
        Dim i = 1
        If t(i).IsWord("DISTINCT") OrElse t(i).IsWord("ALL") Then i += 1
        If i < t.Count AndAlso t(i).IsWord("TOP") Then
            i += 1
            If i < t.Count AndAlso t(i).IsOp("(") Then
                i = MatchParen(t, i) + 1
            Else
                i += 1
            End If
            If i < t.Count AndAlso t(i).IsWord("PERCENT") Then i += 1
        End If
        Dim d = 0
        Dim e = t.Count
        For j = i To t.Count - 1
            If t(j).IsOp("(") Then d += 1
            If t(j).IsOp(")") Then d -= 1
            If d = 0 AndAlso (t(j).IsWord("FROM") OrElse t(j).IsWord("INTO") OrElse t(j).IsWord("UNION") OrElse t(j).IsWord("WHERE") OrElse t(j).IsWord("ORDER")) Then
                e = j
                Exit For
            End If
        Next
        Dim r As New List(Of String)
        For Each item In Session.SplitTop(t, i, e)
            If item.Count <= 3 AndAlso item.Any(Function(x) x.IsOp("*")) Then
                ' SELECT * FROM (SELECT …) alias: the guesses of the inner select list.
                If e + 1 < t.Count AndAlso t(e).IsWord("FROM") AndAlso t(e + 1).IsOp("(") Then Return GuessSelectList(t.GetRange(e + 2, MatchParen(t, e + 1) - e - 2), db)
                Return Nothing
            End If
            Dim k = item.FindLastIndex(Function(x) x.IsWord("AS"))
            If k > 0 Then item = item.Take(k).ToList()
            r.Add(GuessExpr(item, db))
        Next
        Return r
    End Function

    Private Function GuessExpr(x As List(Of Tok), Optional db As Database = Nothing) As String
        If x.Count = 0 Then Return Nothing
        Dim f = x(0)
        ' table.column of a table in the catalogue: its declared type
        If db IsNot Nothing AndAlso x.Count = 3 AndAlso f.IsName() AndAlso x(1).IsOp(".") AndAlso x(2).IsName() Then
            Dim tc = db.FindTable(f.Text)
            Dim cc = If(tc Is Nothing, Nothing, tc.Columns.Find(Function(c) String.Equals(c.Name, x(2).Text, StringComparison.OrdinalIgnoreCase)))
            If cc IsNot Nothing Then Return Database.DeclForSqlite(cc)
        End If
        If f.Kind = TokKind.Str Then Return "nvarchar_max"
        If f.Kind = TokKind.Num Then Return If(f.Text.Contains("."), "decimal_38_4", "int")
        ' a + between texts
        For j = 1 To x.Count - 2
            If x(j).IsOp("+") AndAlso (x(j - 1).Kind = TokKind.Str OrElse x(j + 1).Kind = TokKind.Str) Then Return "nvarchar_max"
        Next
        If f.Kind = TokKind.Ident Then
            Select Case f.Up
                Case "CONVERT", "TRY_CONVERT"
                    Dim comma = x.FindIndex(Function(y) y.IsOp(","))
                    If comma > 2 Then Return Database.DeclForSqlite(Database.ParseType(RenderOriginal(x.Skip(2).Take(comma - 2))))
                Case "CAST", "TRY_CAST"
                    Dim a = x.FindLastIndex(Function(y) y.IsWord("AS"))
                    If a > 0 AndAlso a + 1 < x.Count Then Return Database.DeclForSqlite(Database.ParseType(RenderOriginal(x.Skip(a + 1).Take(x.Count - a - 2))))
                Case "DATEADD", "GETDATE", "GETUTCDATE", "SYSDATETIME", "EOMONTH"
                    Return "datetime"
                Case "DATEDIFF", "COUNT", "LEN", "CHARINDEX", "YEAR", "MONTH", "DAY", "DATEPART", "DATALENGTH"
                    Return "int"
                Case "RTRIM", "LTRIM", "UPPER", "LOWER", "SUBSTRING", "LEFT", "RIGHT", "REPLACE", "DATENAME"
                    Return "nvarchar_max"
                Case "NEWID"
                    Return "uniqueidentifier"
                Case "CASE"
                    For th = 1 To x.Count - 2
                        If x(th).IsWord("THEN") OrElse x(th).IsWord("ELSE") Then
                            If x(th + 1).Kind = TokKind.Str Then Return "nvarchar_max"
                        End If
                    Next
                    Dim th1 = x.FindIndex(Function(y) y.IsWord("THEN"))
                    If th1 > 0 AndAlso th1 + 1 < x.Count AndAlso x(th1 + 1).Kind = TokKind.Num Then Return If(x(th1 + 1).Text.Contains("."), "decimal_38_4", "int")
                Case "ISNULL", "COALESCE"
                    Dim lastComma = x.FindLastIndex(Function(y) y.IsOp(","))
                    If lastComma > 0 AndAlso lastComma + 1 < x.Count AndAlso x(lastComma + 1).Kind = TokKind.Str Then Return "nvarchar_max"
            End Select
        End If
        Return Nothing
    End Function

    ''' <summary>decl is the SQLite declared type: a T-SQL name with "_" for its arguments (nvarchar_50, decimal_18_2).</summary>
    Public Function FromDecl(c As ColInfo, decl As String) As Boolean
        Dim parts = decl.Split("_"c)
        Dim b = parts(0)
        If decl.StartsWith("sql_variant") Then b = "sql_variant"
        Select Case b
            Case "tinyint" : c.Kind = "int" : c.Size = 1
            Case "smallint" : c.Kind = "int" : c.Size = 2
            Case "int", "integer" : c.Kind = "int" : c.Size = 4
            Case "bigint" : c.Kind = "int" : c.Size = 8
            Case "bit" : c.Kind = "bit" : c.Size = 1
            Case "float" : c.Kind = "float" : c.Size = 8
            Case "real" : c.Kind = "float" : c.Size = 4
            Case "decimal", "numeric"
                c.Kind = "decimal"
                c.Prec = CByte(If(parts.Length > 1, Math.Min(38, Math.Max(1, CInt(Val(parts(1))))), 18))
                c.Scale = CByte(If(parts.Length > 2, Math.Min(CInt(c.Prec), CInt(Val(parts(2)))), 0))
            Case "money" : c.Kind = "decimal" : c.Prec = 19 : c.Scale = 4
            Case "smallmoney" : c.Kind = "decimal" : c.Prec = 10 : c.Scale = 4
            ' date, datetime2, datetimeoffset and smalldatetime are all reported as datetime, and
            ' time is reported as nstring further down. SQL Server sends each of these as its own
            ' type.
            Case "datetime", "smalldatetime", "datetime2", "date", "datetimeoffset" : c.Kind = "datetime"
            Case "uniqueidentifier" : c.Kind = "guid"
            Case "char", "varchar", "nchar", "nvarchar"
                ' char and varchar are reported as Unicode nstring here, and any length above 4000
                ' is reported as max, although SQL Server allows varchar and char up to 8000 and
                ' sends them as non-Unicode types.
                c.Kind = "nstring"
                c.Size = -1
                If parts.Length > 1 AndAlso parts(1) <> "max" Then c.Size = CInt(Val(parts(1)))
                If c.Size > 4000 OrElse c.Size <= 0 Then c.Size = -1
            Case "text", "ntext", "xml", "sql_variant", "time" : c.Kind = "nstring" : c.Size = -1
            Case "binary", "varbinary"
                c.Kind = "binary"
                c.Size = -1
                If parts.Length > 1 AndAlso parts(1) <> "max" Then c.Size = CInt(Val(parts(1)))
                If c.Size > 8000 OrElse c.Size <= 0 Then c.Size = -1
            Case "image", "timestamp", "rowversion" : c.Kind = "binary" : c.Size = -1
            Case Else
                Return False
        End Select
        Return True
    End Function
End Module
