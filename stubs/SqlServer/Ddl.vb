' Stand-in for Microsoft SQL Server: CREATE / ALTER / DROP in T-SQL, rewritten for SQLite,
' with the declared column types kept in the database's catalogue.
Public Module Ddl

    Public Sub Run(s As Session, t0 As List(Of Tok))
        Dim t = TSqlRewriter.DropSchemaPrefixes(t0)
        Dim u = t(0).Up
        If u = "TRUNCATE" Then
            ' Unlike SQL Server's TRUNCATE TABLE, this DELETE leaves the identity counter where it
            ' was and fires the table's DELETE triggers.
            Exec(s, "DELETE FROM " & t(2).Render())
            Return
        End If
        Dim kind = If(t.Count > 1, t(1).Up, "")
        If u = "CREATE" AndAlso (kind = "UNIQUE" OrElse kind = "CLUSTERED" OrElse kind = "NONCLUSTERED" OrElse kind = "INDEX") Then
            CreateIndex(s, t)
        ElseIf u = "CREATE" AndAlso kind = "TABLE" Then
            CreateTable(s, t)
        ElseIf u = "CREATE" AndAlso kind = "VIEW" Then
            Dim asAt = t.FindIndex(Function(x) x.IsWord("AS"))
            Dim body = TSqlRewriter.Rewrite(t.Skip(asAt + 1).ToList())
            Exec(s, "CREATE VIEW " & t(2).Render() & " AS " & Render(body))
        ElseIf u = "DROP" AndAlso kind = "TABLE" Then
            Dim i = 2
            Dim ifExists = False
            If t.Count > 3 AndAlso t(2).IsWord("IF") AndAlso t(3).IsWord("EXISTS") Then i = 4 : ifExists = True
            For Each part In Session.SplitTop(t, i, t.Count)
                Dim nm = part(0)
                Exec(s, "DROP TABLE " & If(ifExists, "IF EXISTS ", "") & nm.Render())
                s.Db.RemoveTable(s.Cn, nm.Text)
            Next
        ElseIf u = "DROP" AndAlso (kind = "VIEW" OrElse kind = "INDEX") Then
            ' DROP INDEX t.ix → DROP INDEX ix
            Dim nm = t(t.Count - 1)
            ' IF EXISTS is always added, so dropping a view or index that does not exist passes
            ' silently, where SQL Server without IF EXISTS raises an error.
            Exec(s, "DROP " & kind & " IF EXISTS " & nm.Render())
        ElseIf u = "ALTER" AndAlso kind = "TABLE" Then
            AlterTable(s, t)
        ElseIf u = "CREATE" AndAlso kind = "TRIGGER" Then
            CreateTrigger(s, t)
        ElseIf (u = "CREATE" OrElse u = "ALTER") AndAlso (kind = "PROCEDURE" OrElse kind = "PROC" OrElse kind = "TRIGGER" OrElse kind = "FUNCTION") Then
            ' CREATE or ALTER of procedures and functions, and ALTER TRIGGER, are refused here,
            ' where SQL Server would create or change the object.
            Throw New SqlError(50000, "CREATE " & kind & " is not supported by the SQL Server stand-in.")
        Else
            ' Every other form, DROP TRIGGER and DROP PROCEDURE among them, ends here with error
            ' 102, though SQL Server runs those.
            Throw New SqlError(102, "Incorrect syntax near '" & If(t.Count > 1, t(1).Text, t(0).Text) & "'.")
        End If
    End Sub

    ''' <summary>
    ''' CREATE TRIGGER x ON T {FOR | AFTER} INSERT, UPDATE, DELETE AS INSERT/UPDATE/DELETE statements:
    ''' one SQLite row trigger per event, where inserted and deleted are the row's NEW and OLD values
    ''' (no rows on the side the event lacks). Statements that recount from those rows leave what
    ''' SQL Server leaves once per statement.
    ''' </summary>
    Private Sub CreateTrigger(s As Session, t As List(Of Tok))
        Dim asAt = t.FindIndex(Function(x) x.IsWord("AS"))
        If t.Count < 8 OrElse Not t(3).IsWord("ON") OrElse Not (t(5).IsWord("FOR") OrElse t(5).IsWord("AFTER")) OrElse asAt < 7 Then
            Throw New SqlError(50000, "Only AFTER triggers of a table are supported by the stand-in.")
        End If
        Dim tbl = t(4)
        Dim cols As New List(Of String)
        Using cm = s.MakeCommand("PRAGMA table_info(" & tbl.Render() & ")"), rd = cm.ExecuteReader()
            While rd.Read()
                cols.Add(New Tok(TokKind.QIdent, rd.GetString(1)).Render())
            End While
        End Using
        Dim body As New List(Of List(Of Tok))
        For Each st In BatchParser.Parse(t.Skip(asAt + 1).ToList())
            Dim x = TryCast(st, SimpleStmt)
            If x Is Nothing OrElse Not {"INSERT", "UPDATE", "DELETE"}.Contains(x.Tokens(0).Up) Then Throw New SqlError(50000, "A trigger of the stand-in runs INSERT, UPDATE and DELETE statements only.")
            body.Add(Session.RewriteDml(x.Tokens))
        Next
        For Each ev In t.GetRange(6, asAt - 6).Where(Function(x) x.Kind = TokKind.Ident).Select(Function(x) x.Up)
            Dim sql As New Text.StringBuilder
            For Each rw In body
                Dim r As New List(Of Tok)(rw)
                For i = 0 To r.Count - 1
                    If (r(i).IsWord("inserted") OrElse r(i).IsWord("deleted")) AndAlso Not (i > 0 AndAlso r(i - 1).IsOp(".")) AndAlso Not (i + 1 < r.Count AndAlso r(i + 1).IsOp(".")) Then
                        Dim side = If(r(i).IsWord("inserted"), If(ev = "DELETE", Nothing, "NEW."), If(ev = "INSERT", Nothing, "OLD."))
                        r(i) = New Tok(TokKind.Op, "(SELECT " & String.Join(", ", cols.Select(Function(c) If(side Is Nothing, "NULL", side & c) & " AS " & c)) & If(side Is Nothing, " WHERE 0)", ")"))
                    End If
                Next
                sql.Append(Render(r)).Append("; ")
            Next
            Exec(s, "CREATE TRIGGER " & New Tok(TokKind.QIdent, t(2).Text & "_" & ev).Render() & " AFTER " & ev & " ON " & tbl.Render() & " FOR EACH ROW BEGIN " & sql.ToString() & "END")
        Next
    End Sub

    Private Sub Exec(s As Session, sql As String)
        Using cm = s.MakeCommand(sql)
            cm.ExecuteNonQuery()
        End Using
    End Sub

    Private Function StripStorage(t As List(Of Tok)) As List(Of Tok)
        ' CLUSTERED / NONCLUSTERED, WITH (…) options, ON [PRIMARY], TEXTIMAGE_ON [PRIMARY]
        Dim r As New List(Of Tok)
        Dim i = 0
        While i < t.Count
            Dim k = t(i)
            If k.IsWord("CLUSTERED") OrElse k.IsWord("NONCLUSTERED") OrElse k.IsWord("ROWGUIDCOL") Then
                i += 1
                Continue While
            End If
            If k.IsWord("WITH") AndAlso i + 1 < t.Count AndAlso t(i + 1).IsOp("(") Then
                i = MatchParen(t, i + 1) + 1
                Continue While
            End If
            If (k.IsWord("ON") OrElse k.IsWord("TEXTIMAGE_ON")) AndAlso i + 1 < t.Count AndAlso t(i + 1).IsName() AndAlso (String.Equals(t(i + 1).Text, "PRIMARY", StringComparison.OrdinalIgnoreCase) OrElse t(i + 1).Kind = TokKind.QIdent) AndAlso (i + 2 >= t.Count OrElse Not t(i + 2).IsOp("(")) Then
                i += 2
                Continue While
            End If
            r.Add(k)
            i += 1
        End While
        Return r
    End Function

    Private Sub CreateIndex(s As Session, t0 As List(Of Tok))
        Dim t = StripStorage(t0)
        Dim onAt = t.FindIndex(Function(x) x.IsWord("ON"))
        If onAt > 0 AndAlso onAt + 1 < t.Count Then
            ' SQLite index names are per database: prefix with the table name
            Dim ixAt = t.FindIndex(Function(x) x.IsWord("INDEX"))
            Dim ixName = t(ixAt + 1)
            t(ixAt + 1) = New Tok(TokKind.QIdent, t(onAt + 1).Text & "_" & ixName.Text)
            t.Insert(ixAt + 1, New Tok(TokKind.Ident, "IF NOT EXISTS"))
            ' INCLUDE (…) and WHERE are dropped / kept
            Dim inc = t.FindIndex(Function(x) x.IsWord("INCLUDE"))
            If inc > 0 Then t.RemoveRange(inc, MatchParen(t, inc + 1) - inc + 1)
        End If
        Dim sql = String.Join(" ", t.Select(Function(x) If(x.Kind = TokKind.Ident AndAlso x.Text = "IF NOT EXISTS", x.Text, x.Render())))
        Exec(s, sql)
    End Sub

    ''' <summary>CREATE TABLE name ( col type …, constraints ).</summary>
    Private Sub CreateTable(s As Session, t0 As List(Of Tok))
        Dim t = StripStorage(t0)
        Dim nameTok = t(2)
        Dim isTemp = nameTok.Text.StartsWith("#")
        Dim open = 3
        If Not t(open).IsOp("(") Then Throw New SqlError(102, "Incorrect syntax near '" & t(open).Text & "'.")
        Dim close = MatchParen(t, open)
        Dim items = Session.SplitTop(t, open + 1, close)
        Dim cols As New List(Of ColCat)
        Dim defs As New List(Of String)
        Dim identityCol As String = Nothing
        Dim tableCons As New List(Of List(Of Tok))
        For Each it In items
            If it.Count = 0 Then Continue For
            If it(0).IsWord("CONSTRAINT") OrElse it(0).IsWord("PRIMARY") OrElse it(0).IsWord("UNIQUE") OrElse it(0).IsWord("FOREIGN") OrElse it(0).IsWord("CHECK") OrElse it(0).IsWord("INDEX") Then
                tableCons.Add(it)
                Continue For
            End If
            Dim c As ColCat = Nothing
            Dim def = ColumnDef(s, it, c)
            If c.Identity Then identityCol = c.Name
            cols.Add(c)
            defs.Add(def)
        Next
        For Each tc In tableCons
            If tc(0).IsWord("INDEX") Then Continue For
            ' a PRIMARY KEY on the identity column is already there
            Dim pk = tc.FindIndex(Function(x) x.IsWord("PRIMARY"))
            ' When the table has an identity column, any table-level PRIMARY KEY is dropped,
            ' whichever columns it names. SQL Server would keep those columns unique.
            If pk >= 0 AndAlso identityCol IsNot Nothing Then Continue For
            Dim cons = tc
            If tc(0).IsWord("CONSTRAINT") Then cons = tc.Skip(2).ToList()
            ' CHECK constraints are left out, so rows that SQL Server would reject are stored.
            If cons.Count > 0 AndAlso cons(0).IsWord("CHECK") Then Continue For
            defs.Add(Render(cons))
        Next
        Dim sql = "CREATE " & If(isTemp, "TEMP ", "") & "TABLE " & nameTok.Render() & " (" & String.Join(", ", defs) & ")"
        Exec(s, sql)
        ' Temp tables get neither catalogue rows nor type triggers, so text written to their bit,
        ' number or date columns stays as written rather than being converted as in SQL Server.
        If Not isTemp Then s.Db.AddColumns(s.Cn, nameTok.Text, cols, True)
        If Not isTemp Then TypeTriggers(s, nameTok.Text, Nothing)
    End Sub

    ''' <summary>
    ''' SQL Server converts what is written into a bit, number or date column to the column's type ('True' is 1,
    ''' '15.12.2026' a date, 21.456 in decimal(18, 2) 21.46); SQLite keeps a text that it can't read as a number. Two row
    ''' triggers of the table store the converted values, so that the typed columns compare and sort as SQL Server's.
    ''' </summary>
    Private Sub TypeTriggers(s As Session, table As String, dropped As String)
        Dim tbl = New Tok(TokKind.QIdent, table).Render()
        Exec(s, "DROP TRIGGER IF EXISTS " & New Tok(TokKind.QIdent, "__types_" & table & "_i").Render())
        Exec(s, "DROP TRIGGER IF EXISTS " & New Tok(TokKind.QIdent, "__types_" & table & "_u").Render())
        Dim typed = {"bit", "money", "smallmoney", "decimal", "numeric", "float", "real", "datetime", "smalldatetime", "datetime2", "date"}
        Dim cols = s.Db.FindTable(table).Columns.Where(Function(c) typed.Contains(c.DataType) AndAlso Not String.Equals(c.Name, dropped, StringComparison.OrdinalIgnoreCase)).ToList()
        If cols.Count = 0 Then Return
        Dim names = cols.Select(Function(c) New Tok(TokKind.QIdent, c.Name).Render()).ToList()
        Dim stored = cols.Select(Function(c, i) "tsql_store('" & c.TypeText.Replace("'", "''") & "', NEW." & names(i) & ")").ToList()
        Dim body = " FOR EACH ROW BEGIN UPDATE " & tbl & " SET " & String.Join(", ", names.Select(Function(n, i) n & " = " & stored(i))) &
                   " WHERE rowid = NEW.rowid AND (" & String.Join(" OR ", names.Select(Function(n, i) "NEW." & n & " IS NOT " & stored(i))) & "); END"
        Exec(s, "CREATE TRIGGER " & New Tok(TokKind.QIdent, "__types_" & table & "_i").Render() & " AFTER INSERT ON " & tbl & body)
        Exec(s, "CREATE TRIGGER " & New Tok(TokKind.QIdent, "__types_" & table & "_u").Render() & " AFTER UPDATE OF " & String.Join(", ", names) & " ON " & tbl & body)
    End Sub

    ''' <summary>One column definition: returns the SQLite text and fills c.</summary>
    Private Function ColumnDef(s As Session, it As List(Of Tok), ByRef c As ColCat) As String
        Dim name = it(0)
        Dim i = 1
        ' computed column: name AS expr
        If i < it.Count AndAlso it(i).IsWord("AS") Then
            ' The catalogue records a computed column as sql_variant, whereas SQL Server reports
            ' the type of the column's expression.
            c = New ColCat With {.Name = name.Text, .TypeText = "sql_variant", .DataType = "sql_variant", .MaxLen = -1}
            Return name.Render() & " GENERATED ALWAYS AS (" & Render(TSqlRewriter.Rewrite(it.Skip(2).ToList())) & ") VIRTUAL"
        End If
        Dim typeToks As New List(Of Tok)
        While i < it.Count AndAlso it(i).IsName() AndAlso Not IsColumnKeyword(it(i))
            typeToks.Add(it(i))
            i += 1
        End While
        If i < it.Count AndAlso it(i).IsOp("(") Then
            Dim e = MatchParen(it, i)
            typeToks.AddRange(it.GetRange(i, e - i + 1))
            i = e + 1
        End If
        If typeToks.Count = 0 Then typeToks.Add(New Tok(TokKind.Ident, "sql_variant"))
        c = Database.ParseType(RenderOriginal(typeToks))
        c.Name = name.Text
        Dim extra As New List(Of String)
        Dim isPk = False
        While i < it.Count
            Dim k = it(i)
            If k.IsWord("IDENTITY") Then
                c.Identity = True
                c.Nullable = False
                i += 1
                ' The seed and increment in IDENTITY(…) are skipped, so numbering follows SQLite's
                ' AUTOINCREMENT instead of the declared values.
                If i < it.Count AndAlso it(i).IsOp("(") Then i = MatchParen(it, i) + 1
            ElseIf k.IsWord("NOT") AndAlso i + 1 < it.Count AndAlso it(i + 1).IsWord("NULL") Then
                c.Nullable = False
                extra.Add("NOT NULL")
                i += 2
            ElseIf k.IsWord("NULL") Then
                i += 1
            ElseIf k.IsWord("CONSTRAINT") Then
                i += 2
            ElseIf k.IsWord("PRIMARY") Then
                isPk = True
                c.Nullable = False
                i += 2
            ElseIf k.IsWord("UNIQUE") Then
                extra.Add("UNIQUE")
                i += 1
            ElseIf k.IsWord("COLLATE") Then
                ' A declared collation is skipped, and every text column gets NOCASE further on,
                ' so a case-sensitive collation from SQL Server is not kept.
                i += 2
            ElseIf k.IsWord("DEFAULT") Then
                i += 1
                Dim dt As List(Of Tok)
                If it(i).IsOp("(") Then
                    Dim e = MatchParen(it, i)
                    dt = it.GetRange(i, e - i + 1)
                    i = e + 1
                Else
                    Dim st = i
                    i += 1
                    If i < it.Count AndAlso it(i).IsOp("(") Then i = MatchParen(it, i) + 1
                    ' signed number
                    If it(st).IsOp("-") AndAlso i < it.Count AndAlso it(i - 1).IsOp("-") Then i += 1
                    dt = it.GetRange(st, i - st)
                End If
                c.DefaultText = "(" & RenderOriginal(dt) & ")"
                extra.Add("DEFAULT (" & DefaultExpr(dt) & ")")
            ElseIf k.IsWord("REFERENCES") Then
                ' foreign keys are not enforced: skip "REFERENCES t (c) [ON DELETE …]"
                i += 2
                If i < it.Count AndAlso it(i).IsOp("(") Then i = MatchParen(it, i) + 1
                While i + 1 < it.Count AndAlso it(i).IsWord("ON")
                    i += 2
                    While i < it.Count AndAlso (it(i).IsWord("CASCADE") OrElse it(i).IsWord("NO") OrElse it(i).IsWord("ACTION") OrElse it(i).IsWord("SET") OrElse it(i).IsWord("NULL") OrElse it(i).IsWord("DEFAULT"))
                        i += 1
                    End While
                End While
            ElseIf k.IsWord("CHECK") Then
                i += 1
                If i < it.Count AndAlso it(i).IsOp("(") Then i = MatchParen(it, i) + 1
            ElseIf k.IsWord("SPARSE") OrElse k.IsWord("ROWGUIDCOL") OrElse k.IsWord("FILESTREAM") Then
                i += 1
            Else
                Throw New SqlError(102, "Incorrect syntax near '" & k.Text & "'.")
            End If
        End While
        ' An identity column always becomes the INTEGER PRIMARY KEY, whatever its declared type
        ' and whether or not SQL Server's table makes it the key.
        If c.Identity Then Return name.Render() & " INTEGER PRIMARY KEY AUTOINCREMENT"
        Dim decl = Database.DeclForSqlite(c)
        Dim textType = {"char", "varchar", "nchar", "nvarchar", "text", "ntext"}.Contains(c.DataType)
        Dim sb As New StringBuilder(name.Render() & " " & decl)
        If isPk Then sb.Append(" PRIMARY KEY")
        If textType Then sb.Append(" COLLATE NOCASE")
        For Each x In extra
            sb.Append(" "c).Append(x)
        Next
        Return sb.ToString()
    End Function

    Private Function IsColumnKeyword(k As Tok) As Boolean
        If k.Kind <> TokKind.Ident Then Return False
        Select Case k.Up
            Case "IDENTITY", "NOT", "NULL", "CONSTRAINT", "PRIMARY", "UNIQUE", "COLLATE", "DEFAULT", "REFERENCES", "CHECK", "SPARSE", "ROWGUIDCOL", "FILESTREAM"
                Return True
        End Select
        Return False
    End Function

    ''' <summary>A T-SQL default as a SQLite default expression (one that plain sqlite3 can also evaluate).</summary>
    Private Function DefaultExpr(dt As List(Of Tok)) As String
        Dim inner = RenderOriginal(dt).Replace(" ", "").Trim("("c, ")"c).ToLowerInvariant()
        If inner = "getdate" OrElse inner = "getdate(" OrElse inner = "getdate()" OrElse inner = "current_timestamp" OrElse inner = "sysdatetime" Then
            ' These defaults are local time to the second, without the fractional seconds that SQL
            ' Server's datetime keeps.
            Return "strftime('%Y-%m-%d %H:%M:%S','now','localtime')"
        End If
        If inner.StartsWith("newid") Then
            Return "upper(hex(randomblob(4)) || '-' || hex(randomblob(2)) || '-' || hex(randomblob(2)) || '-' || hex(randomblob(2)) || '-' || hex(randomblob(6)))"
        End If
        Return Render(TSqlRewriter.Rewrite(dt))
    End Function

    ''' <summary>
    ''' ALTER TABLE … ADD DEFAULT … FOR col: SQLite cannot alter a column, so the default is written
    ''' into the table's stored CREATE statement (allowed for defaults) and the schema is reloaded.
    ''' </summary>
    Private Sub SetColumnDefault(s As Session, table As String, col As String, expr As List(Of Tok))
        Dim createSql As String
        Using cm = New Microsoft.Data.Sqlite.SqliteCommand("SELECT name, sql FROM sqlite_master WHERE type = 'table' AND name = $n COLLATE NOCASE", s.Cn)
            cm.Parameters.AddWithValue("$n", table)
            Using rd = cm.ExecuteReader()
                If Not rd.Read() Then Throw New SqlError(4902, "Cannot find the object """ & table & """ because it does not exist or you do not have permissions.")
                table = rd.GetString(0)
                createSql = rd.GetString(1)
            End Using
        End Using
        Dim t = Tokenize(createSql)
        Dim open = t.FindIndex(Function(x) x.IsOp("("))
        Dim close = MatchParen(t, open)
        Dim items = Session.SplitTop(t, open + 1, close)
        Dim found = False
        For Each it In items
            If it.Count > 0 AndAlso it(0).IsName() AndAlso String.Equals(it(0).Text, col, StringComparison.OrdinalIgnoreCase) Then
                ' drop an existing DEFAULT
                Dim k = it.FindIndex(Function(x) x.IsWord("DEFAULT"))
                ' An existing default is replaced, whereas SQL Server refuses a second default
                ' constraint on the same column.
                If k > 0 Then
                    Dim e = k + 1
                    If e < it.Count AndAlso it(e).IsOp("(") Then
                        e = MatchParen(it, e) + 1
                    Else
                        If e < it.Count AndAlso (it(e).IsOp("-") OrElse it(e).IsOp("+")) Then e += 1
                        e += 1
                    End If
                    it.RemoveRange(k, e - k)
                End If
                it.AddRange(Tokenize("DEFAULT (" & DefaultExpr(expr) & ")"))
                found = True
            End If
        Next
        If Not found Then Throw New SqlError(1752, "Column '" & col & "' in table '" & table & "' is invalid for creating a default constraint.")
        Dim sb As New StringBuilder(Render(t.GetRange(0, open)) & " (")
        sb.Append(String.Join(", ", items.Select(Function(x) Render(x))))
        sb.Append(")")
        Dim ver As Long
        Using cm = New Microsoft.Data.Sqlite.SqliteCommand("PRAGMA schema_version", s.Cn)
            ver = CLng(cm.ExecuteScalar())
        End Using
        Using cm = New Microsoft.Data.Sqlite.SqliteCommand("PRAGMA writable_schema = ON", s.Cn)
            cm.ExecuteNonQuery()
        End Using
        Try
            Using cm = New Microsoft.Data.Sqlite.SqliteCommand("UPDATE sqlite_master SET sql = $s WHERE type = 'table' AND name = $n", s.Cn)
                cm.Parameters.AddWithValue("$s", sb.ToString())
                cm.Parameters.AddWithValue("$n", table)
                cm.ExecuteNonQuery()
            End Using
            Using cm = New Microsoft.Data.Sqlite.SqliteCommand("PRAGMA schema_version = " & (ver + 1), s.Cn)
                cm.ExecuteNonQuery()
            End Using
        Finally
            Using cm = New Microsoft.Data.Sqlite.SqliteCommand("PRAGMA writable_schema = OFF", s.Cn)
                cm.ExecuteNonQuery()
            End Using
        End Try
        Dim tc = s.Db.FindTable(table)
        If tc IsNot Nothing Then
            Dim c = tc.Columns.FirstOrDefault(Function(x) String.Equals(x.Name, col, StringComparison.OrdinalIgnoreCase))
            If c IsNot Nothing Then
                c.DefaultText = "(" & RenderOriginal(expr) & ")"
                Using cm = New Microsoft.Data.Sqlite.SqliteCommand("UPDATE __tsql_columns SET col_default = $d WHERE table_name = $t AND column_name = $c", s.Cn)
                    cm.Parameters.AddWithValue("$d", c.DefaultText)
                    cm.Parameters.AddWithValue("$t", table)
                    cm.Parameters.AddWithValue("$c", col)
                    cm.ExecuteNonQuery()
                End Using
            End If
        End If
    End Sub

    Private Sub AlterTable(s As Session, t0 As List(Of Tok))
        Dim t = StripStorage(t0)
        Dim tbl = t(2)
        If t.Count > 4 AndAlso t(3).IsWord("ADD") Then
            ' ADD [CONSTRAINT name] DEFAULT (expr) FOR column
            Dim dAt = If(t(4).IsWord("CONSTRAINT"), 6, 4)
            If dAt < t.Count AndAlso t(dAt).IsWord("DEFAULT") Then
                Dim forAt = -1
                Dim dd = 0
                For j = dAt + 1 To t.Count - 1
                    If t(j).IsOp("(") Then dd += 1
                    If t(j).IsOp(")") Then dd -= 1
                    If dd = 0 AndAlso t(j).IsWord("FOR") Then forAt = j : Exit For
                Next
                If forAt > 0 AndAlso forAt + 1 < t.Count Then
                    SetColumnDefault(s, tbl.Text, t(forAt + 1).Text, t.GetRange(dAt + 1, forAt - dAt - 1))
                    Return
                End If
            End If
            ' other constraints: not enforced
            If t(4).IsWord("CONSTRAINT") OrElse t(4).IsWord("PRIMARY") OrElse t(4).IsWord("FOREIGN") OrElse t(4).IsWord("UNIQUE") OrElse t(4).IsWord("CHECK") OrElse t(4).IsWord("DEFAULT") Then Return
            For Each part In Session.SplitTop(t, 4, t.Count)
                If part.Count > 0 AndAlso part(0).IsWord("COLUMN") Then part.RemoveAt(0)
                Dim c As ColCat = Nothing
                Dim def = ColumnDef(s, part, c)
                If c.Identity Then Throw New SqlError(50000, "Adding an IDENTITY column is not supported by the stand-in.")
                ' SQLite: a NOT NULL column added needs a default
                If Not c.Nullable AndAlso c.DefaultText Is Nothing Then def = def.Replace(" NOT NULL", "")
                Exec(s, "ALTER TABLE " & tbl.Render() & " ADD COLUMN " & def)
                s.Db.AddColumns(s.Cn, tbl.Text, New List(Of ColCat) From {c}, False)
            Next
            TypeTriggers(s, tbl.Text, Nothing)
        ElseIf t.Count > 5 AndAlso t(3).IsWord("DROP") AndAlso t(4).IsWord("COLUMN") Then
            TypeTriggers(s, tbl.Text, t(5).Text)
            Exec(s, "ALTER TABLE " & tbl.Render() & " DROP COLUMN " & t(5).Render())
        ElseIf t.Count > 3 AndAlso (t(3).IsWord("DROP") OrElse t(3).IsWord("NOCHECK") OrElse t(3).IsWord("CHECK") OrElse t(3).IsWord("WITH")) Then
            ' constraints: not enforced
        ElseIf t.Count > 4 AndAlso (t(3).IsWord("DISABLE") OrElse t(3).IsWord("ENABLE")) AndAlso t(4).IsWord("TRIGGER") Then
            ' SQLite can't switch a trigger off; the code switches only OBJEDNAVKY_Polozky's, which has none here
        Else
            Throw New SqlError(50000, "This ALTER TABLE form is not supported by the stand-in.")
        End If
    End Sub
End Module
