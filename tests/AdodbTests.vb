' Tests of the ADODB stand-in (stubs/ADODB) against the SQL Server stand-in (stubs/SqlServer).
' The run script starts the stand-in on loopback; its address comes from IXLEZA_SQL (default 127.0.0.1,14330),
' the database from IXLEZA_SQL_DB (default IXLEZA). Each test makes a scratch table of its own and drops it.
Imports Xunit

Namespace Tests

    Public Class AdodbTests

        ''' <summary>
        ''' An unset or empty IXLEZA_SQL falls back to loopback port 14330, written in SQL Server's
        ''' "host,port" form.
        ''' </summary>
        Private Shared Function Server() As String
            Dim s = Environment.GetEnvironmentVariable("IXLEZA_SQL")
            If String.IsNullOrEmpty(s) Then s = "127.0.0.1,14330"
            Return s
        End Function

        ''' <summary>
        ''' An unset or empty IXLEZA_SQL_DB falls back to the database IXLEZA.
        ''' </summary>
        Private Shared Function DatabaseName() As String
            Dim s = Environment.GetEnvironmentVariable("IXLEZA_SQL_DB")
            If String.IsNullOrEmpty(s) Then s = "IXLEZA"
            Return s
        End Function

        ' The connection string as 001's frmConnect builds it (Get_ConnectionString), opened the way its
        ' TestScript opens it: a ConnectionClass with a timeout, user and password as arguments.
        Private Shared Function OpenConnection() As ADODB.Connection
            Dim cn As ADODB.Connection = New ADODB.ConnectionClass
            ' The timeout is set before Open so that it applies to that Open. Three seconds keeps
            ' a failed connect short.
            cn.ConnectionTimeout = 3
            ' The login is passed as Open's user and password arguments (sa / sa), next to the
            ' User ID that is written in the string.
            cn.Open("Provider=SQLOLEDB.1;Persist Security Info=False;User ID=Administrator;Initial Catalog=" & DatabaseName() & ";Data Source=" & Server() & ";Pooling=False", "sa", "sa")
            Return cn
        End Function

        ' A scratch table with an identity ID (as the code's tables have) and three rows a, b, c.
        Private Shared Function NewTable(cn As ADODB.Connection) As String
            ' A 10-character piece of a GUID keeps the tables of tests running at the same time
            ' apart.
            Dim name = "ADO_T_" & Guid.NewGuid().ToString("N").Substring(0, 10)
            ' The identity starts at 1, so a, b and c get IDs 1, 2 and 3, and the next row added
            ' gets 4.
            cn.Execute("CREATE TABLE " & name & " (ID int IDENTITY(1,1) NOT NULL PRIMARY KEY, Nazev nvarchar(50) NULL, Pocet int NULL)")
            cn.Execute("INSERT INTO " & name & " (Nazev, Pocet) VALUES ('a', 1)")
            cn.Execute("INSERT INTO " & name & " (Nazev, Pocet) VALUES ('b', 2)")
            cn.Execute("INSERT INTO " & name & " (Nazev, Pocet) VALUES ('c', 3)")
            Return name
        End Function

        ''' <summary>
        ''' DropTable also closes the connection. An error from DROP is swallowed so Close still
        ''' runs and the test's own failure isn't hidden.
        ''' </summary>
        Private Shared Sub DropTable(cn As ADODB.Connection, name As String)
            Try
                cn.Execute("DROP TABLE " & name)
            Catch
            End Try
            cn.Close()
        End Sub

        ''' <summary>
        ''' Names reads Nazev in ID order with a forward-only, read-only recordset and joins the
        ''' values with commas, e.g. "a,B2,c". The &amp; "" turns a null field into an empty string.
        ''' </summary>
        Private Shared Function Names(cn As ADODB.Connection, table As String) As String
            Dim rs As New ADODB.Recordset
            rs.Open("SELECT Nazev FROM " & table & " ORDER BY ID", cn, ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockReadOnly)
            Dim out As New List(Of String)
            Do While Not rs.EOF
                out.Add(rs.Fields("Nazev").Value & "")
                rs.MoveNext()
            Loop
            rs.Close()
            Return String.Join(",", out)
        End Function

        <Fact>
        Public Sub Recordset_WalksAllRowsInOrder()
            Dim cn = OpenConnection()
            Dim t = NewTable(cn)
            Try
                Dim rs As New ADODB.Recordset
                ' A dynamic cursor with optimistic locking is opened, so RecordCount must give 3
                ' and the cursor can move back later.
                rs.Open("SELECT * FROM " & t & " ORDER BY ID", cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                Assert.Equal(3, rs.RecordCount)
                Assert.False(rs.BOF)
                Dim seen As New List(Of String)
                Do While Not rs.EOF
                    seen.Add(rs("Nazev").Value & "")
                    rs.MoveNext()
                Loop
                Assert.Equal({"a", "b", "c"}, seen.ToArray())
                ' The loop leaves the cursor at EOF, so one MovePrevious must land on the last
                ' row, c.
                rs.MovePrevious()
                Assert.Equal("c", CStr(rs.Fields("Nazev").Value))
                rs.MoveFirst()
                ' AbsolutePosition counts from 1, so the first row is 1.
                Assert.Equal(1, rs.AbsolutePosition)
                Assert.Equal(1, CInt(rs.Fields("Pocet").Value))
                rs.Close()
                Assert.Equal(CInt(ADODB.ObjectStateEnum.adStateClosed), rs.State)
            Finally
                DropTable(cn, t)
            End Try
        End Sub

        <Fact>
        Public Sub AddNewAndUpdate_StoresRowAndGivesItsNewID()
            Dim cn = OpenConnection()
            Dim t = NewTable(cn)
            Try
                Dim rs As New ADODB.Recordset
                ' No row has ID -1, because identities start at 1. This gives an empty but
                ' updatable recordset to add into.
                rs.Open("SELECT * FROM " & t & " WHERE ID=-1", cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                Assert.True(rs.EOF)
                rs.AddNew()
                rs("Nazev").Value = "nový"
                ' Pocet is given the string "7", so the int column must take it converted to 7.
                rs.Fields("Pocet").Value = "7"
                rs.Update()
                ' After Update, the ID field must hold the identity the server gave the new row:
                ' 4, after a, b and c.
                Dim id As Integer = rs("ID").Value
                rs.Close()
                Assert.Equal(4, id)
                Dim chk = cn.Execute("SELECT Nazev, Pocet FROM " & t & " WHERE ID=" & id)
                Assert.False(chk.EOF)
                Assert.Equal("nový", CStr(chk.Fields("Nazev").Value))
                Assert.Equal(7, CInt(chk.Fields("Pocet").Value))
            Finally
                DropTable(cn, t)
            End Try
        End Sub

        <Fact>
        Public Sub ChangedFieldAndUpdate_ChangesThatRowOnly()
            Dim cn = OpenConnection()
            Dim t = NewTable(cn)
            Try
                Dim rs As New ADODB.Recordset
                rs.Open("SELECT * FROM " & t & " WHERE Nazev='b'", cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                ' This assigns through the field's default property, the same as setting .Value.
                rs("Nazev") = "B2"
                rs.Update()
                rs.Close()
                Assert.Equal("a,B2,c", Names(cn, t))
            Finally
                DropTable(cn, t)
            End Try
        End Sub

        <Fact>
        Public Sub Delete_RemovesTheRow()
            Dim cn = OpenConnection()
            Dim t = NewTable(cn)
            Try
                Dim rs As New ADODB.Recordset
                rs.Open("SELECT * FROM " & t & " ORDER BY ID", cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                rs.MoveNext()
                ' The cursor is on b (ID 2) when it is deleted. The next MoveNext must reach c.
                rs.Delete()
                rs.MoveNext()
                Assert.Equal("c", CStr(rs("Nazev").Value))
                rs.Close()
                Assert.Equal("a,c", Names(cn, t))
            Finally
                DropTable(cn, t)
            End Try
        End Sub

        <Fact>
        Public Sub CommandWithParameters_SelectsByMarker()
            Dim cn = OpenConnection()
            Dim t = NewTable(cn)
            Try
                Dim cmd As New ADODB.Command
                cmd.ActiveConnection = cn
                ' The ? markers are bound in the order the parameters are appended: Od = 2, then
                ' Bez = "c". Only b has Pocet >= 2 and Nazev <> 'c'.
                cmd.CommandText = "SELECT * FROM " & t & " WHERE Pocet >= ? AND Nazev <> ?"
                cmd.Parameters.Append(cmd.CreateParameter("Od", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 4, 2))
                cmd.Parameters.Append(cmd.CreateParameter("Bez", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 1, "c"))
                Dim rs As New ADODB.Recordset
                ' The command is the source and the connection argument is left out, so the
                ' command's ActiveConnection is used.
                rs.Open(cmd, , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                Assert.Equal(1, rs.RecordCount)
                Assert.Equal("b", rs("Nazev").Value & "")
                rs.Close()
            Finally
                DropTable(cn, t)
            End Try
        End Sub

        <Fact>
        Public Sub BadStatement_RaisesTheServersError()
            Dim cn = OpenConnection()
            Try
                ' The misspelled statement must raise an exception that carries a message.
                Dim ex = Assert.ThrowsAny(Of Exception)(Sub() cn.Execute("SELEC * FRM nowhere"))
                Assert.False(String.IsNullOrEmpty(ex.Message))
                Dim rs As New ADODB.Recordset
                Dim ex2 = Assert.ThrowsAny(Of Exception)(Sub() rs.Open("SELECT * FROM ADO_no_such_table", cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic))
                ' The error for a missing table must name that table.
                Assert.Contains("ADO_no_such_table", ex2.Message)
            Finally
                cn.Close()
            End Try
        End Sub

        <Fact>
        Public Sub ReadOnlyRecordset_RefusesChanges()
            Dim cn = OpenConnection()
            Dim t = NewTable(cn)
            Try
                Dim rs As New ADODB.Recordset
                rs.Open("SELECT * FROM " & t, cn, ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockReadOnly)
                ' A read-only, forward-only recordset must refuse both a field change and AddNew.
                ' Names then shows the rows unchanged.
                Assert.ThrowsAny(Of Exception)(Sub() rs.Fields("Nazev").Value = "x")
                Assert.ThrowsAny(Of Exception)(Sub() rs.AddNew())
                rs.Close()
                Assert.Equal("a,b,c", Names(cn, t))
            Finally
                DropTable(cn, t)
            End Try
        End Sub

        ' 003's rights editor leaves an unset date as Nothing (Date.MinValue); COM hands it to ADO as its zero date.
        <Fact>
        Public Sub EmptyDateField_IsWrittenAsComZeroDate()
            Dim cn = OpenConnection()
            Dim t = NewTable(cn)
            Try
                cn.Execute("ALTER TABLE " & t & " ADD Datum datetime NULL")
                Dim rs As New ADODB.Recordset
                rs.Open("SELECT * FROM " & t & " WHERE Nazev='b'", cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                ' Date.MinValue goes to the nullable datetime column and must come back as COM's
                ' zero date, not as null or an error.
                rs.Fields("Datum").Value = Date.MinValue
                rs.Update()
                rs.Close()
                Dim chk = cn.Execute("SELECT Datum FROM " & t & " WHERE Nazev='b'")
                Assert.Equal(New Date(1899, 12, 30), CDate(chk.Fields("Datum").Value))
            Finally
                DropTable(cn, t)
            End Try
        End Sub

        ' 001's frmConnect.TestScript: a test open with a 3 s timeout that is closed again, then the kept
        ' connection with ConnectionTimeout 5000000, which must open and run statements.
        <Fact>
        Public Sub ConnectTestAsTestScript_OpensClosesAndReopens()
            Dim oConn = OpenConnection()
            Assert.Equal(CInt(ADODB.ObjectStateEnum.adStateOpen), oConn.State)
            oConn.Close()
            Assert.Equal(CInt(ADODB.ObjectStateEnum.adStateClosed), oConn.State)
            Dim kept As ADODB.Connection = New ADODB.ConnectionClass
            ' A timeout this large must still be accepted, and the connection must open and run a
            ' statement.
            kept.ConnectionTimeout = 5000000
            kept.Open("Provider=SQLOLEDB.1;Persist Security Info=False;User ID=Administrator;Initial Catalog=" & DatabaseName() & ";Data Source=" & Server() & ";Pooling=False", "sa", "sa")
            Dim rs = kept.Execute("SELECT 40 + 2 AS N")
            Assert.Equal(42, CInt(rs.Fields("N").Value))
            kept.Close()
        End Sub

        <Fact>
        Public Sub OpenOnAClosedPort_Fails()
            Dim cn As ADODB.Connection = New ADODB.ConnectionClass
            cn.ConnectionTimeout = 3
            ' Nothing is expected on loopback port 1, so Open must throw within the 3-second
            ' timeout and leave State closed.
            Assert.ThrowsAny(Of Exception)(Sub() cn.Open("Provider=SQLOLEDB.1;Persist Security Info=False;User ID=Administrator;Initial Catalog=X;Data Source=127.0.0.1,1;Pooling=False", "sa", "sa"))
            Assert.Equal(CInt(ADODB.ObjectStateEnum.adStateClosed), cn.State)
        End Sub

    End Class

End Namespace
