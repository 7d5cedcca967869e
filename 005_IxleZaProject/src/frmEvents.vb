''' <summary>
''' Shows the rows assigned to ProjectUsers.IDUser from two tables in one calendar and one grouped
''' grid, both bound to the same DataTable: events from PROJECT_Events and open tasks from
''' PROJECT_Items that are flagged for this view. InitForm reloads that table with a UNION query
''' whose string keys end in "_1" for events and "_2" for tasks. Edit, delete, icon and drag-save
''' code all branch on that suffix and strip it with Val to get the numeric ID. Calendar drags and
''' resizes write dates straight back with UPDATE statements, while adding, editing and deleting go
''' through the ProjectCore modules. Handler notifications, toolbar Refresh and successful deletes
''' reload the data through InitForm.
''' </summary>
Public Class frmEvents

#Region "Eventhandler"
    ''' <summary>
    ''' WithEvents field that takes the shared handler from ProjectCore when the form is
    ''' constructed, so Eh_OnEventChange and Eh_OnTaskChange receive its notifications from then on;
    ''' frmEvents_Disposed sets it to Nothing to detach them.
    ''' </summary>
    Private WithEvents Eh As ProjectEventHandlerClass = ProjectCore.ProjectEventsHandler


#End Region

#Region "Public properties"
    ''' <summary>
    ''' Project ID passed to ProjectEvents.Add and ProjectEvents.Edit; it does not filter the query.
    ''' frmEvents_Load calls InitForm(-1), so when Load fires this is reset to -1 even if
    ''' InitForm(Integer) set another value earlier.
    ''' </summary>
    Private iIDProject As Integer = -1
#End Region
    ''' <summary>
    ''' Holds the loaded result; InitForm empties and refills it, and Tables(0) is the single source
    ''' bound to both the calendar and the grid.
    ''' </summary>
    Private DS As New DataSet()

    ''' <summary>
    ''' Now.AddDays(-1) keeps the current time of day, so dtStart starts exactly 24 hours back
    ''' rather than at yesterday's midnight.
    ''' </summary>
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie eine Initialisierung nach dem InitializeComponent()-Aufruf hinzu.
        dtStart.Value = Now.AddDays(-1)


    End Sub

    ''' <summary>
    ''' Stores the project ID for later Add and Edit calls, then reloads through the parameterless
    ''' overload.
    ''' </summary>
    Public Sub InitForm(ByVal IDProject As Integer)

        Me.iIDProject = IDProject
        Me.InitForm()
    End Sub
    ''' <summary>
    ''' Sets the calendar's column bindings, reloads DS from the database, rebinds the calendar and
    ''' grid, then refreshes toolbar state. A failure is shown in a message box rather than thrown,
    ''' so callers such as Delete and the Eh handlers get no exception from here.
    ''' </summary>
    Public Sub InitForm()

        ' Each member name here must match a column alias produced by the query below; renaming an
        ' alias without updating its binding leaves the calendar without that value.
        With Me.ProjectCalendar.DataBindingsForAppointments


            ' DataKey becomes the suffixed string ID, which Edit, Delete and the view handlers
            ' read back as Appointment.DataKey.
            .DataKeyMember = "ID"
            .StartDateTimeMember = "DateStart"
            .EndDateTimeMember = "DateFinish"
            .SubjectMember = "EventName"
            .DescriptionMember = "EventDesc"
            .AllDayEventMember = "AllDayEvent"


        End With
        ' Declared outside Try so Finally can pass it to Close even when building the adapter or
        ' Fill fails, in which case it may still be Nothing.
        Dim da As SqlClient.SqlDataAdapter = Nothing
        Try
            Dim ListStart As Integer = -1


            'Nahraje všechny záznamy, které se budou zobrazovat. 
            DS.Tables.Clear()
            ' DS.Tables was cleared just before, so Fill creates a new table instead of adding
            ' these rows to the previous load's table. IDs become strings such as 42 -> "42_1" for
            ' an event and "42_2" for a task, which keeps keys unique across both tables;
            ' Val("42_1") later gives back 42 because it stops at the underscore. Tasks map
            ' EventDate to both start and finish, get AllDayEvent 1, and appear only when
            ' ViewInEvents is 1 and TaskFinished is 0 or NULL. Rows sort by period index, then
            ' events before tasks, then by start.
            da = New SqlClient.SqlDataAdapter("SELECT	" &
                       "        convert(nvarchar(8),ID) + '_1' as ID," &
                       "                        1 as IDTyp ," &
                       "                        '' as StateImage," &
                       "                        " & GetFriendlyDate("DateStart") & " as FriendlyDate," &
                       "                        " & GetFriendlyDateIndex("DateStart") & " as FriendlyDateIndex," &
                       "                        DateStart," &
                       "                        DateFinish," &
                       "                        GroupName," &
                       "                        EventName," &
                       "                        EventDesc," &
                       "                        PartnerName," &
                       "                        Priority," &
                       "                        TimeUsingType ," &
                       "                          0 as AllDayEvent " & _
                       " FROM	            PROJECT_Events " & _
                       " WHERE	        IDUserAssigned=" & ProjectUsers.IDUser & _
                       " UNION              " & _
                       "SELECT	        convert(nvarchar(8),ID) + '_2' as ID ," & _
                       "                        2 as IDTyp ," & _
                       "                        '' as StateImage," & _
                       "                        " & GetFriendlyDate("EventDate") & " as FriendlyDate," & _
                       "                        " & GetFriendlyDateIndex("EventDate") & " as FriendlyDateIndex," & _
                       "                        EventDate as DateStart," &
                       "                        EventDate as DateFinish," &
                       "                        TaskGroup as GroupName," &
                       "                        TaskName as EventName," &
                       "                        Description as EventDesc," &
                       "                        PartnerName," &
                       "                        Priority," &
                       "                        0 as TimeUsingType ," &
                       "                          1 as AllDayEvent " & _
                       " FROM	            PROJECT_Items " & _
                       " WHERE	        IDUserAssigned=" & ProjectUsers.IDUser & _
                       " AND ViewInEvents = 1 AND isnull(TaskFinished,0)=0 ORDER BY      FriendlyDateIndex, IDTyp, DateStart   ", _
                       Core.NETCore.Database.Connection)
            ' With no tables left in DS, Fill adds the query result as Tables(0), which the next
            ' lines bind.
            da.Fill(DS)

            Me.ProjectCalendar.DataBindingsForAppointments.DataSource = Me.DS.Tables(0)
            Me.grdEvents.DataSource = DS.Tables(0)
            ' Groups the grid by the hidden FriendlyDate label: the second argument sorts that
            ' column descending and the third makes it a group-by column, which the OutlookGroupBy
            ' layout shows as period rows.
            Me.grdEvents.DisplayLayout.Bands(0).SortedColumns.Add(Me.grdEvents.DisplayLayout.Bands(0).Columns("FriendlyDate"), True, True)


        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)

        Finally
            ' Runs whether or not loading failed, so the adapter is always handed to Close and the
            ' Edit and Delete buttons are re-evaluated against the new selection.
            Core.NETCore.Database.Close(da)
            SetButtonLayout()

        End Try

    End Sub

    Private Sub frmEvents_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.InitForm(-1)
    End Sub

    ''' <summary>
    ''' Dispatches toolbar clicks by tool key; any other key does nothing.
    ''' </summary>
    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick

        Select Case e.Tool.Key
            Case "Add"

                ' The new event defaults to the active calendar day plus the current hour, for
                ' example 14:00 on that day when clicked at 14:25. This branch does not reload the
                ' form itself.
                ProjectCore.ProjectEvents.Add(Me, Me.ProjectCalendar.ActiveDay.Date.AddHours(Now.Hour), Me.iIDProject, True)

            Case "Edit"
                ' Uses the first selected row; SetButtonLayout enables Edit only when exactly one
                ' data row is selected.
                Edit(Me.grdEvents.Selected.Rows(0).Cells("ID").Value)
            Case "Delete"

                ' Passes each selected row's suffixed key to Delete, then reloads once more after
                ' the loop; each successful Delete also reloads on its own.
                For I As Integer = 0 To Me.grdEvents.Selected.Rows.Count - 1
                    Delete(Me.grdEvents.Selected.Rows(I).Cells("ID").Value)
                Next
                Me.InitForm()
            Case "Refresh"
                Me.InitForm()

            Case Else

        End Select


    End Sub

    ''' <summary>
    ''' Routes by key suffix: "_1" keys open the event editor with this form's project ID, and "_2"
    ''' keys open the task editor with -1 as its third argument. Val yields the numeric part, e.g.
    ''' "17_2" -&gt; 17. A key with neither suffix does nothing, and the form is not reloaded here.
    ''' </summary>
    Private Sub Edit(ByVal ID As String)
        Dim IDItem As Integer = Val(ID)
        If ID.Contains("_1") Then
            ProjectCore.ProjectEvents.Edit(Me, IDItem, Me.iIDProject, True)
        ElseIf ID.Contains("_2") Then
            Dim IDProject As Integer = ProjectCore.GetItemIDProject(IDItem)
            ProjectCore.ProjectTasks.Edit(Me, IDItem, -1, True)

        End If
    End Sub

    ''' <summary>
    ''' Removes a row by key suffix. Events are deleted through ProjectEvents.Delete, while tasks
    ''' are passed to ProjectTasks.HideInEvents rather than deleted. The form reloads only when the
    ''' called method returns True, and an exception is shown in a message box, not rethrown.
    ''' </summary>
    Private Sub Delete(ByVal ID As String)
        Dim cmd As New SqlClient.SqlCommand
        Try

            Dim IDItem As Integer = Val(ID)

            If ID.Contains("_1") Then
                If ProjectCore.ProjectEvents.Delete(IDItem) Then
                    Me.InitForm()
                End If
            ElseIf ID.Contains("_2") Then
                If ProjectCore.ProjectTasks.HideInEvents(IDItem) Then
                    Me.InitForm()

                End If
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            Core.NETCore.Database.Close(cmd)

        End Try
    End Sub

    ''' <summary>
    ''' Opens the editor for a list item whose Key has the same suffixed ID form.
    ''' </summary>
    Private Sub lstEvents_ItemDoubleClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinListView.ItemDoubleClickEventArgs)
        Edit(e.Item.Key)
    End Sub

    Private Sub UltraCalendarInfo1_AfterInvokeAppointmentAction(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinSchedule.AppointmentEventArgs) Handles ProjectCalendar.AfterInvokeAppointmentAction
    End Sub

    Private Sub ProjectCalendar_BeforeAppointmentAdded(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinSchedule.CancelableAppointmentEventArgs) Handles ProjectCalendar.BeforeAppointmentAdded

    End Sub

    ''' <summary>
    ''' Cancels the control's own removal so the bound row is not dropped locally. Deletion goes
    ''' through Delete against the database, and the reload that follows rebuilds the calendar from
    ''' fresh data.
    ''' </summary>
    Private Sub ProjectCalendar_BeforeAppointmentRemoved(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinSchedule.CancelableAppointmentEventArgs) Handles ProjectCalendar.BeforeAppointmentRemoved
        e.Cancel = True
        Delete(e.Appointment.DataKey)
        Me.InitForm()

    End Sub

    ''' <summary>
    ''' Replaces the built-in appointment dialog. An existing appointment opens the matching editor
    ''' via its DataKey. A new one opens the event editor at the active day's midnight, unlike the
    ''' toolbar Add, which adds the current hour.
    ''' </summary>
    Private Sub UltraCalendarInfo1_BeforeDisplayAppointmentDialog(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinSchedule.DisplayAppointmentDialogEventArgs) Handles ProjectCalendar.BeforeDisplayAppointmentDialog
        e.Cancel = True
        If e.IsExistingAppointment Then
            Edit(e.Appointment.DataKey)
        Else
            ProjectCore.ProjectEvents.Add(Me, Me.ProjectCalendar.ActiveDay.Date, Me.iIDProject, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets icons as each day is initialised: "_2" keys (tasks) get the task icon and a WhiteSmoke
    ''' bar, and any other key gets the schedule icon.
    ''' </summary>
    Private Sub UltraCalendarInfo1_InitializeDay(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinSchedule.InitializeDayEventArgs) Handles ProjectCalendar.InitializeDay
        Dim Appointment As Infragistics.Win.UltraWinSchedule.Appointment
        For Each Appointment In e.Day.Appointments

            If Appointment.DataKey.ToString.Contains("_2") Then
                Appointment.Appearance.Image = My.Resources.task_16
                Appointment.BarColor = Color.WhiteSmoke

            Else
                Appointment.Appearance.Image = My.Resources.schedule_12


            End If
        Next
    End Sub

    Private Sub lstEvents_ItemActivated(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinListView.ItemActivatedEventArgs)
    End Sub

    Private Sub lstEvents_ItemSelectionChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinListView.ItemSelectionChangedEventArgs)
        SetButtonLayout()

    End Sub

    ''' <summary>
    ''' Edit and Delete are enabled only for a single selected row that is a data row. Zero rows,
    ''' several rows, or a group-by period row disable both, which keeps Rows(0) in the Edit paths
    ''' pointed at a real record.
    ''' </summary>
    Private Sub SetButtonLayout()
        If Me.grdEvents.Selected.Rows.Count = 1 Then
            If Me.grdEvents.Selected.Rows(0).IsDataRow Then

                UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = True
                UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = True
            Else
                UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = False
                UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = False
            End If
        Else
            UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = False
            UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = False
        End If
    End Sub

    Private Sub UltraCalendarCombo1_BeforeDropDown(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dtStart.BeforeDropDown
        ' The calendar's earliest date follows the dtStart value when the drop-down opens and
        ' whenever the value changes. The constructor sets that value to yesterday.
        Me.ProjectCalendar.MinDate = Me.dtStart.Value

    End Sub

    Private Sub dtStart_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtStart.ValueChanged
        Me.ProjectCalendar.MinDate = Me.dtStart.Value
    End Sub

    ''' <summary>
    ''' Day view: after a resize, the new start and end are written back through
    ''' SaveAppointmentChanges.
    ''' </summary>
    Private Sub UltraDayView1_AfterAppointmentResized(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinSchedule.AppointmentEventArgs) Handles ViewDays.AfterAppointmentResized
        SaveAppointmentChanges(e.Appointment)

    End Sub

    ''' <summary>
    ''' Saves each appointment in the moved set, one at a time.
    ''' </summary>
    Private Sub UltraDayView1_AfterAppointmentsMoved(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinSchedule.AfterAppointmentsMovedEventArgs) Handles ViewDays.AfterAppointmentsMoved
        Dim Appointment As Infragistics.Win.UltraWinSchedule.Appointment
        For Each Appointment In e.Appointments
            SaveAppointmentChanges(Appointment)
        Next
    End Sub

    Private Sub ViewWeek_AppointmentResized(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinSchedule.AppointmentResizedEventArgs) Handles ViewWeek.AppointmentResized
        SaveAppointmentChanges(e.Appointment)
    End Sub

    ''' <summary>
    ''' In the week view a "_2" key (task) cancels the resize and shows a message; events resize
    ''' normally and are saved in ViewWeek_AppointmentResized.
    ''' </summary>
    Private Sub ViewWeek_AppointmentResizing(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinSchedule.AppointmentResizingEventArgs) Handles ViewWeek.AppointmentResizing
        If e.Appointment.DataKey.ToString.Contains("_2") Then
            e.Cancel = True
            MsgBox("Tento typ položky nelze upravit.")
        End If
    End Sub

    ''' <summary>
    ''' Writes each dragged appointment's current dates to the database through
    ''' SaveAppointmentChanges.
    ''' </summary>
    Private Sub ViewWeek_AppointmentsDragging(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinSchedule.AppointmentsDraggingEventArgs) Handles ViewWeek.AppointmentsDragging
        Dim Appointment As Infragistics.Win.UltraWinSchedule.Appointment
        For Each Appointment In e.Appointments
            SaveAppointmentChanges(Appointment)
        Next


    End Sub

    ''' <summary>
    ''' Month view resize, saved the same way as in the day and week views.
    ''' </summary>
    Private Sub ViewMonth_AppointmentResized(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinSchedule.AppointmentResizedEventArgs) Handles ViewMonth.AppointmentResized
        SaveAppointmentChanges(e.Appointment)
    End Sub

    Private Sub ViewMonth_AppointmentsDragging(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinSchedule.AppointmentsDraggingEventArgs) Handles ViewMonth.AppointmentsDragging
        Dim Appointment As Infragistics.Win.UltraWinSchedule.Appointment
        For Each Appointment In e.Appointments
            SaveAppointmentChanges(Appointment)
        Next
    End Sub

    ''' <summary>
    ''' Writes one appointment back by its key suffix. For an event ("_1") it updates start, end,
    ''' subject and description. Subject and description go in as parameters: &amp; "" turns Nothing
    ''' into an empty string, and Strings.Left cuts them to 250 and 800 characters. For a task
    ''' ("_2") only EventDate is set, from the start time, and the end time is not stored. Dates are
    ''' formatted by cSQLDat, and the row ID comes from Val, e.g. "42_1" -&gt; 42.
    ''' </summary>
    Private Sub SaveAppointmentChanges(ByVal e As Infragistics.Win.UltraWinSchedule.Appointment)

        Dim cmd As New SqlClient.SqlCommand
        Try
            ' Suspends grid painting while the grouping is rebuilt; the matching EndUpdate(True)
            ' sits in Finally, so painting resumes even after an error.
            Me.grdEvents.BeginUpdate()

            If e.DataKey.ToString.Contains("_1") Then

                cmd.CommandText = "UPDATE      PROJECT_Events SET            DateStart=" & Core.NETCore.Database.cSQLDat(e.StartDateTime) & ",                    DateFinish=" & Core.NETCore.Database.cSQLDat(e.EndDateTime) & ",                    EventName=@EventName ,                    EventDesc=@EventDesc  WHERE       ID=" & CType(Val(e.DataKey), String)
                cmd.Parameters.AddWithValue("@EventName", Strings.Left(e.Subject & "", 250))
                cmd.Parameters.AddWithValue("@EventDesc", Strings.Left(e.Description & "", 800))
                cmd.Connection = Core.NETCore.Database.Connection
                cmd.ExecuteNonQuery()
            ElseIf e.DataKey.ToString.Contains("_2") Then
                cmd.CommandText = "UPDATE      PROJECT_Items SET            EventDate=" & Core.NETCore.Database.cSQLDat(e.StartDateTime) & " WHERE       ID=" & CType(Val(e.DataKey), String)
                cmd.Connection = Core.NETCore.Database.Connection
                cmd.ExecuteNonQuery()

            End If
            ' Re-applies the FriendlyDate grouping from scratch. The labels are the values from
            ' the last load and are not recomputed here, so a moved row stays in its old period
            ' group until InitForm runs again.
            Me.grdEvents.DisplayLayout.Bands(0).SortedColumns.Clear()
            Me.grdEvents.DisplayLayout.Bands(0).SortedColumns.Add(Me.grdEvents.DisplayLayout.Bands(0).Columns("FriendlyDate"), True, True)


        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            Core.NETCore.Database.Close(cmd)
            Me.grdEvents.EndUpdate(True)

        End Try
    End Sub

    ''' <summary>
    ''' Keeps every period group expanded, so all rows show without opening a group.
    ''' </summary>
    Private Sub grdEvents_InitializeGroupByRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeGroupByRowEventArgs) Handles grdEvents.InitializeGroupByRow
        If e.Row.IsGroupByRow Then
            e.Row.Expanded = True
        End If
    End Sub

    ''' <summary>
    ''' Switches the grid to group-by rows with the group box hidden, so grouping comes from the
    ''' SortedColumns calls in InitForm and SaveAppointmentChanges.
    ''' </summary>
    Private Sub UltraGrid1_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdEvents.InitializeLayout
        e.Layout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy

        e.Layout.GroupByBox.Hidden = True
        ' The designer's data source (bound in InitializeComponent) lacks the loaded columns; the loaded table comes later.
        If Not e.Layout.Bands(0).Columns.Exists("IDTyp") Then Exit Sub


        With e.Layout.Bands(0)

            ' Hides keys, helper and period columns. FriendlyDate stays hidden as a cell but still
            ' drives the group rows, whose caption is set below.
            .Columns("ID").Hidden = True
            .Columns("IDTyp").Hidden = True
            .Columns("DateStart").Hidden = False
            .Columns("DateFinish").Hidden = True
            .Columns("GroupName").Hidden = False
            .Columns("EventName").Hidden = False
            .Columns("EventDesc").Hidden = False
            .Columns("PartnerName").Hidden = False
            .Columns("Priority").Hidden = True
            .Columns("TimeUsingType").Hidden = True
            .Columns("AllDayEvent").Hidden = True
            .Columns("FriendlyDate").Hidden = True
            .Columns("FriendlyDateIndex").Hidden = True

            ' Caption shown with each group-by row built on FriendlyDate.
            .Columns("FriendlyDate").Header.Caption = "Období"



        End With

        e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns


    End Sub

    ''' <summary>
    ''' Group-by rows are skipped because they carry no IDTyp or FriendlyDateIndex cells.
    ''' </summary>
    Private Sub grdEvents_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdEvents.InitializeRow

        If Not e.Row.IsGroupByRow Then


            ' IDTyp 1 marks an event and gets the schedule icon; any other value, 2 for a task in
            ' this query, gets the task icon. The & "" keeps Val from receiving DBNull.
            If Val(e.Row.Cells("IDTyp").Value & "") = 1 Then
                e.Row.Cells("StateImage").Appearance.Image = My.Resources.schedule_24
            Else
                e.Row.Cells("StateImage").Appearance.Image = My.Resources.task_24
            End If

            ' Index 0 means the date lies before today's midnight, so past rows are hidden in the
            ' grid; they remain in the table and so still appear in the calendar. A NULL date
            ' gives -1 and stays visible.
            If Val(e.Row.Cells("FriendlyDateIndex").Value & "") = 0 Then
                e.Row.Hidden = True


            End If
        End If
    End Sub

    ''' <summary>
    ''' Edits the first selected row, the same path as the toolbar Edit.
    ''' </summary>
    Private Sub grdEvents_OnEdit() Handles grdEvents.OnEdit
        Edit(Me.grdEvents.Selected.Rows(0).Cells("ID").Value)
    End Sub

    ''' <summary>
    ''' Keeps the toolbar buttons in step with the grid selection.
    ''' </summary>
    Private Sub UltraGrid1_OnSelectionChange() Handles grdEvents.OnSelectionChange
        SetButtonLayout()
    End Sub

    ''' <summary>
    ''' Builds a SQL CASE that names the period a date falls in. The base point is GETDATE() with
    ''' its milliseconds, seconds, hours and minutes subtracted. With d as that base, the
    ''' labels are: [d, d+2 days) 'Dnes', [d+2, d+8) 'Dalších 7 dní', [d+8, d+36) 'Dalších 30 dní',
    ''' &gt;= d+35 'Déle než měsíc', &lt; d 'V minulosti'. The first matching WHEN wins, so the d+35
    ''' branch only takes dates from d+36 on. A NULL date fails every comparison and gets 'Ostatní'.
    ''' </summary>
    Private Function GetFriendlyDate(ByVal DateColumn As String) As String

        ' Builds the CASE text with @Datum as a placeholder and swaps in the bracketed column
        ' name, so GetFriendlyDate("DateStart") compares [DateStart] in every branch.
        GetFriendlyDate = Replace( _
           "CASE " & _
           "WHEN @Datum >= DATEADD(DAY ,0, DATEADD(MILLISECOND ,datepart(MILLISECOND,GETDATE()) * -1, DATEADD( hour ,datepart(hour,GETDATE()) * -1,  DATEADD(minute ,datepart(minute,GetDate()) * -1, GetDate()))))" & _
           " AND @Datum < DateAdd(DAY,1, DATEADD(DAY ,1, DATEADD(MILLISECOND ,datepart(MILLISECOND,GETDATE()) * -1, DATEADD( hour ,datepart(hour,GETDATE()) * -1,  DATEADD(minute ,datepart(minute,GetDate()) * -1, GetDate()))))) " & _
           "THEN 'Dnes' " & _
           "WHEN @Datum >= DateAdd(DAY,1, DATEADD(DAY ,1, DATEADD(MILLISECOND ,datepart(MILLISECOND,GETDATE()) * -1, DATEADD( hour ,datepart(hour,GETDATE()) * -1,  DATEADD(minute ,datepart(minute,GetDate()) * -1, GetDate()))))) AND @Datum < DateAdd(DAY,7, DATEADD(DAY ,1, DATEADD(MILLISECOND ,datepart(MILLISECOND,GETDATE()) * -1, DATEADD( hour ,datepart(hour,GETDATE()) * -1,  DATEADD(minute ,datepart(minute,GetDate()) * -1, GetDate()))))) THEN 'Dalších 7 dní' " & _
           "WHEN @Datum >= DateAdd(DAY,7, DATEADD(DAY ,1, DATEADD(MILLISECOND ,datepart(MILLISECOND,GETDATE()) * -1, DATEADD( hour ,datepart(hour,GETDATE()) * -1,  DATEADD(minute ,datepart(minute,GetDate()) * -1, GetDate()))))) AND @Datum < DateAdd(DAY,35, DATEADD(DAY ,1, DATEADD(MILLISECOND ,datepart(MILLISECOND,GETDATE()) * -1, DATEADD( hour ,datepart(hour,GETDATE()) * -1,  DATEADD(minute ,datepart(minute,GetDate()) * -1, GetDate()))))) THEN 'Dalších 30 dní' " & _
           "WHEN @Datum >= DATEADD(DAY ,35, DATEADD(MILLISECOND ,datepart(MILLISECOND,GETDATE()) * -1, DATEADD( hour ,datepart(hour,GETDATE()) * -1,  DATEADD(minute ,datepart(minute,GetDate()) * -1, GetDate())))) THEN 'Déle než měsíc'  " & _
           "WHEN @Datum < DATEADD(DAY ,0, DATEADD(MILLISECOND ,datepart(MILLISECOND,GETDATE()) * -1, DATEADD( hour ,datepart(hour,GETDATE()) * -1,  DATEADD(minute ,datepart(minute,GetDate()) * -1, GetDate())))) THEN 'V minulosti'  " & _
           "ELSE 'Ostatní' " & _
           "END ", "@Datum", "[" & DateColumn & "]")
        ' The literal strips only milliseconds, hours and minutes from GETDATE(). This pass wraps
        ' every minute-stripping fragment in a seconds subtraction as well, so at 14:37:25.300 the
        ' base becomes 00:00:00.000 of the same day. The search text must match the fragment
        ' character for character, or Replace changes nothing.
        GetFriendlyDate = Replace(GetFriendlyDate, "DATEADD(minute ,datepart(minute,GetDate()) * -1, GetDate())", "DATEADD(second ,datepart(second,GetDate()) * -1, DATEADD(minute ,datepart(minute,GetDate()) * -1, GetDate()))")
    End Function

    ''' <summary>
    ''' Returns the sort key for GetFriendlyDate's labels over the same ranges: 1 'Dnes', 2 next 7
    ''' days, 3 next 30 days, 4 later, 0 past, and -1 for NULL. The query orders by it and
    ''' grdEvents_InitializeRow hides rows with 0, so its boundaries must stay in step with
    ''' GetFriendlyDate. For example, a date three days after the base yields 'Dalších 7 dní' and 2.
    ''' </summary>
    Private Function GetFriendlyDateIndex(ByVal DateColumn As String) As String


        GetFriendlyDateIndex = Replace( _
           "CASE " & _
           "WHEN @Datum >= DATEADD(DAY ,0, DATEADD(MILLISECOND ,datepart(MILLISECOND,GETDATE()) * -1, DATEADD( hour ,datepart(hour,GETDATE()) * -1,  DATEADD(minute ,datepart(minute,GetDate()) * -1, GetDate())))) AND @Datum < DateAdd(DAY,1, DATEADD(DAY ,1, DATEADD(MILLISECOND ,datepart(MILLISECOND,GETDATE()) * -1, DATEADD( hour ,datepart(hour,GETDATE()) * -1,  DATEADD(minute ,datepart(minute,GetDate()) * -1, GetDate()))))) THEN 1  " & _
           "WHEN @Datum >= DateAdd(DAY,1, DATEADD(DAY ,1, DATEADD(MILLISECOND ,datepart(MILLISECOND,GETDATE()) * -1, DATEADD( hour ,datepart(hour,GETDATE()) * -1,  DATEADD(minute ,datepart(minute,GetDate()) * -1, GetDate()))))) AND @Datum < DateAdd(DAY,7, DATEADD(DAY ,1, DATEADD(MILLISECOND ,datepart(MILLISECOND,GETDATE()) * -1, DATEADD( hour ,datepart(hour,GETDATE()) * -1,  DATEADD(minute ,datepart(minute,GetDate()) * -1, GetDate()))))) THEN 2 " & _
           "WHEN @Datum >= DateAdd(DAY,7, DATEADD(DAY ,1, DATEADD(MILLISECOND ,datepart(MILLISECOND,GETDATE()) * -1, DATEADD( hour ,datepart(hour,GETDATE()) * -1,  DATEADD(minute ,datepart(minute,GetDate()) * -1, GetDate()))))) AND @Datum < DateAdd(DAY,35, DATEADD(DAY ,1, DATEADD(MILLISECOND ,datepart(MILLISECOND,GETDATE()) * -1, DATEADD( hour ,datepart(hour,GETDATE()) * -1,  DATEADD(minute ,datepart(minute,GetDate()) * -1, GetDate()))))) THEN 3 " & _
           "WHEN @Datum >= DATEADD(DAY ,35, DATEADD(MILLISECOND ,datepart(MILLISECOND,GETDATE()) * -1, DATEADD( hour ,datepart(hour,GETDATE()) * -1,  DATEADD(minute ,datepart(minute,GetDate()) * -1, GetDate())))) THEN 4  " & _
           "WHEN @Datum < DATEADD(DAY ,0, DATEADD(MILLISECOND ,datepart(MILLISECOND,GETDATE()) * -1, DATEADD( hour ,datepart(hour,GETDATE()) * -1,  DATEADD(minute ,datepart(minute,GetDate()) * -1, GetDate())))) THEN 0  " & _
           "ELSE -1 " & _
           "END ", "@Datum", "[" & DateColumn & "]")
        ' Same seconds pass as in GetFriendlyDate, so both CASE expressions use an identical
        ' midnight base.
        GetFriendlyDateIndex = Replace(GetFriendlyDateIndex, "DATEADD(minute ,datepart(minute,GetDate()) * -1, GetDate())", "DATEADD(second ,datepart(second,GetDate()) * -1, DATEADD(minute ,datepart(minute,GetDate()) * -1, GetDate()))")
    End Function

    ''' <summary>
    ''' Reloads on any event change from the shared handler; the IsDisposed check skips a form that
    ''' has already been disposed.
    ''' </summary>
    Private Sub Eh_OnEventChange(ByVal EventID As Integer) Handles Eh.OnEventChange
        If Not Me.IsDisposed Then

            Me.InitForm()
        End If
    End Sub

    Private Sub frmEvents_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' Assigning Nothing to a WithEvents field detaches its Handles methods, so the shared
        ' handler stops calling into this disposed form.
        Eh = Nothing
    End Sub

    ''' <summary>
    ''' Task changes reload too, since open tasks are part of the same query.
    ''' </summary>
    Private Sub Eh_OnTaskChange(ByVal TaskID As Integer) Handles Eh.OnTaskChange
        If Not Me.IsDisposed Then
            Me.InitForm()

        End If
    End Sub
End Class
