' Tests of 003 Core's foundation: data access (Database), texts (Translator), the grid
' (IxleZaGrid) and the find bar's saved layouts, and small windows (message box, lock editor,
' progress overlay), through Core's own code against the SQL Server stand-in (env IXLEZA_SQL,
' IXLEZA_SQL_DB; login from IXLEZA_SQL_USER / IXLEZA_SQL_PWD, default sa / sa).
Imports Xunit
Imports Core
Imports Core.NETCore

Namespace Tests

    Public Class CoreTests

        ''' <summary>
        ''' The lock serialises Connect, because xUnit may run test classes in parallel and several
        ''' tests call Connect.
        ''' </summary>
        Private Shared ReadOnly Lock As New Object
        ''' <summary>
        ''' This holds the ADO connection that this class last handed to Core. It is compared by
        ''' reference to see whether Core still holds it.
        ''' </summary>
        Private Shared Ado As ADODB.Connection

        ''' <summary>
        ''' Hands Core its connection the way the program does: mdCurrent.SetConnection with an ADO
        ''' connection and the connect file (again when another test set its own).
        ''' </summary>
        Friend Shared Sub Connect()
            SyncLock Lock
                ' The connection is reused only while Core still holds this exact object. If
                ' another test called SetConnection with its own connection, this test connects
                ' again.
                If Ado IsNot Nothing AndAlso CurrentConnection.mdCurrent.ADO Is Ado Then Return
                Dim Server As String = If(Environment.GetEnvironmentVariable("IXLEZA_SQL"), "127.0.0.1,14330")
                Dim Db As String = If(Environment.GetEnvironmentVariable("IXLEZA_SQL_DB"), "IXLEZA")
                Dim User As String = If(Environment.GetEnvironmentVariable("IXLEZA_SQL_USER"), "sa")
                Dim Pwd As String = If(Environment.GetEnvironmentVariable("IXLEZA_SQL_PWD"), "sa")
                ' The ConnectFile carries the same server, database and login as the ADO string,
                ' so any Core code that reads the connect file sees the same values.
                Dim cf As New Core.DBConnector.DBConnector.ConnectFile
                cf.DBServerName = Server
                cf.DBDatabaseName = Db
                cf.DBUserName = User
                cf.DBUserPwd = Pwd
                Ado = New ADODB.Connection
                ' The ADO connection is opened through the SQLOLEDB provider with SQL Server
                ' authentication.
                Ado.Open("Provider=SQLOLEDB;Data Source=" & Server & ";Initial Catalog=" & Db & ";User ID=" & User & ";Password=" & Pwd)
                CurrentConnection.mdCurrent.SetConnection(Ado, cf)
            End SyncLock
        End Sub

        ''' <summary>
        ''' Runs a query on Core's Database.Connection and returns its first column of the first
        ''' row. ExecuteScalar gives Nothing when there are no rows and DBNull for a NULL value.
        ''' Database.Close runs in Finally, so it also runs after an error.
        ''' </summary>
        Friend Shared Function Scalar(ByVal Sql As String) As Object
            Dim cmd As New SqlClient.SqlCommand(Sql, Database.Connection)
            Try
                Return cmd.ExecuteScalar()
            Finally
                Database.Close(cmd)
            End Try
        End Function

        ''' <summary>
        ''' This is the same pattern as Scalar, but for statements that return no value.
        ''' </summary>
        Friend Shared Sub Execute(ByVal Sql As String)
            Dim cmd As New SqlClient.SqlCommand(Sql, Database.Connection)
            Try
                cmd.ExecuteNonQuery()
            Finally
                Database.Close(cmd)
            End Try
        End Sub

        <Fact>
        Public Sub SqlLiteralsReadBackAsTheSameValues()
            Connect()
            ' 29 February 2024 with non-zero seconds is used because exact equality then requires
            ' cSQLDat to keep the seconds. Day 29 also cannot be read as a month, so a day/month
            ' mix-up would fail.
            Dim d As New Date(2024, 2, 29, 13, 45, 7)
            Dim n As Double = 1234.5678
            Dim s As String = "O'Brien [test] čšř"
            ' Random.Next(1, 99999) returns 1 to 99998, so the IDs are 900001 to 999998. Any
            ' leftover row with that ID is deleted before the insert.
            Dim ID As Integer = 900000 + New Random().Next(1, 99999)
            Execute("DELETE FROM _Sysevents WHERE ID_Event=" & ID)
            ' cSQLDat returns a complete SQL literal, so no quotes are added around it. The
            ' string, in contrast, is wrapped in quotes here around CorrectSQLString's result.
            Execute("INSERT INTO _Sysevents (ID_Event, Datum, UsersDestination) VALUES (" & ID & ", " & Database.cSQLDat(d) & ", '" & Database.CorrectSQLString(s) & "')")
            Assert.Equal(d, CDate(Scalar("SELECT Datum FROM _Sysevents WHERE ID_Event=" & ID)))
            ' CorrectSQLString doubles the quote and strips the brackets.
            Assert.Equal("O'Brien test čšř", CStr(Scalar("SELECT UsersDestination FROM _Sysevents WHERE ID_Event=" & ID)))
            ' The third argument compares the two numbers to 6 decimal places.
            Assert.Equal(n, CDbl(Scalar("SELECT " & Database.cSQLnum(n))), 6)
            ' cSQLnum with 2 decimals rounds 2.345678 to 2.35.
            Assert.Equal(2.35, CDbl(Scalar("SELECT " & Database.cSQLnum(2.345678, 2))), 6)
            ' Nothing as a Date is Date.MinValue in VB. cSQLDat must turn it into the unquoted
            ' word Null rather than a date literal.
            Assert.Equal("Null", Database.cSQLDat(Nothing))
            Execute("DELETE FROM _Sysevents WHERE ID_Event=" & ID)
        End Sub

        <Fact>
        Public Sub NewIDGivesANewRow()
            Connect()
            ' isnull(..., 0) makes an empty table count as 0, so the first NewID would then be 1.
            Dim Before As Integer = CInt(Scalar("SELECT isnull(Max(ID),0) FROM GLOBAL_Seting_User"))
            Dim ID As Integer = Database.NewID("GLOBAL_Seting_User")
            ' NewID must both insert the row and return Max + 1. For example, with Before = 41 the
            ' IDs are 42 and then 43.
            Assert.Equal(Before + 1, ID)
            Assert.Equal(1, CInt(Scalar("SELECT count(*) FROM GLOBAL_Seting_User WHERE ID=" & ID)))
            Dim ID2 As Integer = Database.NewID("GLOBAL_Seting_User")
            Assert.Equal(ID + 1, ID2)
            Execute("DELETE FROM GLOBAL_Seting_User WHERE ID IN (" & ID & "," & ID2 & ")")
        End Sub

        <Fact>
        Public Sub LocalizedStringByKeyGivesDesignerTextOrPlaceholder()
            ' Text 2 comes from 001's connect-file designer pair (Tag "<LS:2#>", Text "Název souboru :").
            Assert.Equal("Název souboru :", Translator.LocalizedStringByKey("<LS:2#>"))
            ' An unknown number and a string that is not a key both give "<nolabel:CZ>". The next
            ' test uses that same placeholder to find missing texts.
            Assert.Equal("<nolabel:CZ>", Translator.LocalizedStringByKey("<LS:999999#>"))
            Assert.Equal("<nolabel:CZ>", Translator.LocalizedStringByKey("not a key"))
        End Sub

        <Fact>
        Public Sub EveryTextTheFivePartsUseHasItsText()
            ' CallerFilePath gives this source file's path at compile time. Taking the directory
            ' twice goes up past the tests folder to the root that holds the five part folders, so
            ' this test needs the sources to be present.
            Dim Root As String = System.IO.Path.GetDirectoryName(System.IO.Path.GetDirectoryName(ThisFile()))
            Dim Missing As New SortedSet(Of Integer)
            For Each Part In {"001_CoreDBConnector", "002_CoreLogin", "003_Core", "004_InterfaceDefinition", "005_IxleZaProject"}
                For Each f In System.IO.Directory.GetFiles(System.IO.Path.Combine(Root, Part, "src"), "*.vb", System.IO.SearchOption.AllDirectories)
                    ' Group 1 catches the number in "<LS:n" tags. Group 2 catches the number in
                    ' LocalizedString(n), LocalizedStringByKey(n) and LocalizedString2(n) calls.
                    ' Only one group matches each time, so joining them gives the number:
                    ' "<LS:53#>" gives "53" & "" = 53.
                    For Each m As System.Text.RegularExpressions.Match In System.Text.RegularExpressions.Regex.Matches(System.IO.File.ReadAllText(f), "<LS:(\d+)|LocalizedString(?:ByKey|2)?\(\s*(\d+)\s*\)")
                        Dim ID As Integer = CInt(m.Groups(1).Value & m.Groups(2).Value)
                        ' The SortedSet keeps each missing number once and in order, which makes a
                        ' failure report easy to read.
                        If Translator.LocalizedString(ID) = "<nolabel:CZ>" Then Missing.Add(ID)
                    Next
                Next
            Next
            Assert.Empty(Missing)
        End Sub

        Private Shared Function ThisFile(<Runtime.CompilerServices.CallerFilePath> Optional Path As String = "") As String
            Return Path
        End Function

        <Fact>
        Public Sub ReadOnlyDocumentAndCaseLinksOfferNoPickWhenEmpty()
            Connect()
            Using d As New AX_Doklad, p As New AX_ObchodniPripad
                d.IsReadOnly = True
                ' IsReadOnly is set before the ID, and with no record (-1) the pick button must
                ' end up disabled. The new button must be disabled too on the second control.
                d.IDDoklad = -1
                Assert.False(d.btnGet.Enabled)
                p.IsReadOnly = True
                p.IDPripad = -1
                Assert.False(p.BtnGet.Enabled)
                Assert.False(p.BtnNew.Enabled)
            End Using
        End Sub

        <Fact>
        Public Sub IxleZaGridLoadsRowsFromAQuery()
            Connect()
            ' Random.Next(1, 9999) returns 1 to 9998, so Base is a multiple of 10 from 910010 to
            ' 1009980. Each run owns the ten IDs Base to Base + 9, of which three are used.
            Dim Base As Integer = 910000 + New Random().Next(1, 9999) * 10
            Execute("DELETE FROM _Sysevents WHERE ID_Event BETWEEN " & Base & " AND " & (Base + 9))
            For i = 0 To 2
                Execute("INSERT INTO _Sysevents (ID_Event, Datum, UsersDestination) VALUES (" & (Base + i) & ", GetDate(), 'row" & i & "')")
            Next
            Using f As New System.Windows.Forms.Form
                Dim g As New IxleZaGrid
                f.Controls.Add(g)
                g.LoadData("SELECT ID_Event, UsersDestination FROM _Sysevents WHERE ID_Event BETWEEN " & Base & " AND " & (Base + 9) & " ORDER BY ID_Event", True)
                Assert.Equal(3, g.Rows.Count)
                ' ORDER BY ID_Event makes Rows(1) the second inserted row, "row1".
                Assert.Equal("row1", CStr(g.Rows(1).Cells("UsersDestination").Value))
            End Using
            Execute("DELETE FROM _Sysevents WHERE ID_Event BETWEEN " & Base & " AND " & (Base + 9))
        End Sub

        <Fact>
        Public Sub TheLayoutsColumnListKeepsAColumnWhoseNameIsPartOfAHiddenOne()
            Connect()
            Using f As New System.Windows.Forms.Form
                Dim g As New IxleZaGrid
                f.Controls.Add(g)
                ' ID_Event = -1 returns no rows. Only the columns matter for the column list.
                g.LoadData("SELECT ID_Event, Datum, UsersDestination FROM _Sysevents WHERE ID_Event = -1", True)
                Dim v As New ctlVzhled
                f.Controls.Add(v)
                v.Grid = g
                ' "DatumOdeslani" contains "Datum" as part of its name. The hidden list must be
                ' matched on whole names so that Datum is still offered.
                v.HiddenColumns = "DatumOdeslani;UsersDestination"
                ' What opening the layout's column list does.
                GetType(ctlVzhled).GetMethod("SeznamSloupcu", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(v, Nothing)
                ' Datum's item is the only one in the list, so the hidden UsersDestination and
                ' also ID_Event are left out. The Tag is compared exactly as stored.
                Assert.Equal({"0___Datum"}, v.LstSloupce.Items.Cast(Of System.Windows.Forms.ListViewItem).Select(Function(x) CStr(x.Tag)).ToArray())
            End Using
        End Sub

        <Fact>
        Public Sub IxleZaGridReloadedForEditingHasEditableColumnsOfTheNewQueryOnly()
            Connect()
            Dim Base As Integer = 920000 + New Random().Next(1, 9999) * 10
            Execute("DELETE FROM _Sysevents WHERE ID_Event BETWEEN " & Base & " AND " & (Base + 9))
            Execute("INSERT INTO _Sysevents (ID_Event, Datum, UsersDestination) VALUES (" & Base & ", GetDate(), 'row0')")
            Using f As New System.Windows.Forms.Form
                Dim g As New IxleZaGrid
                f.Controls.Add(g)
                g.LoadData("SELECT ID_Event, Datum, UsersDestination FROM _Sysevents WHERE ID_Event = " & Base, True)
                ' the same grid reloaded with another query, this time for editing
                g.LoadData("SELECT ID_Event, UsersDestination FROM _Sysevents WHERE ID_Event = " & Base, False)
                Dim t As System.Data.DataTable = g.iDataSet.Tables("TABLE1")
                Assert.Equal({"ID_Event", "UsersDestination"}, t.Columns.Cast(Of System.Data.DataColumn).Select(Function(c) c.ColumnName).ToArray())
                Assert.False(t.Columns("UsersDestination").ReadOnly)
                Assert.Equal("row0", CStr(g.Rows(0).Cells("UsersDestination").Value))
            End Using
            Execute("DELETE FROM _Sysevents WHERE ID_Event BETWEEN " & Base & " AND " & (Base + 9))
        End Sub

        <Fact>
        Public Sub FindBarSavingAGridWithoutALayoutKeepsThePreviousGridsLayout()
            Connect()
            ' A user is needed because saved layouts are tied to a user ID; the UPDATE below
            ' writes ID_Uzivatel from it.
            CurrentConnection.mdCurrent.User = New Core.Login.ActiveUser(1, 2, 1, "Správce", "Administratori", True, "admin", 0, 99, Core.Login.Enums.LoginTypes.NamePassword, Core.Login.Enums.InterfaceTypes.Standard, New Microsoft.VisualBasic.Collection)
            ' Each GUID has a test prefix and 8 hex characters, so it is unique per run. The
            ' Finally block deletes rows by these GUIDs.
            Dim GuidA As String = "test-A-" & Guid.NewGuid.ToString("N").Substring(0, 8)
            Dim GuidB As String = "test-B-" & Guid.NewGuid.ToString("N").Substring(0, 8)
            Using f As New System.Windows.Forms.Form
                Dim gA As New IxleZaGrid, gB As New IxleZaGrid
                f.Controls.Add(gA)
                f.Controls.Add(gB)
                gA.LoadData("SELECT ID_Event, UsersDestination FROM _Sysevents WHERE ID_Event = -1", True)
                gB.LoadData("SELECT ID_Event, Datum FROM _Sysevents WHERE ID_Event = -1", True)
                ' grid A has its saved default layout, grid B has none
                Dim ms As New System.IO.MemoryStream
                ' Grid A's current layout is saved as XML bytes, which go into Nastaveni as its
                ' stored layout.
                gA.DisplayLayout.SaveAsXml(ms)
                ' NewID already inserts the row, so the layout is written with an UPDATE. A size
                ' of -1 makes the parameter varbinary(max).
                Dim IDA As Integer = Database.NewID("GLOBAL_Seting_User")
                Dim cmd As New SqlClient.SqlCommand("UPDATE GLOBAL_Seting_User SET ID_Uzivatel=" & CurrentConnection.mdCurrent.User.ID & ", GUID='" & GuidA & "', Nazev='A', Nastaveni=@N, IsDefault=1 WHERE ID=" & IDA, Database.Connection)
                cmd.Parameters.Add("@N", SqlDbType.VarBinary, -1).Value = ms.ToArray()
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
                Try
                    Dim fb As New AXFindBar
                    f.Controls.Add(fb)
                    f.Show()
                    ' A is loaded and then B through the same find bar. The bar's last state was
                    ' therefore B after A, and saving B must not touch A's row.
                    fb.LoadVzhled(gA, GuidA)
                    fb.LoadVzhled(gB, GuidB)
                    ' grid B's look saved; the name asked for is left empty
                    ProjectTests.WithDialogsAnswered(f, Sub(d) d.Close(), Sub() fb.SaveVzhled(gB.DisplayLayout))
                    ' A's row must keep both its GUID and its exact bytes, and B must now have
                    ' exactly one default row.
                    Assert.Equal(GuidA, CStr(Scalar("SELECT GUID FROM GLOBAL_Seting_User WHERE ID=" & IDA)))
                    Assert.Equal(ms.ToArray(), CType(Scalar("SELECT Nastaveni FROM GLOBAL_Seting_User WHERE ID=" & IDA), Byte()))
                    Assert.Equal(1, CInt(Scalar("SELECT count(*) FROM GLOBAL_Seting_User WHERE GUID='" & GuidB & "' AND IsDefault=1")))
                Finally
                    ' The form is closed and the rows are deleted even when an assert fails.
                    f.Close()
                    Execute("DELETE FROM GLOBAL_Seting_User WHERE GUID IN ('" & GuidA & "', '" & GuidB & "')")
                End Try
            End Using
        End Sub

        ''' <summary>
        ''' The find bar's "Vzhled" menu opened on its toolbar as a click opens it (the bar sets up its
        ''' items then); returns the menu's "Delete" item.
        ''' </summary>
        Private Shared Function OpenLayoutMenu(ByVal fb As AXFindBar) As System.Windows.Forms.ToolStripItem
            Dim Strips As New List(Of System.Windows.Forms.ToolStrip)
            Dim Walk As Action(Of System.Windows.Forms.Control) = Nothing
            ' Walk searches the whole control tree recursively and collects every ToolStrip,
            ' however deeply it is nested.
            Walk = Sub(c)
                       If TypeOf c Is System.Windows.Forms.ToolStrip Then Strips.Add(DirectCast(c, System.Windows.Forms.ToolStrip))
                       For Each x As System.Windows.Forms.Control In c.Controls
                           Walk(x)
                       Next
                   End Sub
            Walk(fb)
            ' The menu is matched by the caption of the toolbars manager's "Vzhled" tool. First
            ' throws if no item matches.
            Dim Menu = Strips.SelectMany(Function(st) st.Items.OfType(Of System.Windows.Forms.ToolStripDropDownItem)()).First(Function(i) i.Text = fb.UltraToolbarsManager1.Tools("Vzhled").SharedProps.Caption)
            ' Showing the drop-down is what lets the bar set up its items. The Delete item keeps
            ' its Enabled state after the menu is hidden again.
            Menu.ShowDropDown()
            Dim Delete = Menu.DropDownItems.Cast(Of System.Windows.Forms.ToolStripItem)().First(Function(i) i.Text = fb.UltraToolbarsManager1.Tools("Delete").SharedProps.Caption)
            Menu.HideDropDown()
            Return Delete
        End Function

        <Fact>
        Public Sub FindBarDeletingTheLoadedLayoutLeavesNoLayoutToReloadOrDelete()
            Connect()
            CurrentConnection.mdCurrent.User = New Core.Login.ActiveUser(1, 2, 1, "Správce", "Administratori", True, "admin", 0, 99, Core.Login.Enums.LoginTypes.NamePassword, Core.Login.Enums.InterfaceTypes.Standard, New Microsoft.VisualBasic.Collection)
            Dim GuidD As String = "test-D-" & Guid.NewGuid.ToString("N").Substring(0, 8)
            Using f As New System.Windows.Forms.Form
                Dim g As New IxleZaGrid
                f.Controls.Add(g)
                g.LoadData("SELECT ID_Event, UsersDestination FROM _Sysevents WHERE ID_Event = -1", True)
                Try
                    Dim fb As New AXFindBar
                    f.Controls.Add(fb)
                    f.Show()
                    fb.LoadVzhled(g, GuidD)
                    ' the look saved from the menu; the name asked for is left empty
                    ProjectTests.WithDialogsAnswered(f, Sub(d) d.Close(), Sub() fb.UltraToolbarsManager1.Tools("mn_SaveDesign").PerformClick())
                    Assert.Equal(1, CInt(Scalar("SELECT count(*) FROM GLOBAL_Seting_User WHERE GUID='" & GuidD & "'")))
                    Using r As New Robot()
                        ' deleted from the menu, then the grid's data reloaded (the bar reapplies its layout)
                        Dim Delete = OpenLayoutMenu(fb)
                        Assert.True(Delete.Enabled)
                        Delete.PerformClick()
                        Assert.Equal(0, CInt(Scalar("SELECT count(*) FROM GLOBAL_Seting_User WHERE GUID='" & GuidD & "'")))
                        ' Reloading with the GUID whose row was just deleted must produce no
                        ' message, which the empty r.Messages checks.
                        fb.LoadVzhled(g, GuidD)
                        Assert.Empty(r.Messages)
                    End Using
                    ' nothing is left to delete
                    Assert.False(OpenLayoutMenu(fb).Enabled)
                Finally
                    f.Close()
                    Execute("DELETE FROM GLOBAL_Seting_User WHERE GUID='" & GuidD & "'")
                End Try
            End Using
        End Sub

        <Fact>
        Public Sub FindBarLayoutDeletedInAnotherWindowIsReportedOnReloadAndTheGridKeepsItsLook()
            Connect()
            CurrentConnection.mdCurrent.User = New Core.Login.ActiveUser(1, 2, 1, "Správce", "Administratori", True, "admin", 0, 99, Core.Login.Enums.LoginTypes.NamePassword, Core.Login.Enums.InterfaceTypes.Standard, New Microsoft.VisualBasic.Collection)
            Dim GuidW As String = "test-W-" & Guid.NewGuid.ToString("N").Substring(0, 8)
            Using fA As New System.Windows.Forms.Form, fB As New System.Windows.Forms.Form
                Dim gA As New IxleZaGrid, gB As New IxleZaGrid
                fA.Controls.Add(gA)
                fB.Controls.Add(gB)
                gA.LoadData("SELECT ID_Event, UsersDestination FROM _Sysevents WHERE ID_Event = -1", True)
                gB.LoadData("SELECT ID_Event, UsersDestination FROM _Sysevents WHERE ID_Event = -1", True)
                ' the user's saved default look of this list hides UsersDestination
                Dim ms As New System.IO.MemoryStream
                ' The column is hidden only while saving and shown again afterwards. Its Hidden
                ' state after LoadVzhled therefore shows that the saved layout was applied.
                gA.DisplayLayout.Bands(0).Columns("UsersDestination").Hidden = True
                gA.DisplayLayout.SaveAsXml(ms)
                gA.DisplayLayout.Bands(0).Columns("UsersDestination").Hidden = False
                Dim ID As Integer = Database.NewID("GLOBAL_Seting_User")
                Dim cmd As New SqlClient.SqlCommand("UPDATE GLOBAL_Seting_User SET ID_Uzivatel=" & CurrentConnection.mdCurrent.User.ID & ", GUID='" & GuidW & "', Nazev='W', Nastaveni=@N, IsDefault=1 WHERE ID=" & ID, Database.Connection)
                cmd.Parameters.Add("@N", SqlDbType.VarBinary, -1).Value = ms.ToArray()
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
                Try
                    ' the same list open in two windows, both on the saved look
                    Dim fbA As New AXFindBar, fbB As New AXFindBar
                    fA.Controls.Add(fbA)
                    fB.Controls.Add(fbB)
                    fA.Show()
                    fB.Show()
                    fbA.LoadVzhled(gA, GuidW)
                    fbB.LoadVzhled(gB, GuidW)
                    Assert.True(gA.DisplayLayout.Bands(0).Columns("UsersDestination").Hidden)
                    ' window B deletes the look from its menu, then window A's data is reloaded
                    OpenLayoutMenu(fbB).PerformClick()
                    Assert.Equal(0, CInt(Scalar("SELECT count(*) FROM GLOBAL_Seting_User WHERE ID=" & ID)))
                    Using r As New Robot()
                        fbA.LoadVzhled(gA, GuidW)
                        ' Exactly one message must appear, and it must contain text 1325. The
                        ' joined messages become the failure text.
                        Assert.True(r.Messages.Count = 1 AndAlso r.Messages(0).Contains(Translator.LocalizedStringByKey("<LS:1325#>")), String.Join(" | ", r.Messages))
                    End Using
                    ' After the report, grid A keeps the look that was last applied and does not
                    ' lose the hidden column.
                    Assert.True(gA.DisplayLayout.Bands(0).Columns("UsersDestination").Hidden)
                Finally
                    fA.Close()
                    fB.Close()
                    Execute("DELETE FROM GLOBAL_Seting_User WHERE GUID='" & GuidW & "'")
                End Try
            End Using
        End Sub

        <Fact>
        Public Sub LockEditorHandsTheChosenControlNamesBackInTheCallersArray()
            Using f As New System.Windows.Forms.Form
                f.Controls.Add(New System.Windows.Forms.TextBox With {.Name = "TxtNazev"})
                f.Controls.Add(New System.Windows.Forms.TextBox With {.Name = "TxtCena"})
                ' Bag(2) has three slots, 0 to 2. The editor fills the caller's array in place,
                ' and slots it does not use stay Nothing.
                Dim Bag(2) As String
                Using ed As New AX_Zamek_Editor(f, Bag)
                    ed.Show()
                    ' TxtCena is found by its text in the list, added with BtnAdd and confirmed
                    ' with BtnOK.
                    ed.ListBox1.SetSelected(ed.ListBox1.Items.IndexOf("TxtCena"), True)
                    ed.BtnAdd.PerformClick()
                    ed.BtnOK.PerformClick()
                End Using
                Assert.Equal({"TxtCena", Nothing, Nothing}, Bag)
            End Using
        End Sub

        <Fact>
        Public Sub CoreMessageBoxShowsItsHeadingAndText()
            Dim Shown As String = ""
            Dim Odpoved As Core.Enums.MSGResponse
            ' The handler returns False for any form that is not Core.MessageBox. For the message
            ' box it records both labels and queues an OK click through Robot.Later, so that MSG's
            ' modal loop is running when the click happens.
            Using r As New Robot(Function(f As System.Windows.Forms.Form)
                                     Dim m = TryCast(f, Core.MessageBox)
                                     If m Is Nothing Then Return False
                                     Shown = m.Label1.Text & "|" & m.LblZprava.Text
                                     Robot.Later(m, AddressOf m.BtnOK.PerformClick)
                                     Return True
                                 End Function)
                Odpoved = MdCore.df.MSG(Core.Enums.MSGType.Otazka, Core.Enums.MSGButon.AnoNe, "Smazat záznam", "Opravdu smazat?")
                r.AssertDone()
            End Using
            Assert.Equal("Smazat záznam|Opravdu smazat?", Shown)
            ' OK was clicked on an AnoNe box, and the answer must be Ano.
            Assert.Equal(Core.Enums.MSGResponse.Ano, Odpoved)
        End Sub

        <Fact>
        Public Sub InsideProgressShowsThePercentAndStaysOverThePanel()
            Using f As New System.Windows.Forms.Form, p As New System.Windows.Forms.Panel
                f.Controls.Add(p)
                ' InsideProgressShow adds a control named ctlContainerProgress to the panel.
                ' Customize with 40 must put "(40%)" into its description.
                NETCore.UserInterface.UI.InsideProgressShow(p)
                NETCore.UserInterface.UI.InsideProgressCustomize(p, 40)
                Dim ctl = TryCast(p.Controls("ctlContainerProgress"), ctlContainerProgress)
                Assert.NotNull(ctl)
                Assert.Equal("Zpracování požadavku...(40%)", ctl.lblOpDescription.Text)
                NETCore.UserInterface.UI.InsideProgressHide(p)
                ' Hide must remove the overlay, leaving the panel with no controls.
                Assert.Empty(p.Controls)
            End Using
        End Sub

        <Fact>
        Public Sub DataSourceOpenedWithoutFormEventsThrowsForAMissingFile()
            Dim Soubor As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "ds_" & Guid.NewGuid().ToString("N") & ".csv")
            ' The file has a header and one data row, so a count of 1 means the header is not
            ' counted as a row.
            System.IO.File.WriteAllText(Soubor, "Nazev;Cena" & vbCrLf & "Kotouc;250" & vbCrLf)
            Using ds As New ctlDataSource
                ' a CSV file opened by a caller with form events off: its one row is read
                ds.SelectDataFile(Soubor, System.IO.Path.GetFileName(Soubor), ctlDataSource.ImportType.CSVSemiColonDelimiter, False)
                Assert.Equal(1, ds.DataRowsCount)
                ' The file is deleted after it has been read. The rows already read are not used
                ' again.
                System.IO.File.Delete(Soubor)
                ' a file that is not there reaches the caller as an error, not as the first file's rows
                Dim Chybi As String = System.IO.Path.ChangeExtension(Soubor, ".chybi.csv")
                Assert.ThrowsAny(Of Exception)(Sub() ds.SelectDataFile(Chybi, System.IO.Path.GetFileName(Chybi), ctlDataSource.ImportType.CSVSemiColonDelimiter, False))
            End Using
        End Sub

    End Class

End Namespace
