' Tests of 005 (IxleZa.Project) against the SQL Server stand-in: the start's sign-in (ProjectUsers.LogIn)
' and the jobs through 005's own classes as the program joins them. Address from IXLEZA_SQL (default
' 127.0.0.1,14330), database from IXLEZA_SQL_DB (default IXLEZA); the seed holds the project user
' admin/admin with every right.
Imports System.Data.SqlClient
Imports IxleZa.Project
Imports Xunit

Namespace Tests

    ''' <summary>
    ''' Tests in the same xUnit collection never run in parallel, which matters here because every
    ''' test signs in through shared static state (ProjectVars, mdCurrent, the web service client)
    ''' and shows WinForms windows.
    ''' </summary>
    <Collection("WinForms")>
    Public Class ProjectTests

        ''' <summary>
        ''' The seeded project user; SignIn and the sign-in tests rely on it existing with every
        ''' right granted.
        ''' </summary>
        Private Const SeedLogin As String = "admin"
        Private Const SeedPassword As String = "admin"

        ''' <summary>
        ''' Falls back to the default server whenever the variable is unset or empty, so a blank
        ''' value behaves like a missing one.
        ''' </summary>
        Private Shared Function Server() As String
            Dim s = Environment.GetEnvironmentVariable("IXLEZA_SQL")
            If String.IsNullOrEmpty(s) Then s = "127.0.0.1,14330"
            Return s
        End Function

        ''' <summary>
        ''' Same fallback rule as Server: an unset or empty variable yields the default database
        ''' name.
        ''' </summary>
        Private Shared Function DatabaseName() As String
            Dim s = Environment.GetEnvironmentVariable("IXLEZA_SQL_DB")
            If String.IsNullOrEmpty(s) Then s = "IXLEZA"
            Return s
        End Function

        ''' <summary>
        ''' What the start does after 001's connect dialog: the connect file handed to mdCurrent, which
        ''' Database.Connection builds its connections from.
        ''' </summary>
        Private Shared Sub Connect()
            ' Both the data connection and the files connection are pointed at the same server and
            ' database with the same credentials, so everything the tests read back through Scalar
            ' sees what the program wrote.
            Dim cf As New Core.DBConnector.DBConnector.ConnectFile
            cf.DBServerName = Server()
            cf.DBDatabaseName = DatabaseName()
            cf.DBUserName = "sa"
            cf.DBUserPwd = "sa"
            cf.DBFilesServerName = Server()
            cf.DBFilesDatabaseName = DatabaseName()
            cf.DBFilesUserName = "sa"
            cf.DBFilesUserPwd = "sa"
            Core.CurrentConnection.mdCurrent.SetConnection(Nothing, cf)
        End Sub

        ''' <summary>
        ''' Every UI and data test starts here: connect, require the seeded sign-in to succeed (a
        ''' failure stops the test at once), then copy the signed-in user into the core so that both
        ''' layers carry the same user ID, as the first test checks.
        ''' </summary>
        Private Shared Sub SignIn()
            Connect()
            Assert.True(ProjectUsers.LogIn(SeedLogin, SeedPassword))
            ProjectStart.SetCoreUser()
        End Sub

        Private Shared Function Scalar(ByVal Sql As String, ParamArray Pars() As Object) As Object
            Dim cmd As New SqlCommand(Sql, Core.NETCore.Database.Connection)
            Try
                For i As Integer = 0 To Pars.Length - 1 Step 2
                    cmd.Parameters.AddWithValue(CStr(Pars(i)), Pars(i + 1))
                Next
                Dim o = cmd.ExecuteScalar()
                ' ExecuteScalar gives Nothing when no row matches and DBNull for a NULL column;
                ' mapping both to Nothing lets Assert.Null prove that a row was deleted.
                Return If(o Is DBNull.Value, Nothing, o)
            Finally
                ' The Finally hands the command back to the program's Database.Close even when the
                ' query or a parameter throws.
                Core.NETCore.Database.Close(cmd)
            End Try
        End Function

        <Fact>
        Public Sub LogInWithTheSeededUserSetsTheUserAndItsRights()
            Connect()
            ' Resetting the user ID first means the asserts below can only pass if LogIn itself
            ' set a positive ID.
            ProjectVars.iIDUser = -1
            Assert.True(ProjectUsers.LogIn(SeedLogin, SeedPassword))
            Assert.True(ProjectUsers.IDUser > 0)
            Assert.NotEqual("", ProjectUsers.UserName)
            Assert.True(ProjectVars.iUserAllow_Projects)
            Assert.True(ProjectVars.iUserAllow_TaskManager)
            Assert.True(ProjectVars.iUserAllow_Charts)
            Assert.True(ProjectVars.iUserAllow_Setting)
            Assert.True(ProjectVars.iUserAllow_Users)
            ProjectStart.SetCoreUser()
            Assert.Equal(ProjectUsers.IDUser, Core.CurrentConnection.mdCurrent.User.ID)
        End Sub

        <Fact>
        Public Sub LogInWithAWrongPasswordIsRefusedAndSetsNoUser()
            Connect()
            ProjectVars.iIDUser = -1
            ' Three refusals: a wrong password, an empty password, and a login made unique with a
            ' GUID so it cannot exist in the seed. None of them may change the user ID left at -1.
            Assert.False(ProjectUsers.LogIn(SeedLogin, SeedPassword & "x"))
            Assert.False(ProjectUsers.LogIn(SeedLogin, ""))
            Assert.False(ProjectUsers.LogIn("nobody-" & Guid.NewGuid.ToString("N"), SeedPassword))
            Assert.Equal(-1, ProjectUsers.IDUser)
        End Sub

        <Fact>
        Public Sub InitProjectWSPointsTheClientAtTheGlobalSetting()
            SignIn()
            Dim Old As String = ProjectSetting.System.WebService.WebServiceURL
            Try
                ' A base URL with a trailing slash; the assert expects InitProjectWS to append the
                ' service file name directly to it.
                ProjectSetting.System.WebService.WebServiceURL = "http://127.0.0.1:8731/"
                InitProjectWS()
                Assert.NotNull(ProjectCoreModule.ProjectEvents)
                ' Typed as Object so the Endpoint chain below is resolved late, without naming the
                ' client type here.
                Dim ws As Object = ProjectCore.ProjectWS
                Assert.Equal("http://127.0.0.1:8731/projectws.svc", ws.Endpoint.Address.Uri.ToString)
                ' An empty setting must make InitProjectWS fall back to
                ' ProjectCoreModule.DefaultWebServiceAddress. The comparison is lower-cased
                ' because Uri.ToString may normalise the case of the host.
                ProjectSetting.System.WebService.WebServiceURL = ""
                InitProjectWS()
                ws = ProjectCore.ProjectWS
                Assert.Equal(ProjectCoreModule.DefaultWebServiceAddress.ToLower, ws.Endpoint.Address.Uri.ToString.ToLower)
            Finally
                ' The global setting is persistent, so the original URL is written back even when
                ' an assert fails.
                ProjectSetting.System.WebService.WebServiceURL = Old
            End Try
        End Sub

        <Fact>
        Public Sub TheGlobalSmtpPasswordReadsBackAsSaved()
            SignIn()
            Dim Old As String = ProjectSetting.System.Email.SMTPServerPass
            Try
                ' Leading and trailing spaces are part of the value; both the property and the
                ' SMTPSetting object built from it must return them untrimmed.
                ProjectSetting.System.Email.SMTPServerPass = " heslo 42 "
                Assert.Equal(" heslo 42 ", ProjectSetting.System.Email.SMTPServerPass)
                Assert.Equal(" heslo 42 ", ProjectSetting.System.Email.SMTPSetting.SMTPServerPass)
            Finally
                ProjectSetting.System.Email.SMTPServerPass = Old
            End Try
        End Sub

        <Fact>
        Public Sub RecurrenceWritesOneRowPerOccurrenceAndFlagsTheTask()
            SignIn()
            ' NewID gives a fresh PROJECT_Items ID, and the UPDATE makes it a free task (IDProject
            ' -1) assigned to the signed-in user.
            Dim ID As Integer = Core.NETCore.Database.NewID("PROJECT_Items")
            Scalar("UPDATE PROJECT_Items SET IDProject=-1, TaskName=@N, IDUserAssigned=@U WHERE ID=@ID", "@N", "Recur test", "@U", ProjectUsers.IDUser, "@ID", ID)
            Try
                Dim Start As New Date(2026, 1, 31)
                ' CreateRecurrence returns how many occurrence rows it wrote. Monthly from the
                ' 31st of a month with three occurrences, the last RecurDate asserted below falls
                ' on the 31st two months later.
                Assert.Equal(3, frmRecurrency.CreateRecurrence(ID, Start, frmRecurrency.RecurrenceType.Monthly, 1, 3))
                Assert.Equal(3, frmRecurrency.RecurrenceCount(ID))
                ' Writing occurrences must also set the task's Recurrence flag; isnull turns a
                ' missing flag into 0 so the cast cannot fail.
                Assert.Equal(1, CInt(Scalar("SELECT isnull(Recurrence,0) FROM PROJECT_Items WHERE ID=@ID", "@ID", ID)))
                Assert.Equal(New Date(2026, 3, 31), CDate(Scalar("SELECT Max(RecurDate) FROM PROJECT_Items_Recurrence WHERE IDProjectItem=@ID", "@ID", ID)).Date)
                ' The task window names an occurrence by its place among them.
                Using f As New addFreeItem(ID, CInt(Scalar("SELECT Min(ID) FROM PROJECT_Items_Recurrence WHERE IDProjectItem=@ID", "@ID", ID)), False)
                    ' Opening the task with the occurrence of lowest ID must give the label its
                    ' position out of the total, first of three.
                    Assert.EndsWith("(1 z 3)", f.lblRecurrenceInfo.Text)
                End Using
                ' A started occurrence stays when the recurrence is set again; the open ones are replaced.
                Scalar("UPDATE PROJECT_Items_Recurrence SET TaskStarted=1 WHERE IDProjectItem=@ID AND RecurDate=(SELECT Min(RecurDate) FROM PROJECT_Items_Recurrence WHERE IDProjectItem=@ID)", "@ID", ID)
                ' With the earliest occurrence marked started, a new weekly series of two writes
                ' only one row and the total stays 2: the started row survives and the open ones
                ' are replaced.
                Assert.Equal(1, frmRecurrency.CreateRecurrence(ID, Start, frmRecurrency.RecurrenceType.Weekly, 1, 2))
                Assert.Equal(2, frmRecurrency.RecurrenceCount(ID))
                ' Removing the open occurrences leaves only the started one. Resetting the flag
                ' afterwards keeps it at 1 because a row still remains.
                frmRecurrency.RemoveOpenOccurrences(ID)
                frmRecurrency.SetRecurrenceFlag(ID)
                Assert.Equal(1, frmRecurrency.RecurrenceCount(ID))
                Assert.Equal(1, CInt(Scalar("SELECT isnull(Recurrence,0) FROM PROJECT_Items WHERE ID=@ID", "@ID", ID)))
            Finally
                ' Delete runs in Finally so a failed assert leaves no task behind. The checks
                ' after the Try show that it removes the task's occurrences as well as the task
                ' row.
                Assert.True(ProjectCore.ProjectTasks.Delete(ID))
            End Try
            Assert.Equal(0, frmRecurrency.RecurrenceCount(ID))
            Assert.Null(Scalar("SELECT ID FROM PROJECT_Items WHERE ID=@ID", "@ID", ID))
        End Sub

        <Fact>
        Public Sub RecurrenceCountTypedAfterTheMessageIsWritten()
            SignIn()
            Dim ID As Integer = Core.NETCore.Database.NewID("PROJECT_Items")
            Scalar("UPDATE PROJECT_Items SET IDProject=-1, TaskName=@N, IDUserAssigned=@U WHERE ID=@ID", "@N", "Recur typed", "@U", ProjectUsers.IDUser, "@ID", ID)
            ' The recurrence dialog for a task whose ID already exists, built with a start date;
            ' the typing below goes through its count editor.
            Dim f As New frmRecurrency(ID, New Date(2026, 1, 5))
            ' The Robot is created before the dialog is shown, so the message box raised by OK is
            ' recorded in r.Messages.
            Dim r As New Robot()
            Try
                f.Show()
                ' The user types 0 and clicks OK; the message box is confirmed, then 4 is typed over the 0.
                Dim Box = f.nmPocet.Controls.OfType(Of System.Windows.Forms.TextBox)().First()
                f.nmPocet.Focus()
                ' Selecting a span wider than the text makes the next keystroke replace what is
                ' there instead of appending to it.
                f.nmPocet.Select(0, 10)
                InfragisticsTests.TypeInto(Box, "0")
                f.btnOK.PerformClick()
                ' A count of 0 must be refused with a message, and nothing may be written yet;
                ' only the second OK, with 4 typed, creates the occurrences.
                Assert.Contains(r.Messages, Function(m) m.StartsWith("Zadejte počet opakování"))
                f.nmPocet.Select(0, 10)
                InfragisticsTests.TypeInto(Box, "4")
                f.btnOK.PerformClick()
                Assert.Equal(4, frmRecurrency.RecurrenceCount(ID))
            Finally
                ' The Robot, the dialog and the task are released in Finally so a failed assert
                ' does not leave a window open or a task row behind.
                r.Dispose()
                f.Dispose()
                Assert.True(ProjectCore.ProjectTasks.Delete(ID))
            End Try
        End Sub


        <Fact>
        Public Sub ANewTemplateLeftWithCancelIsDeletedWithItsSteps()
            SignIn()
            Dim ID As Integer = Core.NETCore.Database.NewID("PROJECT_Templates")
            Dim IDStep As Integer = Core.NETCore.Database.NewID("PROJECT_Templates_Items")
            ' A step is attached to the new template so the test can show that Cancel removes the
            ' template's steps as well as the template.
            Scalar("UPDATE PROJECT_Templates_Items SET IDTemplate=@T, TaskName=@N WHERE ID=@ID", "@T", ID, "@N", "Krok", "@ID", IDStep)
            ' True opens the template as new; closing a new template with Cancel must delete it.
            Using f As New addTemplate(True, ID)
                f.Show()
                f.DialogResult = System.Windows.Forms.DialogResult.Cancel
                f.Close()
            End Using
            ' Both rows must be gone after the window closes, whatever the form did in between.
            Assert.Null(Scalar("SELECT ID FROM PROJECT_Templates WHERE ID=@ID", "@ID", ID))
            Assert.Null(Scalar("SELECT ID FROM PROJECT_Templates_Items WHERE ID=@ID", "@ID", IDStep))
        End Sub

        <Fact>
        Public Sub AnEditedTemplateIsSavedOnOK()
            SignIn()
            Dim ID As Integer = Core.NETCore.Database.NewID("PROJECT_Templates")
            Scalar("UPDATE PROJECT_Templates SET Name=@N WHERE ID=@ID", "@N", "Stará", "@ID", ID)
            Try
                Using f As New addTemplate(False, ID)
                    ' The existing name is loaded in the constructor, before Show.
                    Assert.Equal("Stará", f.txtNazev.Text)
                    f.Show()
                    f.txtNazev.Text = "Zavedení systému"
                    f.txtPopis.Text = "Kroky zavedení"
                    ' Setting DialogResult before Close is how these tests choose which branch the
                    ' form's closing logic takes; OK must save both text fields.
                    f.DialogResult = System.Windows.Forms.DialogResult.OK
                    f.Close()
                End Using
                Assert.Equal("Zavedení systému", CStr(Scalar("SELECT Name FROM PROJECT_Templates WHERE ID=@ID", "@ID", ID)))
                Assert.Equal("Kroky zavedení", CStr(Scalar("SELECT Description FROM PROJECT_Templates WHERE ID=@ID", "@ID", ID)))
            Finally
                ' The template is deleted even if the save or the asserts failed.
                Scalar("DELETE PROJECT_Templates WHERE ID=@ID", "@ID", ID)
            End Try
        End Sub

        <Fact>
        Public Sub TwoTemplateStepsMovedUpTogetherStayInTheirOrderAboveTheThird()
            SignIn()
            Dim ID As Integer = Core.NETCore.Database.NewID("PROJECT_Templates")
            Dim Steps As New List(Of Integer)
            For i As Integer = 0 To 2
                Steps.Add(Core.NETCore.Database.NewID("PROJECT_Templates_Items"))
                ' The three steps get TaskIndex 0, 1 and 2, with Steps keeping their IDs in that
                ' order.
                Scalar("UPDATE PROJECT_Templates_Items SET IDTemplate=@T, TaskIndex=@I, TaskName=@N WHERE ID=@ID", "@T", ID, "@I", i, "@N", "Krok " & i, "@ID", Steps(i))
            Next
            Try
                Using f As New addTemplate(False, ID)
                    f.Show()
                    Dim Grid = f.CtlTemplateItems1.UltraGrid1
                    ' The lower two rows are selected together so the single goUp click moves them
                    ' as one block above the first step, keeping their relative order. Reading
                    ' TaskIndex per step in creation order afterwards gives 2, 0, 1.
                    Grid.Rows(1).Selected = True
                    Grid.Rows(2).Selected = True
                    f.CtlTemplateItems1.UltraToolbarsManager1.Tools("goUp").PerformClick()
                End Using
                ' Steps 0, 1, 2 with the lower two moved up read 1, 2, 0.
                Assert.Equal({2, 0, 1}, Steps.Select(Function(s) CInt(Scalar("SELECT TaskIndex FROM PROJECT_Templates_Items WHERE ID=@ID", "@ID", s))).ToArray())
            Finally
                ' The steps are removed before the template that owns them.
                Scalar("DELETE PROJECT_Templates_Items WHERE IDTemplate=@ID", "@ID", ID)
                Scalar("DELETE PROJECT_Templates WHERE ID=@ID", "@ID", ID)
            End Try
        End Sub

        ''' <summary>
        ''' An instance field starting at -1; xUnit makes a new class instance for each test, so no
        ''' earlier test's value can leak in here.
        ''' </summary>
        Private iChangedEvent As Integer = -1
        Private Sub OnEventChange(ByVal EventID As Integer)
            iChangedEvent = EventID
        End Sub

        <Fact>
        Public Sub AnEventSavedOnOKTellsTheCalendarsAndANewOneCancelledIsDeleted()
            SignIn()
            Dim ID As Integer = Core.NETCore.Database.NewID("PROJECT_Events")
            ' The handler is attached before the dialog opens, so the change raised by saving is
            ' seen. It is detached in Finally, because the event source outlives this instance.
            AddHandler ProjectCore.ProjectEventsHandler.OnEventChange, AddressOf OnEventChange
            Try
                ' A new event (True) starting at 9:00 and linked to no task (-1).
                Using f As New frmAddEvent(ID, -1, True, New Date(2026, 5, 4, 9, 0, 0))
                    f.Show()
                    f.txtNazev.Text = "Porada"
                    f.txtPartner.Text = "ACME"
                    f.DialogResult = System.Windows.Forms.DialogResult.OK
                    f.Close()
                End Using
                ' Saving with OK must raise OnEventChange with this event's ID, which is how
                ' calendars learn of the change.
                Assert.Equal(ID, iChangedEvent)
                Assert.Equal("Porada", CStr(Scalar("SELECT EventName FROM PROJECT_Events WHERE ID=@ID", "@ID", ID)))
                ' A new event is assigned to the signed-in user, and with no end entered it gets a
                ' finish one hour after its start, 9:00 giving 10:00.
                Assert.Equal(ProjectUsers.IDUser, CInt(Scalar("SELECT IDUserAssigned FROM PROJECT_Events WHERE ID=@ID", "@ID", ID)))
                Assert.Equal(New Date(2026, 5, 4, 10, 0, 0), CDate(Scalar("SELECT DateFinish FROM PROJECT_Events WHERE ID=@ID", "@ID", ID)))
            Finally
                RemoveHandler ProjectCore.ProjectEventsHandler.OnEventChange, AddressOf OnEventChange
                Assert.True(ProjectCore.ProjectEvents.Delete(ID))
            End Try
            ' A second new event closed with Cancel must leave no row behind under its ID.
            Dim ID2 As Integer = Core.NETCore.Database.NewID("PROJECT_Events")
            Using f As New frmAddEvent(ID2, -1, True, Now)
                f.Show()
                f.DialogResult = System.Windows.Forms.DialogResult.Cancel
                f.Close()
            End Using
            Assert.Null(Scalar("SELECT ID FROM PROJECT_Events WHERE ID=@ID", "@ID", ID2))
        End Sub

        <Fact>
        Public Sub AnEventEditedInItsDialogIsSaved()
            SignIn()
            Dim ID As Integer = Core.NETCore.Database.NewID("PROJECT_Events")
            ' The event row is filled with a name, a one-hour slot and the signed-in user, so the
            ' dialog has a complete event to edit.
            Scalar("UPDATE PROJECT_Events SET EventName='Schůzka', DateStart=@D, DateFinish=@F, IDUserAssigned=@U WHERE ID=@ID",
                   "@D", New Date(2026, 6, 1, 9, 0, 0), "@F", New Date(2026, 6, 1, 10, 0, 0), "@U", ProjectUsers.IDUser, "@ID", ID)
            Try
                ' False opens an existing event; its name must already be loaded from the row
                ' before Show.
                Using f As New frmAddEvent(ID, -1, False)
                    Assert.Equal("Schůzka", f.txtNazev.Text)
                    f.Show()
                    f.txtNazev.Text = "Schůzka u zákazníka"
                    f.txtPartner.Text = "ACME"
                    f.DialogResult = System.Windows.Forms.DialogResult.OK
                    f.Close()
                End Using
                Assert.Equal("Schůzka u zákazníka", CStr(Scalar("SELECT EventName FROM PROJECT_Events WHERE ID=@ID", "@ID", ID)))
                Assert.Equal("ACME", CStr(Scalar("SELECT PartnerName FROM PROJECT_Events WHERE ID=@ID", "@ID", ID)))
            Finally
                ' Deletes the event whatever happened; the check after the Try proves the row is
                ' gone.
                ProjectCore.ProjectEvents.Delete(ID)
            End Try
            Assert.Null(Scalar("SELECT ID FROM PROJECT_Events WHERE ID=@ID", "@ID", ID))
        End Sub

        ''' <summary>
        ''' Runs Act while a timer answers the windows it opens: Answer gets each new window once (one
        ''' still open on the next tick is closed, e.g. a message box), and after about 10 s every window
        ''' but Keep is closed, so a dialog that does not close makes the test fail instead of hang.
        ''' </summary>
        Friend Shared Sub WithDialogsAnswered(ByVal Keep As System.Windows.Forms.Form, ByVal Answer As Action(Of System.Windows.Forms.Form), ByVal Act As Action)
            ' Ticks counts timer rounds at 200 ms each, so the limit of 50 below is about 10 s.
            Dim Ticks As Integer = 0
            Dim Answered As New List(Of System.Windows.Forms.Form)
            ' A WinForms timer ticks on the UI thread and only while messages are pumped, for
            ' example inside ShowDialog, so Answer runs on the thread that owns the windows.
            Dim t As New System.Windows.Forms.Timer With {.Interval = 200}
            AddHandler t.Tick, Sub()
                                   Ticks += 1
                                   ' The open forms are copied to a list first because closing a
                                   ' form inside the loop changes Application.OpenForms.
                                   For Each o As System.Windows.Forms.Form In System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form).ToList()
                                       ' Keep is never touched, and hidden forms are skipped so
                                       ' that a window not yet shown is not answered too early.
                                       If o Is Keep OrElse Not o.Visible Then Continue For
                                       ' A window seen for the second time did not close after its
                                       ' answer, so it is closed here. After the time limit every
                                       ' window is closed so that Act can return.
                                       If Ticks > 50 OrElse Answered.Contains(o) Then
                                           o.Close()
                                       Else
                                           Answered.Add(o)
                                           Dim w As System.Windows.Forms.Form = o
                                           ' BeginInvoke posts Answer to run after the tick
                                           ' handler returns, so Answer can open or close dialogs
                                           ' without nesting inside this loop.
                                           w.BeginInvoke(New System.Windows.Forms.MethodInvoker(Sub() Answer(w)))
                                       End If
                                   Next
                               End Sub
            t.Start()
            Try
                Act()
            Finally
                ' Stopping in Finally keeps the timer from acting on windows of a later test if
                ' Act throws.
                t.Stop()
            End Try
        End Sub

        <Fact>
        Public Sub PersonalSettingsAreSavedByTheSaveButtonAndNotByClose()
            SignIn()
            Dim Mail As New ProjectSetting.User.Email
            ' The user's current flag is read first so each round can set its opposite and the
            ' Finally can restore it.
            Dim Old As Boolean = Mail.SendInfoEmail(ProjectUsers.IDUser)
            Try
                ' The modal dialog as the menu opens it: "Uložit" carries the designer's Cancel and its
                ' handler sets OK, which must win.
                For Each Save As Boolean In New Boolean() {False, True}
                    ' Round one closes without saving, round two saves. In both rounds the
                    ' checkbox is flipped, so only the button decides whether the change is kept.
                    Using f As New frmPersonalSetting
                        Dim Result As System.Windows.Forms.DialogResult
                        ' Keep is Nothing, so any window may be answered, but Answer acts only on
                        ' f; a message box it raises would be closed on the next tick.
                        WithDialogsAnswered(Nothing, Sub(o)
                                                         If o IsNot f Then Return
                                                         f.chkSendInfoEmail.Checked = Not Old
                                                         If Save Then f.btnOK.PerformClick() Else f.btnClose.PerformClick()
                                                     End Sub,
                                            Sub() Result = f.ShowDialog())
                        ' Save must end the dialog with OK and Close with Cancel.
                        Assert.Equal(If(Save, System.Windows.Forms.DialogResult.OK, System.Windows.Forms.DialogResult.Cancel), Result)
                    End Using
                    ' Only the round that pressed Save may change the stored flag: Not Old after
                    ' Save, Old after Close.
                    Assert.Equal(If(Save, Not Old, Old), Mail.SendInfoEmail(ProjectUsers.IDUser))
                Next
            Finally
                ' Writes the original flag back even if an assert failed.
                Mail.SendInfoEmail(ProjectUsers.IDUser) = Old
            End Try
        End Sub

        <Fact>
        Public Sub AUsersSmtpPasswordWithSpacesReadsBackAsSaved()
            SignIn()
            Dim Old As String = ProjectSetting.User.Email.SMTPServerPass(ProjectUsers.IDUser)
            Try
                ' Same rule as the global password, for the per-user setting: leading and trailing
                ' spaces survive saving and both ways of reading it back.
                ProjectSetting.User.Email.SMTPServerPass(ProjectUsers.IDUser) = " tajné heslo "
                Assert.Equal(" tajné heslo ", ProjectSetting.User.Email.SMTPServerPass(ProjectUsers.IDUser))
                Assert.Equal(" tajné heslo ", ProjectSetting.User.Email.SMTPSetting(ProjectUsers.IDUser).SMTPServerPass)
            Finally
                ProjectSetting.User.Email.SMTPServerPass(ProjectUsers.IDUser) = Old
            End Try
        End Sub

        <Fact>
        Public Sub ATaskGroupOpenedByEditAndCancelledStays()
            SignIn()
            Dim ID As Integer = Core.NETCore.Database.NewID("PROJECT_ItemsGroups")
            ' The group name carries the ID so the original value can be recognised after the
            ' cancelled edit.
            Scalar("UPDATE PROJECT_ItemsGroups SET GroupName=@N WHERE ID=@ID", "@N", "Skupina " & ID, "@ID", ID)
            Try
                Using f As New frmProjectItemGroups
                    f.Show()
                    ' LoadForm fills the grid so the new group's row can be found and selected by
                    ' its ID cell.
                    f.LoadForm()
                    For Each r As Infragistics.Win.UltraWinGrid.UltraGridRow In f.UltraGrid1.Rows
                        If CInt(r.Cells("ID").Value) = ID Then r.Selected = True
                    Next
                    Dim Opened As Boolean = False
                    ' Keep is the list window so the timer never closes it. Answer renames the
                    ' group in the edit dialog and then presses Cancel, so nothing may be saved.
                    WithDialogsAnswered(f, Sub(o)
                                               Dim g = TryCast(o, addProjectItemGroup)
                                               If g Is Nothing Then Return
                                               Opened = True
                                               g.txtNazev.Text = "Přejmenováno"
                                               g.btnCancel.PerformClick()
                                           End Sub,
                                        Sub() f.UltraToolbarsManager1.Tools("Edit").PerformClick())
                    ' Proves the edit dialog really appeared; without it the unchanged name below
                    ' would prove nothing.
                    Assert.True(Opened)
                End Using
                ' The name must still be the original one: Cancel discards the typed rename.
                Assert.Equal("Skupina " & ID, CStr(Scalar("SELECT GroupName FROM PROJECT_ItemsGroups WHERE ID=@ID", "@ID", ID)))
            Finally
                Scalar("DELETE PROJECT_ItemsGroups WHERE ID=@ID", "@ID", ID)
            End Try
        End Sub

        ''' <summary>Pumps the window messages for the given time, or until Done answers True.</summary>
        Private Shared Sub PumpUntil(ByVal Seconds As Double, Optional ByVal Done As Func(Of Boolean) = Nothing)
            ' A deadline-based wait: it returns at the deadline even if Done never becomes True,
            ' leaving the caller's asserts to report the failure.
            Dim Deadline As Date = Now.AddSeconds(Seconds)
            ' A missing Done condition means a plain wait for the full time.
            While Now < Deadline AndAlso (Done Is Nothing OrElse Not Done())
                System.Windows.Forms.Application.DoEvents()
                ' The short sleep keeps the loop from spinning between message pumps.
                Threading.Thread.Sleep(20)
            End While
        End Sub

        <Fact>
        Public Sub TheCurrentTasksListFoundEmptyShowsATaskAddedLater()
            SignIn()
            ' A random token in the search text makes the search match only the task this test
            ' creates.
            Dim Token As String = "Hledany" & Guid.NewGuid.ToString("N").Substring(0, 8)
            Dim ID As Integer = -1
            Try
                Using f As New System.Windows.Forms.Form
                    Dim c As New ctlAllTasks
                    f.Controls.Add(c)
                    f.Show()
                    ' A search that finds nothing: the list's first load has no rows.
                    c.txtHledani.Text = Token
                    ' The list loads asynchronously; the pump gives the first load time to finish
                    ' before rows are counted.
                    c.LoadForm()
                    PumpUntil(3)
                    Assert.Equal(0, c.IxleZaGrid1.Rows.Count)
                    ID = Core.NETCore.Database.NewID("PROJECT_Items")
                    Scalar("UPDATE PROJECT_Items SET IDProject=-1, TaskName=@N, IDUserAssigned=@U, IDUserCreated=@U WHERE ID=@ID",
                           "@N", "Úkol " & Token, "@U", ProjectUsers.IDUser, "@ID", ID)
                    ' Refresh must reload even though the earlier load came back empty. The wait
                    ' ends as soon as any row arrives, or after 10 s.
                    c.UltraToolbarsManager1.Tools("Refresh").PerformClick()
                    PumpUntil(10, Function() c.IxleZaGrid1.Rows.Count > 0)
                    Assert.Equal(1, c.IxleZaGrid1.Rows.Count)
                    ' The grid's ID cell joins the task ID and -1 with an underscore, so task 123
                    ' would read "123_-1".
                    Assert.Equal(ID & "_-1", CStr(c.IxleZaGrid1.Rows(0).Cells("ID").Value))
                    Assert.Equal("Úkol " & Token, CStr(c.IxleZaGrid1.Rows(0).Cells("TaskName").Value))
                End Using
            Finally
                Scalar("DELETE PROJECT_Items WHERE ID=@ID", "@ID", ID)
            End Try
        End Sub

        <Fact>
        Public Sub AFreeTaskWithoutAPlannedStartDueTomorrowIsInTheCurrentView()
            SignIn()
            Dim Token As String = "Dnes" & Guid.NewGuid.ToString("N").Substring(0, 8)
            Dim ID As Integer = Core.NETCore.Database.NewID("PROJECT_Items")
            ' A free task with a one-day duration and no planned start, which the current view
            ' must still show as due the next day.
            Scalar("UPDATE PROJECT_Items SET IDProject=-1, TaskName=@N, IDUserAssigned=@U, IDUserCreated=@U, Duration_Days=1 WHERE ID=@ID",
                   "@N", "Úkol " & Token, "@U", ProjectUsers.IDUser, "@ID", ID)
            Try
                Using f As New System.Windows.Forms.Form
                    Dim c As New ctlAllTasks
                    f.Controls.Add(c)
                    f.Show()
                    Dim Loads As Integer = 0
                    ' Each finished asynchronous load raises OnAsyncLoadEnd, and the counter lets
                    ' the test wait for a particular load instead of for a fixed time.
                    AddHandler c.IxleZaGrid1.OnAsyncLoadEnd, Sub() Loads += 1
                    c.txtHledani.Text = Token
                    c.LoadForm()
                    ' The view is switched only after the first load has ended, so the second load
                    ' can be told apart from it.
                    PumpUntil(10, Function() Loads > 0)
                    ' "Aktuální": the tasks due within the next two days.
                    CType(c.UltraToolbarsManager1.Tools("cboView"), Infragistics.Win.UltraWinToolbars.ComboBoxTool).SelectedIndex = 1
                    c.UltraToolbarsManager1.Tools("Refresh").PerformClick()
                    ' Loads > 1 waits for the reload that Refresh starts under the new view.
                    PumpUntil(10, Function() Loads > 1)
                    Assert.Equal(1, c.IxleZaGrid1.Rows.Count)
                    ' DaysToFinishTerm must be 1 for a task due the next day.
                    Assert.Equal(1, CInt(c.IxleZaGrid1.Rows(0).Cells("DaysToFinishTerm").Value))
                End Using
            Finally
                Scalar("DELETE PROJECT_Items WHERE ID=@ID", "@ID", ID)
            End Try
        End Sub

        ''' <summary>The web service client at the stand-in's address (IXLEZA_PWS) as InitProjectWS makes it.</summary>
        Private Shared Function PointWSAtStandIn() As String
            Dim Old As String = ProjectSetting.System.WebService.WebServiceURL
            Dim Url = Environment.GetEnvironmentVariable("IXLEZA_PWS")
            If String.IsNullOrEmpty(Url) Then Url = "http://127.0.0.1:18731"
            ProjectSetting.System.WebService.WebServiceURL = Url
            InitProjectWS()
            Return Old
        End Function

        <Fact>
        Public Sub ANewProjectFromATemplateGetsItsStepsWithTheirPredecessor()
            SignIn()
            Dim IDT As Integer = Core.NETCore.Database.NewID("PROJECT_Templates")
            Scalar("UPDATE PROJECT_Templates SET Name=@N WHERE ID=@ID", "@N", "Šablona " & IDT, "@ID", IDT)
            Dim S1 As Integer = Core.NETCore.Database.NewID("PROJECT_Templates_Items")
            Dim S2 As Integer = Core.NETCore.Database.NewID("PROJECT_Templates_Items")
            ' Step two names step one as its predecessor; these IDs are template step IDs, not
            ' task IDs.
            Scalar("UPDATE PROJECT_Templates_Items SET IDTemplate=@T, TaskName='Analýza', TaskIndex=1, IDPredecessor=-1, Duration_Days=3 WHERE ID=@ID", "@T", IDT, "@ID", S1)
            Scalar("UPDATE PROJECT_Templates_Items SET IDTemplate=@T, TaskName='Návrh', TaskIndex=2, IDPredecessor=@P, Duration_Days=5 WHERE ID=@ID", "@T", IDT, "@P", S1, "@ID", S2)
            Dim ID As Integer = Core.NETCore.Database.NewID("PROJECT")
            Try
                Using f As New addProject(ID)
                    ' The combo's items are matched on DataValue, the template ID, because the
                    ' position of the new template in the list is not known.
                    For i As Integer = 0 To f.cboTemplate.Items.Count - 1
                        If CInt(f.cboTemplate.Items(i).DataValue) = IDT Then f.cboTemplate.SelectedIndex = i
                    Next
                    f.txtNazev.Text = "Web ACME"
                    ' Saving the project must copy the template's steps into tasks of the new
                    ' project.
                    f.SaveForm()
                End Using
                Assert.Equal("Web ACME", CStr(Scalar("SELECT Name FROM PROJECT WHERE ID=@ID", "@ID", ID)))
                Assert.Equal(IDT, CInt(Scalar("SELECT IDTemplate FROM PROJECT WHERE ID=@ID", "@ID", ID)))
                ' Two template steps must give exactly two tasks.
                Assert.Equal(2, CInt(Scalar("SELECT Count(ID) FROM PROJECT_Items WHERE IDProject=@ID", "@ID", ID)))
                Dim First As Integer = CInt(Scalar("SELECT ID FROM PROJECT_Items WHERE IDProject=@ID AND TaskName='Analýza'", "@ID", ID))
                ' The predecessor is remapped: the new task copied from step two must point to the
                ' new task copied from step one, not to the template step's ID.
                Assert.Equal(First, CInt(Scalar("SELECT IDPredecessor FROM PROJECT_Items WHERE IDProject=@ID AND TaskName='Návrh'", "@ID", ID)))
            Finally
                ' Rows are removed children first: tasks before their project, steps before their
                ' template.
                Scalar("DELETE PROJECT_Items WHERE IDProject=@ID", "@ID", ID)
                Scalar("DELETE PROJECT WHERE ID=@ID", "@ID", ID)
                Scalar("DELETE PROJECT_Templates_Items WHERE IDTemplate=@ID", "@ID", IDT)
                Scalar("DELETE PROJECT_Templates WHERE ID=@ID", "@ID", IDT)
            End Try
        End Sub

        <Fact>
        Public Sub AFreeTaskKeepsItsBillingPriceAndMovesIntoAProject()
            SignIn()
            ' The task window lists its files through the web service.
            Dim OldUrl As String = PointWSAtStandIn()
            Dim IDP As Integer = Core.NETCore.Database.NewID("PROJECT")
            ' The target project gets a name and a start date.
            Scalar("UPDATE PROJECT SET Name=@N, DateStart=GetDate() WHERE ID=@ID", "@N", "Projekt " & IDP, "@ID", IDP)
            Dim ID As Integer = Core.NETCore.Database.NewID("PROJECT_Items")
            Try
                ' True opens the item as new.
                Using f As New addFreeItem(ID, -1, True)
                    f.Show()
                    ' Its file and comment lists load in the background: let them finish while the window lives.
                    Dim Settled As Date = Now.AddSeconds(3)
                    ' The window's file and comment lists load in the background; pumping for 3 s
                    ' lets them finish before fields are set and the form is saved.
                    While Now < Settled
                        System.Windows.Forms.Application.DoEvents()
                    End While
                    f.txtNazev.Text = "Oprava tiskárny"
                    f.chkPlaceno.Checked = True
                    f.nmPlanedHours.Value = 8
                    f.nmHodinovaSazba.Value = 1150
                    ' The price follows hours times hourly rate: 8 × 1150 = 9200.
                    Assert.Equal(9200D, CDec(f.nmCena.Value))
                    f.SaveForm()
                    f.Hide()
                End Using
                Assert.Equal("Oprava tiskárny", CStr(Scalar("SELECT TaskName FROM PROJECT_Items WHERE ID=@ID", "@ID", ID)))
                ' The charged flag and the computed total must both reach the row, and the task
                ' stays free (IDProject -1) until it is moved.
                Assert.Equal(1, CInt(Scalar("SELECT IsCharged FROM PROJECT_Items WHERE ID=@ID", "@ID", ID)))
                Assert.Equal(9200D, CDec(Scalar("SELECT ChargeTotal FROM PROJECT_Items WHERE ID=@ID", "@ID", ID)))
                Assert.Equal(-1, CInt(Scalar("SELECT IDProject FROM PROJECT_Items WHERE ID=@ID", "@ID", ID)))
                ' The move dialog is matched by project ID in the same way as the template combo
                ' above.
                Using m As New frmMoveFreeTaskToProject(ID)
                    m.Show()
                    For i As Integer = 0 To m.cboProjekt.Items.Count - 1
                        If CInt(m.cboProjekt.Items(i).DataValue) = IDP Then m.cboProjekt.SelectedIndex = i
                    Next
                    m.DialogResult = System.Windows.Forms.DialogResult.OK
                    m.Close()
                End Using
                Assert.Equal(IDP, CInt(Scalar("SELECT IDProject FROM PROJECT_Items WHERE ID=@ID", "@ID", ID)))
            Finally
                ' The web service URL is restored first, then the task and project rows are
                ' deleted.
                ProjectSetting.System.WebService.WebServiceURL = OldUrl
                Scalar("DELETE PROJECT_Items WHERE ID=@ID", "@ID", ID)
                Scalar("DELETE PROJECT WHERE ID=@ID", "@ID", IDP)
            End Try
        End Sub

        <Fact>
        Public Sub ANewTaskMovedToAProjectFromItsWindowKeepsItsRow()
            SignIn()
            Dim OldUrl As String = PointWSAtStandIn()
            Dim IDP As Integer = Core.NETCore.Database.NewID("PROJECT")
            Scalar("UPDATE PROJECT SET Name=@N, DateStart=GetDate() WHERE ID=@ID", "@N", "Projekt " & IDP, "@ID", IDP)
            Dim ID As Integer = Core.NETCore.Database.NewID("PROJECT_Items")
            Try
                ' As ctlLastEvents' "Add" opens it: a new row, modal. Once its file list has loaded,
                ' "Zařadit do projektu"; in the move dialog the project and OK. The robot runs from the
                ' start, as the window's constructor already pumps messages.
                Dim f As addFreeItem = Nothing
                ' Loaded becomes True once the file view reports a count, which shows that its
                ' background list has finished.
                Dim Loaded As Boolean = False
                ' The Robot is created before the window because the addFreeItem constructor
                ' already pumps messages. The first handler compares against f, which is still
                ' Nothing then, so it acts on nothing until f is assigned.
                Using r As New Robot(Function(o As System.Windows.Forms.Form)
                                         If o IsNot f OrElse Not Loaded Then Return False
                                         ' The click is handed to Robot.Later instead of being run
                                         ' inside the handler; the handler returns True to report
                                         ' that this window was handled.
                                         Robot.Later(f, AddressOf f.btnToProject.PerformClick)
                                         Return True
                                     End Function,
                                     Function(o As System.Windows.Forms.Form)
                                         ' The second handler acts only on the move dialog: it
                                         ' selects the target project by ID and then OKs.
                                         Dim m = TryCast(o, frmMoveFreeTaskToProject)
                                         If m Is Nothing Then Return False
                                         For i As Integer = 0 To m.cboProjekt.Items.Count - 1
                                             If CInt(m.cboProjekt.Items(i).DataValue) = IDP Then m.cboProjekt.SelectedIndex = i
                                         Next
                                         Robot.Later(m, AddressOf m.btnOK.PerformClick)
                                         Return True
                                     End Function)
                    ' Assigned before ShowDialog, so the first handler can recognise the window
                    ' from that point on.
                    f = New addFreeItem(ID, -1, True)
                    Using f
                        ' The handler is attached before the modal loop starts, so the first count
                        ' report is not missed.
                        AddHandler f.CtlFilesView1.OnFileCountChange, Sub(n) Loaded = True
                        f.ShowDialog()
                    End Using
                    ' Checked only after the modal window has closed.
                    r.AssertDone()
                End Using
                ' The new task, saved and moved from its own window, must now belong to the
                ' project.
                Assert.Equal(IDP, CInt(Scalar("SELECT IDProject FROM PROJECT_Items WHERE ID=@ID", "@ID", ID)))
            Finally
                ProjectSetting.System.WebService.WebServiceURL = OldUrl
                Scalar("DELETE PROJECT_Items WHERE ID=@ID", "@ID", ID)
                Scalar("DELETE PROJECT WHERE ID=@ID", "@ID", IDP)
            End Try
        End Sub

        <Fact>
        Public Sub MergingPartnersMovesTheirTasksToTheFirstAndDeletesTheOther()
            SignIn()
            Dim P1 As Integer = Core.NETCore.Database.NewID("PROJECT_Partners")
            Dim P2 As Integer = Core.NETCore.Database.NewID("PROJECT_Partners")
            Scalar("UPDATE PROJECT_Partners SET PartnerName='ACME s.r.o.' WHERE ID=@ID", "@ID", P1)
            Scalar("UPDATE PROJECT_Partners SET PartnerName='ACME sro' WHERE ID=@ID", "@ID", P2)
            Dim T As Integer = Core.NETCore.Database.NewID("PROJECT_Items")
            ' The task belongs to the second partner, so the merge must move it.
            Scalar("UPDATE PROJECT_Items SET IDProject=-1, TaskName='Úkol partnera', IDPartner=@P WHERE ID=@ID", "@P", P2, "@ID", T)
            Try
                Using f As New frmPartners
                    ' The toolbar's "Merge" merges the later selected cards into the first one.
                    Dim m = GetType(frmPartners).GetMethod("MergePartners", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                    ' MergePartners is not public, so it is called through reflection with the
                    ' first partner to keep and the second to merge into it.
                    m.Invoke(f, New Object() {P1, P2})
                End Using
                ' The task now points to the first partner, the second partner's row is gone, and
                ' the first partner still exists.
                Assert.Equal(P1, CInt(Scalar("SELECT IDPartner FROM PROJECT_Items WHERE ID=@ID", "@ID", T)))
                Assert.Null(Scalar("SELECT ID FROM PROJECT_Partners WHERE ID=@ID", "@ID", P2))
                Assert.NotNull(Scalar("SELECT ID FROM PROJECT_Partners WHERE ID=@ID", "@ID", P1))
            Finally
                Scalar("DELETE PROJECT_Items WHERE ID=@ID", "@ID", T)
                ' Deletes both partners in one statement, whichever of them the merge left.
                Scalar("DELETE PROJECT_Partners WHERE ID=@A OR ID=@B", "@A", P1, "@B", P2)
            End Try
        End Sub

        <Fact>
        Public Sub TwoFilesUploadedToATaskAreListedAndOneIsDeleted()
            SignIn()
            Dim Old As String = PointWSAtStandIn()
            Dim Dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "pt-" & Guid.NewGuid.ToString("N"))
            IO.Directory.CreateDirectory(Dir)
            ' A random item ID from 900000 upward; no PROJECT_Items row is created for it, and the
            ' files are attached to that ID through the web service only.
            Dim IDItem As Integer = 900000 + New Random().Next(99999)
            Try
                IO.File.WriteAllText(IO.Path.Combine(Dir, "zadani.txt"), "první příloha")
                ' A VB array bound of 70000 gives 70001 bytes, which is the FileSize asserted
                ' below.
                IO.File.WriteAllBytes(IO.Path.Combine(Dir, "plan.bin"), New Byte(70000) {})
                Dim up As New ctlFilesView.FileUploader(ProjectCore.ProjectWS)
                up.UploadFile(-1, IDItem, ProjectUsers.IDUser, IO.Path.Combine(Dir, "zadani.txt"))
                up.UploadFile(-1, IDItem, ProjectUsers.IDUser, IO.Path.Combine(Dir, "plan.bin"))
                Dim FL = ProjectCore.ProjectWS.GetFileList(-1, IDItem)
                Assert.Equal(2, FL.Items.Length)
                ' The uploaded files are told apart by extension.
                Dim Big = FL.Items.First(Function(x) x.FileExt = "bin")
                Assert.Equal(70001L, CLng(Big.FileSize))
                ' A Status of 0 is what this test takes as a successful delete; afterwards only
                ' the text file may remain.
                Assert.Equal(0, ProjectCore.ProjectWS.DeleteFile(Big.ID).Status)
                FL = ProjectCore.ProjectWS.GetFileList(-1, IDItem)
                Assert.Equal(1, FL.Items.Length)
                Assert.Equal("txt", FL.Items(0).FileExt)
                ' Removes the remaining file so the random item ID leaves nothing on the service.
                ProjectCore.ProjectWS.DeleteFile(FL.Items(0).ID)
            Finally
                ProjectSetting.System.WebService.WebServiceURL = Old
                IO.Directory.Delete(Dir, True)
            End Try
        End Sub

        <Fact>
        Public Sub ADownloadCancelledOnItsWayIsNotHandedOutAsGood()
            SignIn()
            Dim Old As String = PointWSAtStandIn()
            Dim Dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "pt-" & Guid.NewGuid.ToString("N"))
            IO.Directory.CreateDirectory(Dir)
            Dim IDItem As Integer = 900000 + New Random().Next(99999)
            Try
                Dim Source As String = IO.Path.Combine(Dir, "vykres.bin")
                ' 70001 zero bytes.
                IO.File.WriteAllBytes(Source, New Byte(70000) {})
                Dim up As New ctlFilesView.FileUploader(ProjectCore.ProjectWS)
                up.UploadFile(-1, IDItem, ProjectUsers.IDUser, Source)
                ' The one stored file is fetched back so its service ID can be downloaded and
                ' deleted.
                Dim Stored = ProjectCore.ProjectWS.GetFileList(-1, IDItem).Items(0)
                Try
                    ' "Storno" pressed once the first block has come in.
                    AddHandler up.TransferProgress, Sub(Percent As Integer, Bytes As Long, Speed As Integer, Past As Integer, Remaining As Integer, Name As String, Act As ctlFilesView.FileUploader.FileAction)
                                                        ' Cancels as soon as progress reports any bytes
                                                        ' received, that is after the first block.
                                                        If Bytes > 0 Then up.CancelTransfer()
                                                    End Sub
                    ' The target is the temp folder with a trailing separator and an empty file
                    ' name.
                    Dim FL = up.DownloadFile(Stored.ID, Dir & IO.Path.DirectorySeparatorChar, "")
                    ' A cancelled download must come back not Valid, and no partial file may be
                    ' left in the folder: the source file is the only file there.
                    Assert.False(FL.Valid)
                    Assert.Equal(New String() {Source}, IO.Directory.GetFiles(Dir))
                Finally
                    ' The stored file is deleted in an inner Finally so it is removed even when
                    ' the download asserts fail.
                    ProjectCore.ProjectWS.DeleteFile(Stored.ID)
                End Try
            Finally
                ProjectSetting.System.WebService.WebServiceURL = Old
                IO.Directory.Delete(Dir, True)
            End Try
        End Sub

        <Fact>
        Public Sub ATaskNoticeToATickedColleagueReachesTheOutbox()
            SignIn()
            Dim Old As String = PointWSAtStandIn()
            ' The outbox folder is optional. Without it the test only checks that a recipient
            ' could be ticked.
            Dim Outbox = Environment.GetEnvironmentVariable("IXLEZA_PWS_OUTBOX")
            Dim ID As Integer = Core.NETCore.Database.NewID("PROJECT_Items")
            Scalar("UPDATE PROJECT_Items SET IDProject=-1, TaskName=@N, IDUserAssigned=@U, IDUserCreated=@U WHERE ID=@ID", "@N", "Oznámení " & ID, "@U", ProjectUsers.IDUser, "@ID", ID)
            Try
                ' The count of files before sending lets the test expect exactly one new file.
                Dim Before As Integer = If(String.IsNullOrEmpty(Outbox), 0, IO.Directory.GetFiles(Outbox).Length)
                ' The dialog receives the task's related users from GetTaskRelatedUsers; the
                ' signed-in user, who is assigned to and created the task, is ticked below.
                Using f As New frmConfirmEmailInfo(ID, ProjectCore.GetTaskRelatedUsers(ID), -1)
                    f.Show()
                    For Each itm As Infragistics.Win.UltraWinListView.UltraListViewItem In f.lstUsers.Items
                        If CInt(itm.Key) = ProjectUsers.IDUser Then itm.CheckState = System.Windows.Forms.CheckState.Checked
                    Next
                    ' With nothing ticked OK asks for a recipient (a message box): close with Cancel then.
                    Dim Ticked As Integer = f.lstUsers.CheckedItems.Count
                    ' OK is used only when someone is ticked. Cancel otherwise avoids the
                    ' recipient message box, so the assert on Ticked can report the failure
                    ' instead.
                    f.DialogResult = If(Ticked > 0, System.Windows.Forms.DialogResult.OK, System.Windows.Forms.DialogResult.Cancel)
                    f.Close()
                    Assert.Equal(1, Ticked)
                End Using
                If Not String.IsNullOrEmpty(Outbox) Then
                    Dim Files = IO.Directory.GetFiles(Outbox)
                    Assert.Equal(Before + 1, Files.Length)
                    ' The most recently written file is taken as the notice just sent, and it must
                    ' be addressed to the ticked user's email.
                    Dim Newest = Files.OrderBy(Function(x) IO.File.GetLastWriteTimeUtc(x)).Last()
                    Assert.Contains("To: " & ProjectUsers.UserEmail(ProjectUsers.IDUser), IO.File.ReadAllText(Newest))
                End If
            Finally
                ProjectSetting.System.WebService.WebServiceURL = Old
                ' The recipient rows the notice wrote are deleted before the task itself.
                Scalar("DELETE PROJECT_Items_Recipient WHERE IDProjectItem=@ID", "@ID", ID)
                Scalar("DELETE PROJECT_Items WHERE ID=@ID", "@ID", ID)
            End Try
        End Sub

        <Fact>
        Public Sub ANewTaskWindowListsItsFilesFromTheWebServiceOfTheGlobalSetting()
            SignIn()
            ' As the start does after the sign-in: the client at the URL of the global settings.
            InitProjectWS()
            ' The Robot is created before the window so every message box it raises is recorded.
            Dim r As New Robot()
            Dim Loaded As Boolean = False
            Try
                ' The new ID's row is not deleted by this test; only the window's loading of the
                ' file list is under test.
                Using f As New addFreeItem(Core.NETCore.Database.NewID("PROJECT_Items"), -1, True)
                    AddHandler f.CtlFilesView1.OnFileCountChange, Sub(n) Loaded = True
                    f.Show()
                    ' Waits up to 10 s for the file view to report a count, then closes the
                    ' window.
                    PumpUntil(10, Function() Loaded)
                    f.Close()
                End Using
            Finally
                r.Dispose()
            End Try
            ' Loaded proves the list arrived through the client built from the global setting. No
            ' recorded message may start with the error prefix.
            Assert.True(Loaded)
            Assert.DoesNotContain(r.Messages, Function(m) m.StartsWith("Chyba v"))
        End Sub

    End Class

End Namespace
