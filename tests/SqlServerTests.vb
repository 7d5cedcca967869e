Imports System.Data.SqlClient
Imports Xunit

''' <summary>
''' The SQL Server stand-in (stubs/SqlServer) through System.Data.SqlClient. The server runs at
''' IXLEZA_SQL (e.g. "127.0.0.1,14330") with the database IXLEZA_SQL_DB (default IXLEZA).
''' Each test works in its own scratch table and drops it.
''' </summary>
Public Class SqlServerTests

    ''' <summary>
    ''' Reads the server from IXLEZA_SQL and the database from IXLEZA_SQL_DB, falling back to fixed
    ''' defaults when a variable is unset or empty. Connect Timeout=10 makes a missing server fail
    ''' each test within ten seconds, sooner than SqlClient's default of fifteen.
    ''' </summary>
    Private Shared Function ConnectionString() As String
        Dim server = Environment.GetEnvironmentVariable("IXLEZA_SQL")
        If String.IsNullOrEmpty(server) Then server = "127.0.0.1,14330"
        Dim db = Environment.GetEnvironmentVariable("IXLEZA_SQL_DB")
        If String.IsNullOrEmpty(db) Then db = "IXLEZA"
        Return "server=" & server & ";Database=" & db & ";User ID=sa;password=test;Connect Timeout=10"
    End Function

    ''' <summary>
    ''' The caller owns the returned open connection and disposes it with Using. Each test opens its
    ''' own connections, so no connection or transaction state passes between tests.
    ''' </summary>
    Private Shared Function Open() As SqlConnection
        Dim cn As New SqlConnection(ConnectionString())
        cn.Open()
        Return cn
    End Function

    ''' <summary>
    ''' Appends the first 10 of the 32 hex digits of a new GUID in "N" form, which has no dashes.
    ''' For example, "SQLT_Types" becomes "SQLT_Types_" followed by ten hex characters, so repeated
    ''' or parallel runs get distinct scratch tables.
    ''' </summary>
    Private Shared Function ScratchName(prefix As String) As String
        Return prefix & "_" & Guid.NewGuid().ToString("N").Substring(0, 10)
    End Function

    ''' <summary>
    ''' When cn has an open transaction, tr must be that transaction, because SqlClient refuses to
    ''' run a command on such a connection without it.
    ''' </summary>
    Private Shared Sub Exec(cn As SqlConnection, sql As String, Optional tr As SqlTransaction = Nothing)
        Using cm As New SqlCommand(sql, cn, tr)
            cm.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Cleanup for the Finally blocks. It opens its own connection, so it still works when the
    ''' test's connection was disposed or broke. It swallows any error, such as the table never
    ''' having been created because the test failed before its CREATE TABLE.
    ''' </summary>
    Private Shared Sub DropQuietly(table As String)
        Try
            Using cn = Open()
                Exec(cn, "DROP TABLE [" & table & "]")
            End Using
        Catch
        End Try
    End Sub

    <Fact>
    Public Sub ParameterisedInsertThenSelectGivesTheRowBackWithItsTypes()
        Dim t = ScratchName("SQLT_Types")
        Try
            Using cn = Open()
                ' One column per SQL type checked on the way back. Missing is nullable so it can
                ' carry DBNull.
                Exec(cn, "CREATE TABLE dbo.[" & t & "] (ID int NOT NULL PRIMARY KEY, Big bigint, Small smallint, Tiny tinyint, Flag bit, " &
                         "F float, R real, Amount decimal(18, 2), Price money, Name nvarchar(50), Code varchar(20), Created datetime, " &
                         "Day date, Token uniqueidentifier, Data varbinary(max), Note nvarchar(max), Missing int NULL)")
                Dim g = Guid.NewGuid()
                ' Whole seconds only: datetime keeps time in steps of about 3.33 ms, so a value
                ' with milliseconds could come back rounded and fail the equality check further
                ' down.
                Dim created = New DateTime(2024, 2, 29, 13, 45, 10)
                Using cm As New SqlCommand("INSERT INTO [" & t & "] (ID, Big, Small, Tiny, Flag, F, R, Amount, Price, Name, Code, Created, Day, Token, Data, Note, Missing) " &
                                           "VALUES (@ID, @Big, @Small, @Tiny, @Flag, @F, @R, @Amount, @Price, @Name, @Code, @Created, @Day, @Token, @Data, @Note, @Missing)", cn)
                    cm.Parameters.AddWithValue("@ID", 7)
                    ' Larger than Int32.MaxValue, so the value is sent and read as bigint.
                    cm.Parameters.AddWithValue("@Big", 9000000000L)
                    cm.Parameters.AddWithValue("@Small", CShort(-12))
                    ' tinyint is unsigned (0 to 255); a value above 127 shows it is not read back
                    ' as signed.
                    cm.Parameters.AddWithValue("@Tiny", CByte(200))
                    cm.Parameters.AddWithValue("@Flag", True)
                    cm.Parameters.AddWithValue("@F", 1.25R)
                    cm.Parameters.AddWithValue("@R", 0.5F)
                    cm.Parameters.AddWithValue("@Amount", 1234.56D)
                    ' Typed explicitly: AddWithValue would infer decimal from a Decimal and
                    ' nvarchar from a String, not money or varchar.
                    cm.Parameters.Add("@Price", SqlDbType.Money).Value = 99.9D
                    cm.Parameters.AddWithValue("@Name", "Žluťoučký kůň")
                    cm.Parameters.Add("@Code", SqlDbType.VarChar, 20).Value = "ABC-1"
                    cm.Parameters.AddWithValue("@Created", created)
                    ' AddWithValue on a DateTime would infer datetime, so the date type is set
                    ' explicitly.
                    cm.Parameters.Add("@Day", SqlDbType.Date).Value = New DateTime(2024, 3, 1)
                    cm.Parameters.AddWithValue("@Token", g)
                    cm.Parameters.AddWithValue("@Data", New Byte() {1, 2, 3, 250})
                    ' More than the 4000 characters a non-max nvarchar parameter holds, so the
                    ' text must go through as nvarchar(max).
                    cm.Parameters.AddWithValue("@Note", New String("x"c, 5000))
                    cm.Parameters.AddWithValue("@Missing", DBNull.Value)
                    Assert.Equal(1, cm.ExecuteNonQuery())
                End Using
                Using cm As New SqlCommand("SELECT * FROM [" & t & "] WHERE ID = @ID", cn)
                    cm.Parameters.AddWithValue("@ID", 7)
                    Using rd = cm.ExecuteReader()
                        Assert.True(rd.Read())
                        Assert.Equal(7, rd.GetInt32(rd.GetOrdinal("ID")))
                        Assert.Equal(9000000000L, rd.GetInt64(rd.GetOrdinal("Big")))
                        Assert.Equal(CShort(-12), rd.GetInt16(rd.GetOrdinal("Small")))
                        Assert.Equal(CByte(200), rd.GetByte(rd.GetOrdinal("Tiny")))
                        Assert.True(rd.GetBoolean(rd.GetOrdinal("Flag")))
                        Assert.Equal(1.25R, rd.GetDouble(rd.GetOrdinal("F")))
                        Assert.Equal(0.5F, rd.GetFloat(rd.GetOrdinal("R")))
                        Assert.Equal(1234.56D, rd.GetDecimal(rd.GetOrdinal("Amount")))
                        Assert.Equal(99.9D, rd.GetDecimal(rd.GetOrdinal("Price")))
                        Assert.Equal("Žluťoučký kůň", rd.GetString(rd.GetOrdinal("Name")))
                        Assert.Equal("ABC-1", rd.GetString(rd.GetOrdinal("Code")))
                        Assert.Equal(created, rd.GetDateTime(rd.GetOrdinal("Created")))
                        ' A date column reads back as a DateTime at midnight.
                        Assert.Equal(New DateTime(2024, 3, 1), rd.GetDateTime(rd.GetOrdinal("Day")))
                        Assert.Equal(g, rd.GetGuid(rd.GetOrdinal("Token")))
                        Assert.Equal(New Byte() {1, 2, 3, 250}, DirectCast(rd("Data"), Byte()))
                        Assert.Equal(5000, rd.GetString(rd.GetOrdinal("Note")).Length)
                        Assert.True(rd.IsDBNull(rd.GetOrdinal("Missing")))
                        ' ID is the primary key, so exactly one row matches and a second Read
                        ' returns False.
                        Assert.False(rd.Read())
                    End Using
                End Using
            End Using
        Finally
            DropQuietly(t)
        End Try
    End Sub

    <Fact>
    Public Sub TSqlQueryWithTopIsNullNolockDayFirstDateAndConcatenation()
        Dim t = ScratchName("SQLT_Query")
        Try
            Using cn = Open()
                Exec(cn, "CREATE TABLE [" & t & "] (ID int NOT NULL PRIMARY KEY, Jmeno nvarchar(50) NULL, Prijmeni nvarchar(50) NULL, Datum datetime NULL, Pocet int NULL)")
                ' The date literals are day first; the third row's literal has 31 as its first
                ' part, so it parses only when the day comes first.
                Exec(cn, "INSERT INTO [" & t & "] (ID, Jmeno, Prijmeni, Datum, Pocet) VALUES (1, N'Jan', N'Novák', '05.01.2024 08:00:00', 3)")
                Exec(cn, "INSERT INTO [" & t & "] (ID, Jmeno, Prijmeni, Datum, Pocet) VALUES (2, NULL, N'Dvořák', '20.02.2024 10:30:00', NULL)")
                Exec(cn, "INSERT INTO [" & t & "] (ID, Jmeno, Prijmeni, Datum, Pocet) VALUES (3, N'Eva', N'Malá', '31.12.2023 23:59:59', 5)")
                Exec(cn, "INSERT INTO [" & t & "] (ID, Jmeno, Prijmeni, Datum, Pocet) VALUES (4, N'Petr', NULL, '01.03.2024 00:00:00', 1)")
                ' Trace: the WHERE drops row 3, whose date falls before the cutoff. ORDER BY Datum
                ' leaves IDs 1, 2, 4, and TOP 2 keeps 1 and 2. Row 2's NULL Jmeno becomes '',
                ' giving ' Dvořák', and LTRIM removes the leading space. Its NULL Pocet becomes 0
                ' and then 1, while row 1 gives 3 + 1 = 4.
                Dim sql = "SELECT TOP 2 ID, RTRIM(LTRIM(isnull(Jmeno,'') + ' ' + isnull(Prijmeni,''))) as Cele, isnull(Pocet,0) + 1 as Dalsi, Datum " &
                          "FROM dbo.[" & t & "] with (nolock) WHERE Datum >= '01.01.2024 00:00:00' ORDER BY Datum"
                Dim rows As New List(Of String)
                Using cm As New SqlCommand(sql, cn)
                    Using rd = cm.ExecuteReader()
                        While rd.Read()
                            ' Column 2 is an expression, so it is read as an object and converted;
                            ' Convert.ToInt64 accepts whichever integer type the server reports.
                            rows.Add(rd.GetInt32(0) & "|" & rd.GetString(1) & "|" & Convert.ToInt64(rd(2)) & "|" & rd.GetDateTime(3).ToString("yyyy-MM-dd HH:mm"))
                        End While
                    End Using
                End Using
                Assert.Equal(New String() {"1|Jan Novák|4|2024-01-05 08:00", "2|Dvořák|1|2024-02-20 10:30"}, rows.ToArray())
            End Using
        Finally
            DropQuietly(t)
        End Try
    End Sub

    <Fact>
    Public Sub BadQueryRaisesSqlExceptionWithTheEngineMessage()
        Using cn = Open()
            Dim ex = Assert.Throws(Of SqlException)(Sub()
                                                         Using cm As New SqlCommand("SELECT * FROM SQLT_NoSuchTable_x WHERE ID = 1", cn)
                                                             cm.ExecuteReader().Close()
                                                         End Using
                                                     End Sub)
            Assert.Contains("Invalid object name 'SQLT_NoSuchTable_x'", ex.Message)
            ' 208 is SQL Server's error number for an invalid object name.
            Assert.Equal(208, ex.Number)
            ' the connection stays usable after the error
            Using cm As New SqlCommand("SELECT 1 + 1", cn)
                Assert.Equal(2, Convert.ToInt32(cm.ExecuteScalar()))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub RolledBackTransactionLeavesNoRow()
        Dim t = ScratchName("SQLT_Tran")
        Try
            Using cn = Open()
                Exec(cn, "CREATE TABLE [" & t & "] (ID int NOT NULL PRIMARY KEY, Name nvarchar(50) NULL)")
                ' While tr is open, every command on cn has to be given tr.
                Dim tr = cn.BeginTransaction()
                Using cm As New SqlCommand("INSERT INTO [" & t & "] (ID, Name) VALUES (@ID, @Name)", cn, tr)
                    cm.Parameters.AddWithValue("@ID", 1)
                    cm.Parameters.AddWithValue("@Name", "temporary")
                    Assert.Equal(1, cm.ExecuteNonQuery())
                End Using
                Using cm As New SqlCommand("SELECT count(*) FROM [" & t & "]", cn, tr)
                    Assert.Equal(1, Convert.ToInt32(cm.ExecuteScalar()))
                End Using
                ' After the rollback the connection has no pending transaction, so the next
                ' command is built without one.
                tr.Rollback()
                Using cm As New SqlCommand("SELECT count(*) FROM [" & t & "]", cn)
                    Assert.Equal(0, Convert.ToInt32(cm.ExecuteScalar()))
                End Using
            End Using
            ' and from another connection
            Using cn = Open()
                Using cm As New SqlCommand("SELECT count(*) FROM [" & t & "]", cn)
                    Assert.Equal(0, Convert.ToInt32(cm.ExecuteScalar()))
                End Using
            End Using
        Finally
            DropQuietly(t)
        End Try
    End Sub

    <Fact>
    Public Sub NewIdBatchNumbersRowsAndFillsDefaults()
        ' the batch 003 Database.NewID sends, on a table without IDENTITY and one with it
        Dim t = ScratchName("SQLT_NewID")
        Dim ti = ScratchName("SQLT_NewIDi")
        Try
            Using cn = Open()
                ' The NewID batch inserts only ID into a table without IDENTITY. Every other
                ' column must therefore be nullable or have a default; here the defaults fill
                ' CreatedDate and Flag.
                Exec(cn, "CREATE TABLE [" & t & "] (ID int NOT NULL PRIMARY KEY, CreatedDate datetime NULL DEFAULT (getdate()), Flag int NULL DEFAULT ((0)))")
                Exec(cn, "CREATE TABLE [" & ti & "] (ID int IDENTITY(1,1) NOT NULL PRIMARY KEY, Name nvarchar(20) NULL)")
                ' On the empty table Max(ID) is NULL, so isnull gives 0 and the first ID is 1. The
                ' second call finds Max(ID) = 1 and returns 2.
                Assert.Equal(1, NewID(cn, t))
                Assert.Equal(2, NewID(cn, t))
                ' On the IDENTITY table the batch inserts default values and returns
                ' SCOPE_IDENTITY, which also counts 1 and 2.
                Assert.Equal(1, NewID(cn, ti))
                Assert.Equal(2, NewID(cn, ti))
                Using cm As New SqlCommand("SELECT CreatedDate, Flag FROM [" & t & "] WHERE ID = 2", cn)
                    Using rd = cm.ExecuteReader()
                        Assert.True(rd.Read())
                        ' CreatedDate came from getdate(). The five-minute tolerance allows for
                        ' clock differences between the test host and the server.
                        Assert.True(Math.Abs((rd.GetDateTime(0) - DateTime.Now).TotalMinutes) < 5)
                        Assert.Equal(0, rd.GetInt32(1))
                    End Using
                End Using
            End Using
        Finally
            DropQuietly(t)
            DropQuietly(ti)
        End Try
    End Sub

    <Fact>
    Public Sub DeleteWithFromJoinRemovesOnlyTheJoinedRows()
        ' the form of 003's Uzivatele.Uzivatel.Delete, both with and without the first FROM
        Dim t = ScratchName("SQLT_DelO")
        Dim u = ScratchName("SQLT_DelU")
        Try
            Using cn = Open()
                Exec(cn, "CREATE TABLE [" & t & "] (ID int NOT NULL PRIMARY KEY, ID_Uzivatel int NULL)")
                Exec(cn, "CREATE TABLE [" & u & "] (ID int NOT NULL PRIMARY KEY, ID_Uzivatel int NULL)")
                Exec(cn, "INSERT INTO [" & u & "] (ID, ID_Uzivatel) VALUES (10, 1)")
                Exec(cn, "INSERT INTO [" & u & "] (ID, ID_Uzivatel) VALUES (20, 2)")
                Exec(cn, "INSERT INTO [" & t & "] (ID, ID_Uzivatel) VALUES (1, 10)")
                Exec(cn, "INSERT INTO [" & t & "] (ID, ID_Uzivatel) VALUES (2, 20)")
                Exec(cn, "INSERT INTO [" & t & "] (ID, ID_Uzivatel) VALUES (3, 10)")
                ' Trace: only user row 10 has ID_Uzivatel=1, and rows 1 and 3 of t point to 10, so
                ' exactly 2 rows go while row 2 (pointing to 20) stays.
                Using cm As New SqlCommand("DELETE [" & t & "] FROM [" & t & "] JOIN [" & u & "] ON [" & t & "].ID_Uzivatel=[" & u & "].ID WHERE [" & u & "].ID_Uzivatel=1", cn)
                    Assert.Equal(2, cm.ExecuteNonQuery())
                End Using
                ' The aliased DELETE FROM alias FROM form. No user row has ID_Uzivatel=3, so it
                ' deletes nothing; the counts below show that row 2 survived both statements.
                Exec(cn, "DELETE FROM o FROM [" & t & "] AS o INNER JOIN [" & u & "] x ON o.ID_Uzivatel=x.ID WHERE x.ID_Uzivatel=3")
                Using cm As New SqlCommand("SELECT count(*) FROM [" & t & "] WHERE ID=2", cn)
                    Assert.Equal(1, Convert.ToInt32(cm.ExecuteScalar()))
                End Using
                Using cm As New SqlCommand("SELECT count(*) FROM [" & t & "]", cn)
                    Assert.Equal(1, Convert.ToInt32(cm.ExecuteScalar()))
                End Using
            End Using
        Finally
            DropQuietly(t)
            DropQuietly(u)
        End Try
    End Sub

    <Fact>
    Public Sub AliasInBracketsOrQuotesKeepsItsSpaces()
        ' the form of 005 frmCharts: Zahajene.Pocet as [Počet zahájených projektů]
        Using cn = Open()
            ' 4 + 1 has no alias, and GetName returns an empty string for such a column.
            Using cm As New SqlCommand("SELECT 1 AS [Simple], 2 AS [Počet zahájených projektů], 3 AS 'a b', 4 + 1", cn)
                Using rd = cm.ExecuteReader()
                    Assert.Equal(New String() {"Simple", "Počet zahájených projektů", "a b", ""}, Enumerable.Range(0, rd.FieldCount).Select(Function(i) rd.GetName(i)).ToArray())
                End Using
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub TextWrittenIntoTypedColumnsComparesAsItsType()
        Dim t = ScratchName("SQLT_Typed")
        Try
            Using cn = Open()
                Exec(cn, "CREATE TABLE [" & t & "] (ID int NOT NULL PRIMARY KEY, Aktivni bit NULL, Den date NULL, Sazba decimal(18, 2) NULL)")
                ' Text into typed columns. 'True' converts to bit 1. The date column drops the
                ' time, so the stored day equals the day-first literal in the WHERE. decimal(18,
                ' 2) rounds '21.004' to 21.00, which equals 21.
                Exec(cn, "INSERT INTO [" & t & "] (ID, Aktivni, Den, Sazba) VALUES (1, 'True', '2026-12-15 10:00:00', '21.004')")
                Using cm As New SqlCommand("SELECT count(*) FROM [" & t & "] WHERE Aktivni = 1 AND Den = '15.12.2026' AND Sazba = 21", cn)
                    Assert.Equal(1, Convert.ToInt32(cm.ExecuteScalar()))
                End Using
            End Using
        Finally
            DropQuietly(t)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the same batch in its own ReadCommitted transaction and commits before returning. The
    ''' batch counts identity columns of the dbo table in INFORMATION_SCHEMA: with none it inserts
    ''' Max(ID) + 1 and selects it; otherwise it inserts default values and selects SCOPE_IDENTITY.
    ''' </summary>
    Private Shared Function NewID(cn As SqlConnection, Table As String) As Integer
        Dim trn = cn.BeginTransaction(IsolationLevel.ReadCommitted)
        ' The name appears in two contexts, so it is escaped twice. Doubling ] keeps it valid
        ' inside [ ], and doubling ' keeps it valid inside the quoted literal of the
        ' INFORMATION_SCHEMA lookup.
        Dim sTable As String = Replace(Table, "]", "]]")
        Dim sTableName As String = Replace(Table, "'", "''")
        Dim sText = "DECLARE @IndentON int " _
            & "SELECT @IndentON = (SELECT CASE WHEN isnull((SELECT count(*) FROM INFORMATION_SCHEMA.COLUMNS " _
            & "WHERE TABLE_SCHEMA = 'dbo' and COLUMNPROPERTY(object_id(TABLE_NAME), COLUMN_NAME, 'IsIdentity') = 1 " _
            & " and table_name='" + sTableName + "'),0) > 0 THEN 1 ELSE 0 END ) " _
            & "IF @IndentON = 0 " _
            & "   BEGIN " _
            & "		DECLARE @ID int ; SET @ID = isnull((SELECT Max(ID) FROM [" + sTable + "]),0) + 1 ; INSERT INTO [" + sTable + "] (ID) SELECT @ID ; SELECT @ID " _
            & "   END " _
            & "ELSE " _
            & "   BEGIN " _
            & "		INSERT INTO [" + sTable + "] Default Values " _
            & " SELECT SCOPE_IDENTITY() " _
            & "   END "
        Using cm As New SqlCommand(sText, cn, trn)
            ' SCOPE_IDENTITY returns numeric rather than int, so Convert.ToInt32 is used; it
            ' handles both that and the int @ID from the other branch.
            Dim id = Convert.ToInt32(cm.ExecuteScalar())
            trn.Commit()
            Return id
        End Using
    End Function
End Class
