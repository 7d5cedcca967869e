' Stand-in for Microsoft SQL Server: one database = one SQLite file, with a catalogue of the
' declared T-SQL column types (kept in the table __tsql_columns of that file).
Imports System.IO
Imports Microsoft.Data.Sqlite

Public Class ColCat
    Public Name As String
    Public TypeText As String       ' as declared, e.g. nvarchar(50)
    Public DataType As String       ' base name, e.g. nvarchar
    Public MaxLen As Integer        ' -1 = max
    Public Prec As Integer
    Public Scale As Integer
    Public Identity As Boolean
    Public Nullable As Boolean = True
    Public DefaultText As String
End Class

Public Class TableCat
    Public Name As String
    Public ObjectId As Integer
    Public Columns As New List(Of ColCat)
End Class

Public Class Database
    Public ReadOnly Name As String
    Public ReadOnly FilePath As String
    Private ReadOnly tables As New Dictionary(Of String, TableCat)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly gate As New Object

    Private Shared ReadOnly open As New Dictionary(Of String, Database)(StringComparer.OrdinalIgnoreCase)
    Public Shared DataFolder As String = "."

    Public Shared Function GetDatabase(name As String) As Database
        SyncLock open
            Dim db As Database = Nothing
            If Not open.TryGetValue(name, db) Then
                db = New Database(name)
                open(name) = db
            End If
            Return db
        End SyncLock
    End Function

    Private Sub New(n As String)
        Name = n
        For Each c In Path.GetInvalidFileNameChars()
            n = n.Replace(c, "_"c)
        Next
        FilePath = Path.Combine(DataFolder, n & ".db")
        Using cn = OpenRaw()
            Exec(cn, "PRAGMA journal_mode=WAL")
            Exec(cn, "CREATE TABLE IF NOT EXISTS __tsql_columns (table_name TEXT COLLATE NOCASE, column_name TEXT COLLATE NOCASE, ordinal INTEGER, type_text TEXT, data_type TEXT, max_len INTEGER, num_prec INTEGER, num_scale INTEGER, is_identity INTEGER, is_nullable INTEGER, col_default TEXT)")
            Exec(cn, "DROP VIEW IF EXISTS INFORMATION_SCHEMA_COLUMNS")
            ' TABLE_SCHEMA is always 'dbo' here, whereas SQL Server reports the schema each table
            ' belongs to.
            Exec(cn, "CREATE VIEW INFORMATION_SCHEMA_COLUMNS AS SELECT '" & Name.Replace("'", "''") & "' AS TABLE_CATALOG, 'dbo' AS TABLE_SCHEMA, table_name AS TABLE_NAME, column_name AS COLUMN_NAME, ordinal AS ORDINAL_POSITION, col_default AS COLUMN_DEFAULT, CASE WHEN is_nullable THEN 'YES' ELSE 'NO' END AS IS_NULLABLE, data_type AS DATA_TYPE, CASE WHEN data_type LIKE '%char%' OR data_type LIKE '%binary%' OR data_type LIKE '%text%' THEN max_len END AS CHARACTER_MAXIMUM_LENGTH, num_prec AS NUMERIC_PRECISION, num_scale AS NUMERIC_SCALE FROM __tsql_columns")
            Exec(cn, "DROP VIEW IF EXISTS INFORMATION_SCHEMA_TABLES")
            ' Tables whose names start with SYS, sqlite or two underscores are left out of this
            ' view. SQLite's LIKE ignores ASCII case, so a user table such as System_Log is not
            ' listed either, though SQL Server would list it.
            Exec(cn, "CREATE VIEW INFORMATION_SCHEMA_TABLES AS SELECT '" & Name.Replace("'", "''") & "' AS TABLE_CATALOG, 'dbo' AS TABLE_SCHEMA, name AS TABLE_NAME, CASE type WHEN 'view' THEN 'VIEW' ELSE 'BASE TABLE' END AS TABLE_TYPE FROM sqlite_master WHERE type IN ('table','view') AND name NOT LIKE '\_\_%' ESCAPE '\' AND name NOT LIKE 'sqlite%' AND name NOT LIKE 'INFORMATION_SCHEMA%' AND name NOT LIKE 'SYS%'")
            Exec(cn, "DROP VIEW IF EXISTS SYS_TABLES")
            Exec(cn, "CREATE VIEW SYS_TABLES AS SELECT name, rowid AS object_id, 'U' AS type FROM sqlite_master WHERE type='table' AND name NOT LIKE '\_\_%' ESCAPE '\' AND name NOT LIKE 'sqlite%'")
            Exec(cn, "DROP VIEW IF EXISTS SYS_OBJECTS")
            Exec(cn, "CREATE VIEW SYS_OBJECTS AS SELECT name, rowid AS object_id, CASE type WHEN 'view' THEN 'V' ELSE 'U' END AS type FROM sqlite_master WHERE type IN ('table','view') AND name NOT LIKE '\_\_%' ESCAPE '\' AND name NOT LIKE 'sqlite%'")
            Exec(cn, "DROP VIEW IF EXISTS sysobjects")
            Exec(cn, "CREATE VIEW sysobjects AS SELECT name, rowid AS id, CASE type WHEN 'view' THEN 'V' ELSE 'U' END AS xtype, CASE type WHEN 'view' THEN 'V' ELSE 'U' END AS type FROM sqlite_master WHERE type IN ('table','view') AND name NOT LIKE '\_\_%' ESCAPE '\' AND name NOT LIKE 'sqlite%'")
            Exec(cn, "DROP VIEW IF EXISTS SYS_COLUMNS")
            Exec(cn, "CREATE VIEW SYS_COLUMNS AS SELECT c.column_name AS name, m.rowid AS object_id, c.ordinal AS column_id, c.is_identity AS is_identity, c.is_nullable AS is_nullable FROM __tsql_columns c JOIN sqlite_master m ON m.name = c.table_name COLLATE NOCASE")
            Using cm = New SqliteCommand("SELECT table_name, column_name, type_text, data_type, max_len, num_prec, num_scale, is_identity, is_nullable, col_default FROM __tsql_columns ORDER BY table_name, ordinal", cn)
                Using rd = cm.ExecuteReader()
                    While rd.Read()
                        Dim tc = GetOrAddTable(rd.GetString(0))
                        tc.Columns.Add(New ColCat With {.Name = rd.GetString(1), .TypeText = rd.GetString(2), .DataType = rd.GetString(3),
                                       .MaxLen = rd.GetInt32(4), .Prec = rd.GetInt32(5), .Scale = rd.GetInt32(6), .Identity = rd.GetInt32(7) <> 0,
                                       .Nullable = rd.GetInt32(8) <> 0, .DefaultText = If(rd.IsDBNull(9), Nothing, rd.GetString(9))})
                    End While
                End Using
            End Using
        End Using
    End Sub

    Public Function OpenRaw() As SqliteConnection
        Dim cn As New SqliteConnection(New SqliteConnectionStringBuilder With {.DataSource = FilePath, .Mode = SqliteOpenMode.ReadWriteCreate, .DefaultTimeout = 30, .Pooling = False}.ToString())
        cn.Open()
        Return cn
    End Function

    Private Shared Sub Exec(cn As SqliteConnection, sql As String)
        Using cm = New SqliteCommand(sql, cn)
            cm.ExecuteNonQuery()
        End Using
    End Sub

    Private Function GetOrAddTable(n As String) As TableCat
        Dim tc As TableCat = Nothing
        If Not tables.TryGetValue(n, tc) Then
            ' The object id is worked out from the name's hash code each time the catalogue is
            ' loaded. It is not stored in the database file the way SQL Server stores a table's
            ' object_id.
            tc = New TableCat With {.Name = n, .ObjectId = 1000 + Math.Abs(StringComparer.OrdinalIgnoreCase.GetHashCode(n) Mod 1000000000)}
            tables(n) = tc
        End If
        Return tc
    End Function

    Public Function FindTable(n As String) As TableCat
        SyncLock gate
            Dim tc As TableCat = Nothing
            If n IsNot Nothing Then tables.TryGetValue(n, tc)
            Return tc
        End SyncLock
    End Function

    Public Function FindTableById(id As Long) As TableCat
        SyncLock gate
            For Each tc In tables.Values
                If tc.ObjectId = id Then Return tc
            Next
            Return Nothing
        End SyncLock
    End Function

    ''' <summary>Records the columns of a created table (inside the caller's transaction).</summary>
    Public Sub AddColumns(cn As SqliteConnection, tableName As String, cols As List(Of ColCat), replaceAll As Boolean)
        SyncLock gate
            If replaceAll Then
                RemoveTable(cn, tableName)
            End If
            Dim tc = GetOrAddTable(tableName)
            For Each c In cols
                tc.Columns.RemoveAll(Function(x) String.Equals(x.Name, c.Name, StringComparison.OrdinalIgnoreCase))
                tc.Columns.Add(c)
                Using cm = New SqliteCommand("INSERT INTO __tsql_columns VALUES ($t,$c,$o,$tt,$dt,$ml,$p,$s,$i,$n,$d)", cn)
                    cm.Parameters.AddWithValue("$t", tableName)
                    cm.Parameters.AddWithValue("$c", c.Name)
                    cm.Parameters.AddWithValue("$o", tc.Columns.Count)
                    cm.Parameters.AddWithValue("$tt", c.TypeText)
                    cm.Parameters.AddWithValue("$dt", c.DataType)
                    cm.Parameters.AddWithValue("$ml", c.MaxLen)
                    cm.Parameters.AddWithValue("$p", c.Prec)
                    cm.Parameters.AddWithValue("$s", c.Scale)
                    cm.Parameters.AddWithValue("$i", If(c.Identity, 1, 0))
                    cm.Parameters.AddWithValue("$n", If(c.Nullable, 1, 0))
                    cm.Parameters.AddWithValue("$d", If(c.DefaultText, CObj(DBNull.Value)))
                    cm.ExecuteNonQuery()
                End Using
            Next
        End SyncLock
    End Sub

    Public Sub RemoveTable(cn As SqliteConnection, tableName As String)
        SyncLock gate
            tables.Remove(tableName)
            Using cm = New SqliteCommand("DELETE FROM __tsql_columns WHERE table_name = $t", cn)
                cm.Parameters.AddWithValue("$t", tableName)
                cm.ExecuteNonQuery()
            End Using
        End SyncLock
    End Sub

    ''' <summary>Type of a table column as SQLite declares it (the T-SQL name without parentheses).</summary>
    Public Shared Function DeclForSqlite(c As ColCat) As String
        Select Case c.DataType
            Case "decimal", "numeric"
                Return c.DataType & "_" & c.Prec & "_" & c.Scale
            Case "char", "varchar", "nchar", "nvarchar", "binary", "varbinary"
                Return c.DataType & "_" & If(c.MaxLen < 0, "max", c.MaxLen.ToString())
            Case "real"
                ' a bare "real" or "text" comes back from the reader as the generic REAL / TEXT
                Return "real_24"
            Case "text"
                Return "text_max"
            Case Else
                Return c.DataType
        End Select
    End Function

    ''' <summary>Parses a T-SQL type text such as "nvarchar(50)" or "decimal(18, 2)".</summary>
    Public Shared Function ParseType(typeText As String) As ColCat
        Dim c As New ColCat With {.TypeText = typeText.Trim()}
        Dim s = typeText.Trim().ToLowerInvariant().Replace("[", "").Replace("]", "")
        Dim args As String = Nothing
        Dim p = s.IndexOf("("c)
        If p >= 0 Then
            args = s.Substring(p + 1).TrimEnd(")"c, " "c)
            s = s.Substring(0, p).Trim()
        End If
        If s.StartsWith("national ") Then s = "n" & s.Substring(9).Replace("character varying", "varchar").Replace("character", "char")
        If s = "character varying" Then s = "varchar"
        If s = "character" Then s = "char"
        If s = "double precision" Then s = "float"
        If s = "integer" Then s = "int"
        If s = "dec" Then s = "decimal"
        c.DataType = s
        Select Case s
            Case "decimal", "numeric"
                c.Prec = 18 : c.Scale = 0
                If args IsNot Nothing Then
                    Dim a = args.Split(","c)
                    c.Prec = CInt(Val(a(0)))
                    If a.Length > 1 Then c.Scale = CInt(Val(a(1)))
                End If
            Case "money" : c.Prec = 19 : c.Scale = 4
            Case "smallmoney" : c.Prec = 10 : c.Scale = 4
            Case "char", "varchar", "nchar", "nvarchar", "binary", "varbinary"
                c.MaxLen = 1
                If args IsNot Nothing Then c.MaxLen = If(args.Trim() = "max", -1, CInt(Val(args)))
            Case "text", "ntext", "image", "xml"
                ' SQL Server's catalogue gives text, ntext and image a fixed maximum length rather
                ' than -1, which it reports only for the (max) types and xml.
                c.MaxLen = -1
            Case "int" : c.Prec = 10
            Case "bigint" : c.Prec = 19
            Case "smallint" : c.Prec = 5
            Case "tinyint" : c.Prec = 3
            Case "float" : c.Prec = 53
            Case "real" : c.Prec = 24
        End Select
        Return c
    End Function
End Class
