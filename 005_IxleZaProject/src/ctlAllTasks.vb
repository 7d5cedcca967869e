' Shows the current user's tasks in an Infragistics grid. The rows come from one SQL query that
' unions project tasks, standalone tasks and due occurrences of recurring tasks, and the query is
' filtered by the view picked in the cboView toolbar combo and by the search box. LoadForm fills
' the view combo and then loads the grid; every later reload goes through LoadFormInternal, and
' LoadGridData hands the finished SQL to the grid's asynchronous loader. When rows arrive,
' InitializeLayout arranges columns, previews and summaries, and InitializeRow sets icons and
' priority colours for each row. The iLoaded flag stops toolbar value changes from reloading
' before LoadForm has run, and a shared project event source triggers a reload whenever a task
' changes.
Imports Infragistics.Win.UltraWinListView
Imports IxleZa.Project.ProjectCore
Imports Infragistics.Win.UltraWinSchedule
Imports Infragistics.Win
Imports System.ComponentModel
Imports Infragistics.Win.UltraWinGrid

Public Class ctlAllTasks

    ''' <summary>
    ''' The values match the data values that LoadGroups puts into cboView. Active and Actual both
    ''' keep unfinished tasks, and Actual then keeps only deadlines less than three days away.
    ''' Finished keeps finished tasks, and All adds no finished filter at all.
    ''' </summary>
    Public Enum TermViewType
        Active = 0
        Actual = 1
        Finished = 2
        All = -1
    End Enum

    ''' <summary>
    ''' Subscribes to the shared ProjectEventsHandler instance. Because the field is declared
    ''' WithEvents, Eh_OnTaskChange is attached when a value is assigned and detached when the field
    ''' is set to Nothing.
    ''' </summary>
    Private WithEvents Eh As ProjectEventHandlerClass = ProjectEventsHandler
    ''' <summary>
    ''' Stays False until LoadForm has finished. ToolValueChanged and tbPriority_ValueChanged check
    ''' it, so combo changes made during setup do not start loads of their own.
    ''' </summary>
    Dim iLoaded As Boolean = False
    ''' <summary>
    ''' Read only by tbPriority_ValueChanged, together with iLoaded; nothing in this class assigns
    ''' it after initialisation.
    ''' </summary>
    Dim iFirstTimeLoad As Boolean = True


    ''' <summary>
    ''' Full initialisation. LoadGroups must run first because LoadGridData reads the selected
    ''' cboView item. iLoaded is set only afterwards, so the selection made inside LoadGroups does
    ''' not start a second load through ToolValueChanged. The AktualizovatCelkove tool also calls
    ''' this, so it resets the view to the first entry.
    ''' </summary>
    Sub LoadForm()
        LoadGroups()
        LoadFormInternal()

        iLoaded = True
    End Sub


    ''' <summary>
    ''' The common reload path used by Refresh, toolbar value changes, search, deletion and
    ''' task-change events. Unlike LoadForm it keeps whatever view the user has selected.
    ''' </summary>
    Private Sub LoadFormInternal()

        LoadGridData()

    End Sub

    ''' <summary>
    ''' Builds the complete query as text and starts an asynchronous load. Rows reach the grid
    ''' later; OnAsyncLoadStart and OnAsyncLoadEnd disable and re-enable the toolbar around the
    ''' load.
    ''' </summary>
    Private Sub LoadGridData()

        ' Takes the data value of the selected cboView item, which LoadGroups stored as "0", "1",
        ' "2" or "-1", and reads it as a TermViewType. For example, "2" selects Finished and "-1"
        ' selects All.
        Dim iTumbType As TermViewType = CType(UltraToolbarsManager1.Tools("cboView"), Infragistics.Win.UltraWinToolbars.ComboBoxTool).SelectedItem.DataValue

        ' Branch 1 covers tasks that belong to a project (IDProject other than -1). Such a task
        ' appears once its predecessor is finished, or when it has none (IDPredecessor = -1). Its
        ' MaxDate is Duration_Days after the predecessor's finish date, or after the project start
        ' when that date is null; for example, 10 days after a predecessor finished on the 5th
        ' gives the 15th. Branch 2 covers non-recurring tasks with IDProject = -1, and counts
        ' their deadline from PlanedDate_Start, or from today when that is null. Its allowed set
        ' also contains -1, so tasks assigned to -1 match for every user.
        Dim SQL As String

        ' Three SELECTs joined by UNION, each tagged with an IDTyp of 1, 2 or 3 that InitializeRow
        ' turns into the type icon. UNION takes column names from the first SELECT, so the third
        ' branch's unaliased project name still lands in ProjectName. UNION also drops exact
        ' duplicate rows. A row is visible when its assigned user is allowed for the current user
        ' in PROJECT_Resources_Allow, is the current user, or when the current user created it. ID
        ' is "task_-1" in branches 1 and 2 (e.g. "123_-1") and "task_recurrence" in branch 3 (e.g.
        ' "123_45"). Branch 3 emits one row for each recurrence whose RecurDate is not in the
        ' future, filtered on that occurrence's own finished flag. The view filter is spliced in
        ' with IIf: Finished adds TaskFinished = 1, Active and Actual add = 0, and All adds
        ' nothing.
        SQL = "SELECT" & vbTab & "        convert(nvarchar(15),Items.ID)  + '_-1' as ID , " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "Items.ID as TaskID, " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "Items.Description," & _
            "                        1 as IDTyp , " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "IDType, " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "'' as TypIco , " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "'' as AttachIco , " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "'' as CommentIco , " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "'' as EventIco , " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "'' as ChargeIco , " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "CASE " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "WHEN isnull(IDType,0) = " & TaskItemTypes._NA & "  THEN 'Nenastaveno'  " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "WHEN isnull(IDType,0) = " & TaskItemTypes.Requirement & "  THEN 'Požadavek na funkcionalitu'  " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "WHEN isnull(IDType,0) = " & TaskItemTypes.Idea & "  THEN 'Námět na funkcionalitu'  " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "WHEN isnull(IDType,0) = " & TaskItemTypes.ErrorReport & "  THEN 'Report chyby'  " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "WHEN isnull(IDType,0) = " & TaskItemTypes.Service & "  THEN 'Servisní práce'  " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "WHEN isnull(IDType,0) = " & TaskItemTypes.Other & "  THEN 'Jiný typ'  " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "ELSE '' END as TaskType, " & _
            "                       PROJECT.Name as ProjectName," & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "CASE " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "WHEN isnull(IsCharged,0) = 0  THEN 'Bezplatně'  " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "WHEN isnull(IsCharged,0) = 1 AND isnull(ChargeConfirmed,0) = 0 AND isnull(ChargeFinished,0) = 0 THEN 'Placený požadavek'  " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "WHEN isnull(IsCharged,0) = 1 AND isnull(ChargeConfirmed,0) = 1 AND isnull(ChargeFinished,0) = 0 THEN 'Odsouhlašeno'  " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "WHEN isnull(IsCharged,0) = 1 AND isnull(ChargeConfirmed,0) = 0 AND isnull(ChargeFinished,0) = 1 THEN 'Fakturováno (neodsouhlašno)'  " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "WHEN isnull(IsCharged,0) = 1 AND isnull(ChargeConfirmed,0) = 1 AND isnull(ChargeFinished,0) = 1 THEN 'Fakturováno'  " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "ELSE '' END as ChargeState, " & _
            "                       Items.Priority + 1 as Priority, " & _
            "                       Items.TaskName, " & _
            "                       Items.HasComment, " & _
            "                       Items.HasAttachement, " & _
            "                       Items.ViewInEvents, " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "Items.CreatedDate, " & _
            "                       Items.TaskGroup, " & _
            "                       Items.TaskStarted, " & _
            "                       Items.TaskStartedDate, " & _
            "                       Items.TaskFinished, " & _
            "                       Items.TaskFinishedDate, " & _
            "                       Items.IsCharged, " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "Items.ChargeTotal, " & _
            "                       DateAdd(Day,Items.Duration_Days, isnull(Predec.TaskFinishedDate,PROJECT.DateStart)) as MaxDate, " & _
            "                       DateDiff(Day,GetDate(), DateAdd(Day,Items.Duration_Days, isnull(Predec.TaskFinishedDate,PROJECT.DateStart))) as DaysToFinishTerm, " & _
            "                       CASE WHEN Len(isnull(Items.Resources,'')) > 0 THEN Items.Resources ELSE '<not set>' END as Resources, " & _
            "                       Items.ChargeConfirmed, " & _
            "                       Items.ChargeFinished, " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "Duration_Hours, " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "PlanedHours " & _
            " FROM" & vbTab & "            (SELECT * FROM project_items WHERE IDProject !=-1) Items " & _
            "                       JOIN (SELECT IDResourceAllowed FROM PROJECT_Resources_Allow WHERE IDResource=" & ProjectUsers.IDUser & " UNION SELECT " & ProjectUsers.IDUser & ") ALR " & _
            "                       ON ALR.IDResourceAllowed=Items.IDUserAssigned OR Items.IDUserCreated=" & ProjectUsers.IDUser & " " & _
            "                       Left Join  " & _
            " " & vbTab & "                    (SELECT ID,  TaskStarted,  TaskFinished, TaskFinishedDate FROM project_items) Predec " & _
            "                       ON Predec.ID = Items.IDPredecessor " & _
            "                       Left Join " & _
            "                       Project " & _
            "                       ON PROJECT.ID=Items.IDProject " & _
            " WHERE" & vbTab & "        (Predec.TaskFinished=1 " & _
            IIf(iTumbType <> TermViewType.All, " AND isnull(Items.TaskFinished,0) = " & IIf(iTumbType = TermViewType.Finished, "1", "0") & " ", " ") & _
            ") OR " & _
               "(Items.IDPredecessor=-1" & IIf(iTumbType <> TermViewType.All, " AND isnull(Items.TaskFinished,0)=" & IIf(iTumbType = TermViewType.Finished, "1", "0"), "") & ") " & _
               "UNION " & _
               "SELECT" & vbTab & "        convert(nvarchar(15),Items.ID)  + '_-1' as ID, " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "Items.ID as TaskID, " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "Items.Description, " & _
            "                       2 as IDTyp , " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "IDType, " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "'' as TypIco , " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "'' as AttachIco , " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "'' as CommentIco , " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "'' as EventIco , " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "'' as ChargeIco , " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "CASE " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "WHEN isnull(IDType,0) = " & TaskItemTypes._NA & "  THEN 'Nenastaveno'  " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "WHEN isnull(IDType,0) = " & TaskItemTypes.Requirement & "  THEN 'Požadavek na funkcionalitu'  " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "WHEN isnull(IDType,0) = " & TaskItemTypes.Idea & "  THEN 'Námět na funkcionalitu'  " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "WHEN isnull(IDType,0) = " & TaskItemTypes.ErrorReport & "  THEN 'Report chyby'  " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "WHEN isnull(IDType,0) = " & TaskItemTypes.Service & "  THEN 'Servisní práce'  " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "WHEN isnull(IDType,0) = " & TaskItemTypes.Other & "  THEN 'Jiný typ'  " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "ELSE '' END as TaskType, " & _
            "                       isnull(PROJECT.Name, Items.PartnerName) as ProjectName," & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "CASE " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "WHEN isnull(IsCharged,0) = 0  THEN 'Bezplatně'  " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "WHEN isnull(IsCharged,0) = 1 AND isnull(ChargeConfirmed,0) = 0 AND isnull(ChargeFinished,0) = 0 THEN 'Placený požadavek'  " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "WHEN isnull(IsCharged,0) = 1 AND isnull(ChargeConfirmed,0) = 1 AND isnull(ChargeFinished,0) = 0 THEN 'Odsouhlašeno'  " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "WHEN isnull(IsCharged,0) = 1 AND isnull(ChargeConfirmed,0) = 0 AND isnull(ChargeFinished,0) = 1 THEN 'Fakturováno (neodsouhlašno)'  " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "WHEN isnull(IsCharged,0) = 1 AND isnull(ChargeConfirmed,0) = 1 AND isnull(ChargeFinished,0) = 1 THEN 'Fakturováno'  " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "ELSE '' END as ChargeState, " & _
            "                       Items.Priority + 1 as Priority, " & _
            "                       Items.TaskName, " & _
            "                       Items.HasComment, " & _
            "                       Items.HasAttachement, " & _
            "                       Items.ViewInEvents, " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "Items.CreatedDate, " & _
            "                       Items.TaskGroup, " & _
            "                       Items.TaskStarted, " & _
            "                       Items.TaskStartedDate, " & _
            "                       Items.TaskFinished, " & _
            "                       Items.TaskFinishedDate, " & _
            "                       Items.IsCharged, " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "Items.ChargeTotal, " & _
            "                       DateAdd(Day,Items.Duration_Days, isnull(Items.PlanedDate_Start, GetDate())) as MaxDate, " & _
            "                       DateDiff(Day,GetDate(), DateAdd(Day,Items.Duration_Days, isnull(Items.PlanedDate_Start, GetDate()))) as DaysToFinishTerm, " & _
            "                       CASE WHEN Len(isnull(Items.Resources,'')) > 0 THEN Items.Resources ELSE '<not set>' END as Resources, " & _
            "                       Items.ChargeConfirmed, " & _
            "                       Items.ChargeFinished, " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "Duration_Hours, " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "PlanedHours " & _
            " FROM" & vbTab & "            (SELECT * FROM project_items WHERE IDProject =-1) Items " & _
            "                       JOIN (" & IIf(True, " SELECT -1 as IDResourceAllowed UNION ", "") & " SELECT IDResourceAllowed FROM PROJECT_Resources_Allow WHERE IDResource=" & ProjectUsers.IDUser & " UNION SELECT " & ProjectUsers.IDUser & ") ALR " & _
            "                       ON ALR.IDResourceAllowed=Items.IDUserAssigned OR Items.IDUserCreated=" & ProjectUsers.IDUser & " " & _
            "                       Left Join " & _
            "                       Project " & _
            "                       ON PROJECT.ID=Items.IDProject " & _
            " WHERE" & vbTab & "        " & IIf(iTumbType <> TermViewType.All, " isnull(Items.TaskFinished,0) = " & IIf(iTumbType = TermViewType.Finished, "1", "0") & " AND ", " ") & _
            "  isnull(Recurrence,0)=0 " & _
            "UNION " & _
            "SELECT" & vbTab & "        (convert(nvarchar(15),Items.ID)  +  '_' + convert(nvarchar(15), PROJECT_Items_Recurrence.ID)) as ID , " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "Items.ID as TaskID, " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "Items.Description, " & _
            "                       3 as IDTyp , " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "IDType, " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "'' as TypIco , " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "'' as AttachIco , " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "'' as CommentIco , " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "'' as EventIco , " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "'' as ChargeIco , " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "CASE " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "WHEN isnull(IDType,0) = " & TaskItemTypes._NA & "  THEN 'Nenastaveno'  " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "WHEN isnull(IDType,0) = " & TaskItemTypes.Requirement & "  THEN 'Požadavek na funkcionalitu'  " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "WHEN isnull(IDType,0) = " & TaskItemTypes.Idea & "  THEN 'Námět na funkcionalitu'  " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "WHEN isnull(IDType,0) = " & TaskItemTypes.ErrorReport & "  THEN 'Report chyby'  " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "WHEN isnull(IDType,0) = " & TaskItemTypes.Service & "  THEN 'Servisní práce'  " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "WHEN isnull(IDType,0) = " & TaskItemTypes.Other & "  THEN 'Jiný typ'  " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "ELSE '' END as TaskType, " & _
            "                       isnull(PROJECT.Name, Items.PartnerName)," & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "CASE " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "WHEN isnull(IsCharged,0) = 0  THEN 'Bezplatně'  " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "WHEN isnull(IsCharged,0) = 1 AND isnull(ChargeConfirmed,0) = 0 AND isnull(ChargeFinished,0) = 0 THEN 'Placený požadavek'  " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "WHEN isnull(IsCharged,0) = 1 AND isnull(ChargeConfirmed,0) = 1 AND isnull(ChargeFinished,0) = 0 THEN 'Odsouhlašeno'  " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "WHEN isnull(IsCharged,0) = 1 AND isnull(ChargeConfirmed,0) = 0 AND isnull(ChargeFinished,0) = 1 THEN 'Fakturováno (neodsouhlašno)'  " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "WHEN isnull(IsCharged,0) = 1 AND isnull(ChargeConfirmed,0) = 1 AND isnull(ChargeFinished,0) = 1 THEN 'Fakturováno'  " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "ELSE '' END as ChargeState, " & _
            "                       Items.Priority + 1 as Priority, " & _
            "                       Items.TaskName, " & _
            "                       Items.HasComment, " & _
            "                       Items.HasAttachement, " & _
            "                       Items.ViewInEvents, " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "Items.CreatedDate, " & _
            "                       Items.TaskGroup, " & _
            "                       Items.TaskStarted, " & _
            "                       Items.TaskStartedDate, " & _
            "                       Items.TaskFinished, " & _
            "                       Items.TaskFinishedDate, " & _
            "                       Items.IsCharged, " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "Items.ChargeTotal, " & _
            "                       DateAdd(Day,Items.Duration_Days, isnull(PROJECT_Items_Recurrence.RecurDate, GetDate())) as MaxDate, " & _
            "                       DateDiff(Day,GetDate(), DateAdd(Day,Items.Duration_Days, isnull(PROJECT_Items_Recurrence.RecurDate,PROJECT.DateStart))) as DaysToFinishTerm, " & _
            "                       CASE WHEN Len(isnull(Items.Resources,'')) > 0 THEN Items.Resources ELSE '<not set>' END as Resources, " & _
            "                       Items.ChargeConfirmed, " & _
            "                       Items.ChargeFinished, " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "Duration_Hours, " & _
            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "PlanedHours " & _
            " FROM" & vbTab & "            (SELECT * FROM project_items WHERE IDProject =-1) Items " & _
            "                       JOIN (SELECT IDResourceAllowed FROM PROJECT_Resources_Allow WHERE IDResource=" & ProjectUsers.IDUser & " UNION SELECT " & ProjectUsers.IDUser & ") ALR " & _
            "                       ON ALR.IDResourceAllowed=Items.IDUserAssigned OR Items.IDUserCreated=" & ProjectUsers.IDUser & " " & _
            "                       JOIN " & _
            "                       PROJECT_Items_Recurrence ON PROJECT_Items_Recurrence.IDProjectItem=Items.ID " & _
            "                       Left Join " & _
            "                       Project " & _
            "                       ON PROJECT.ID=Items.IDProject " & _
            " WHERE" & vbTab & "        isnull(Recurrence,0)=1 " & _
            IIf(iTumbType <> TermViewType.All, " AND isnull(PROJECT_Items_Recurrence.TaskFinished,0) = " & IIf(iTumbType = TermViewType.Finished, "1", "0") & " ", " ") & _
            " AND PROJECT_Items_Recurrence.RecurDate <=  GetDate() "
        ' Wraps the union in a derived table so that the computed DaysToFinishTerm column can be
        ' filtered by name. DaysToFinishTerm is DateDiff in days from now to MaxDate, so a
        ' deadline two days ahead gives 2 and is kept. Overdue tasks give negative values, so they
        ' pass as well, and the unfinished filter has already been applied for this view.
        If iTumbType = TermViewType.Actual Then
            SQL = "SELECT * FROM (" & SQL & ") DTBL WHERE DaysToFinishTerm < 3 "
        End If
        ' Only a non-empty search box adds this filter. Typing alone does not reload; the search
        ' runs on Enter, on the clear button, or on any other reload.
        If txtHledani.Text.Length > 0 Then
            ' Single quotes are doubled so the text stays inside the SQL literal. The characters
            ' [, % and _ are wrapped in brackets so LIKE treats them as plain characters; for
            ' example, "50%_a" becomes "50[%][_]a". The "[" replacement has to come first, because
            ' the later replacements insert brackets that it would otherwise escape again.
            Dim sHledani As String = Replace(Replace(Replace(Replace(txtHledani.Text, "'", "''"), "[", "[[]"), "%", "[%]"), "_", "[_]")
            ' Matches the text anywhere in the task name, the project name or the task number, so
            ' typing part of a task number finds that task too.
            SQL = "SELECT * FROM (" & SQL & ") DTBL WHERE TaskName Like '%" & sHledani & "%'  OR ProjectName Like '%" & sHledani & "%' OR TaskID Like '%" & sHledani & "%' "
        End If
        ' Sorting is the last wrap because SQL Server rejects ORDER BY inside a derived table
        ' without TOP, so it cannot come before the view or search wrappers. The highest TaskID
        ' comes first.
        SQL = "SELECT * FROM (" & SQL & ") DTBL ORDER BY TaskID Desc "
        IxleZaGrid1.LoadDataAsync(SQL, True)

    End Sub

    ''' <summary>
    ''' Runs when the grid builds its layout for the loaded data. It first sets grouping, band and
    ''' column defaults, then registers the summaries, then applies the layout saved under
    ''' "TASK_MANAGER" on top of them, and finally collapses every row preview.
    ''' </summary>
    Private Sub IxleZaGrid1_InitializeLayout(sender As Object, e As InitializeLayoutEventArgs) Handles IxleZaGrid1.InitializeLayout
        ' Create the custom style
        With e.Layout
            ' The text of a group-by row: grouping by TaskGroup with four rows whose value is "A"
            ' shows "A (4)".
            .Override.GroupByRowDescriptionMask = "[value] ([count])"
            .Override.GroupByRowExpansionStyle = GroupByRowExpansionStyle.Default
            .Override.GroupByRowAppearance.BackColor = Color.WhiteSmoke
            .Override.GroupByRowAppearance.BackColor = Color.WhiteSmoke
            .Override.GroupByRowAppearance.BackGradientStyle = GradientStyle.None
            .Override.GroupByRowAppearance.BorderColor = Color.White
            .Override.GroupByRowAppearance.FontData.SizeInPoints = 10
            .Override.GroupByRowAppearance.FontData.Bold = DefaultableBoolean.False
            .Override.GroupByRowAppearance.ForeColor = Color.Black
            .Override.GroupByRowSpacingBefore = 0
            .Override.GroupByRowSpacingAfter = 0
            .Override.GroupByRowInitialExpansionState = GroupByRowInitialExpansionState.Default
            .GroupByBox.Style = GroupByBoxStyle.Compact
            .GroupByBox.ButtonBorderStyle = UIElementBorderStyle.Rounded1
            .GroupByBox.BorderStyle = UIElementBorderStyle.None
            .GroupByBox.Appearance.BackColor = Color.White
            .GroupByBox.Appearance.BackColor2 = Color.WhiteSmoke
            .GroupByBox.Appearance.BackGradientStyle = GradientStyle.Vertical

            .Override.HeaderPlacement = HeaderPlacement.FixedOnTop
            .Override.SummaryDisplayArea = SummaryDisplayAreas.None
            ' OutlookGroupBy gives the grid a group-by box, so users can drag column headers into
            ' it to group rows; the GroupBy settings above style those group rows and the box.
            .ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
            With .Bands(0)
                .Override.CellAppearance.FontData.SizeInPoints = 9
                .Override.CellPadding = 0
                .IndentationGroupByRow = 15
                .Indentation = 0
                .Override.BorderStyleRow = UIElementBorderStyle.None
                .Override.BorderStyleCell = UIElementBorderStyle.Solid

                .Override.CellAppearance.BorderColor = Color.WhiteSmoke

                ' The hidden columns still carry data that other code reads. ID is split by the
                ' edit and delete handlers, IDTyp and the Has/View/IsCharged flags drive icons in
                ' InitializeRow, and Description feeds the row preview.
                .Columns("ID").Hidden = True
                .Columns("TaskID").Hidden = False
                .Columns("IDType").Hidden = True
                .Columns("Description").Hidden = True
                .Columns("IDTyp").Hidden = True

                .Columns("TypIco").Hidden = False
                .Columns("AttachIco").Hidden = False
                .Columns("CommentIco").Hidden = False
                .Columns("EventIco").Hidden = False
                .Columns("ProjectName").Hidden = False
                .Columns("CreatedDate").Hidden = False
                .Columns("ChargeState").Hidden = False
                .Columns("ChargeTotal").Hidden = False
                .Columns("TaskType").Hidden = False
                .Columns("Priority").Hidden = False
                .Columns("TaskName").Hidden = False
                .Columns("HasComment").Hidden = True
                .Columns("HasAttachement").Hidden = True
                .Columns("ViewInEvents").Hidden = True

                .Columns("TaskGroup").Hidden = False
                .Columns("TaskStarted").Hidden = False
                .Columns("TaskStartedDate").Hidden = False
                .Columns("TaskFinished").Hidden = False
                .Columns("TaskFinishedDate").Hidden = False
                .Columns("IsCharged").Hidden = True
                .Columns("MaxDate").Hidden = False
                .Columns("DaysToFinishTerm").Hidden = False
                .Columns("Resources").Hidden = False
                .Columns("ChargeConfirmed").Hidden = True
                .Columns("ChargeFinished").Hidden = True

                ' Each column takes the current iPosition and then increments it, so the order of
                ' these lines sets the left-to-right order: TaskID gets 0, TaskName 1, CreatedDate
                ' 2, and so on. Inserting or moving a line shifts every column after it.
                Dim iPosition As Integer = 0
                .Columns("TaskID").Header.VisiblePosition = iPosition : iPosition += 1 : .Columns("TaskID").Width = 70 : .Columns("TaskID").LockedWidth = True : .Columns("TaskID").CellAppearance.FontData.Bold = DefaultableBoolean.True : .Columns("TaskID").Header.Caption = "TaskID"

                .Columns("TaskName").Header.VisiblePosition = iPosition : iPosition += 1 : .Columns("TaskName").Width = 240 : .Columns("TaskName").Header.Caption = "Úkol" : .Columns("TaskName").CellAppearance.FontData.Bold = DefaultableBoolean.True
                .Columns("CreatedDate").Header.VisiblePosition = iPosition : iPosition += 1 : .Columns("CreatedDate").Width = 80 : .Columns("CreatedDate").Header.Caption = "Zadáno" : .Columns("CreatedDate").Format = "dd.MM.yyyy"

                ' The five icon columns hold empty strings from the query and show only the images
                ' that InitializeRow sets. For that reason they have a fixed 25-pixel width, no
                ' caption, no sort indicator and no row filter.
                .Columns("TypIco").Header.VisiblePosition = iPosition : iPosition += 1 : .Columns("TypIco").Width = 25 : .Columns("TypIco").LockedWidth = True : .Columns("TypIco").AutoSizeMode = ColumnAutoSizeMode.None : .Columns("TypIco").SortIndicator = SortIndicator.Disabled : .Columns("TypIco").Header.Caption = "" : .Columns("TypIco").AllowRowFiltering = DefaultableBoolean.False
                .Columns("AttachIco").Header.VisiblePosition = iPosition : iPosition += 1 : .Columns("AttachIco").Width = 25 : .Columns("AttachIco").LockedWidth = True : .Columns("AttachIco").AutoSizeMode = ColumnAutoSizeMode.None : .Columns("AttachIco").SortIndicator = SortIndicator.Disabled : .Columns("AttachIco").Header.Caption = "" : .Columns("AttachIco").AllowRowFiltering = DefaultableBoolean.False
                .Columns("CommentIco").Header.VisiblePosition = iPosition : iPosition += 1 : .Columns("CommentIco").Width = 25 : .Columns("CommentIco").LockedWidth = True : .Columns("CommentIco").AutoSizeMode = ColumnAutoSizeMode.None : .Columns("CommentIco").SortIndicator = SortIndicator.Disabled : .Columns("CommentIco").Header.Caption = "" : .Columns("CommentIco").AllowRowFiltering = DefaultableBoolean.False
                .Columns("EventIco").Header.VisiblePosition = iPosition : iPosition += 1 : .Columns("EventIco").Width = 25 : .Columns("EventIco").LockedWidth = True : .Columns("EventIco").AutoSizeMode = ColumnAutoSizeMode.None : .Columns("EventIco").SortIndicator = SortIndicator.Disabled : .Columns("EventIco").Header.Caption = "" : .Columns("EventIco").AllowRowFiltering = DefaultableBoolean.False
                .Columns("ChargeIco").Header.VisiblePosition = iPosition : iPosition += 1 : .Columns("ChargeIco").Width = 25 : .Columns("ChargeIco").LockedWidth = True : .Columns("ChargeIco").AutoSizeMode = ColumnAutoSizeMode.None : .Columns("ChargeIco").SortIndicator = SortIndicator.Disabled : .Columns("ChargeIco").Header.Caption = "" : .Columns("ChargeIco").AllowRowFiltering = DefaultableBoolean.False
                .Columns("ProjectName").Header.VisiblePosition = iPosition : iPosition += 1 : .Columns("ProjectName").Width = 210 : .Columns("ProjectName").Header.Caption = "Zákazník/projekt"


                .Columns("ChargeState").Header.VisiblePosition = iPosition : iPosition += 1 : .Columns("ChargeState").Width = 90 : .Columns("ChargeState").Header.Caption = "Placeno"
                ' ChargeTotal is right-aligned with two decimals and is also summed below in
                ' currency format.
                .Columns("ChargeTotal").Header.VisiblePosition = iPosition : iPosition += 1 : .Columns("ChargeTotal").Width = 90 : .Columns("ChargeTotal").Header.Caption = "Cena" : .Columns("ChargeTotal").CellAppearance.TextHAlign = HAlign.Right : .Columns("ChargeTotal").Format = "# ### ##0.00"

                .Columns("TaskType").Header.VisiblePosition = iPosition : iPosition += 1 : .Columns("TaskType").Width = 90 : .Columns("TaskType").Header.Caption = "Typ záznamu"
                .Columns("Priority").Header.VisiblePosition = iPosition : iPosition += 1 : .Columns("Priority").Width = 90 : .Columns("Priority").Header.Caption = "Priorita"

                .Columns("TaskGroup").Header.VisiblePosition = iPosition : iPosition += 1 : .Columns("TaskGroup").Width = 90 : .Columns("TaskGroup").Header.Caption = "Skupina"

                .Columns("TaskStarted").Header.VisiblePosition = iPosition : iPosition += 1 : .Columns("TaskStarted").Width = 60 : .Columns("TaskStarted").Header.Caption = "Zahájeno" : .Columns("TaskStarted").CellAppearance.TextHAlign = HAlign.Center
                .Columns("TaskStartedDate").Header.VisiblePosition = iPosition : iPosition += 1 : .Columns("TaskStartedDate").Width = 80 : .Columns("TaskStartedDate").Header.Caption = "Zahájeno" & vbCrLf & "(datum)" : .Columns("TaskStartedDate").Format = "dd.MM.yyyy HH:mm"
                .Columns("TaskFinished").Header.VisiblePosition = iPosition : iPosition += 1 : .Columns("TaskFinished").Width = 60 : .Columns("TaskFinished").Header.Caption = "Dokončeno" : .Columns("TaskFinished").CellAppearance.TextHAlign = HAlign.Center
                .Columns("TaskFinishedDate").Header.VisiblePosition = iPosition : iPosition += 1 : .Columns("TaskFinishedDate").Width = 80 : .Columns("TaskFinishedDate").Header.Caption = "Dokončeno" & vbCrLf & "(datum)" : .Columns("TaskFinishedDate").Format = "dd.MM.yyyy"

                ' MaxDate is the computed deadline from the query, and DaysToFinishTerm beside it
                ' is the whole number of days left until it; a negative number means the deadline
                ' has passed.
                .Columns("MaxDate").Header.VisiblePosition = iPosition : iPosition += 1 : .Columns("MaxDate").Width = 80 : .Columns("MaxDate").Header.Caption = "Termín" : .Columns("MaxDate").Format = "dd.MM.yyyy HH:mm"
                .Columns("DaysToFinishTerm").Header.VisiblePosition = iPosition : iPosition += 1 : .Columns("DaysToFinishTerm").Width = 60 : .Columns("DaysToFinishTerm").Header.Caption = "Dny" & vbCrLf & "do termínu" : .Columns("DaysToFinishTerm").Format = "#0" : .Columns("DaysToFinishTerm").CellAppearance.TextHAlign = HAlign.Right

                .Columns("Resources").Header.VisiblePosition = iPosition : iPosition += 1 : .Columns("Resources").Width = 160 : .Columns("Resources").Header.Caption = "Přiděleno"
                .Columns("Duration_Hours").Header.VisiblePosition = iPosition : iPosition += 1 : .Columns("Duration_Hours").Width = 60 : .Columns("Duration_Hours").Header.Caption = "Čas" & vbCrLf & "(reálný)" : .Columns("Duration_Hours").CellAppearance.TextHAlign = HAlign.Right : .Columns("Duration_Hours").Format = "#0"
                .Columns("PlanedHours").Header.VisiblePosition = iPosition : iPosition += 1 : .Columns("PlanedHours").Width = 60 : .Columns("PlanedHours").Header.Caption = "Čas" & vbCrLf & "(plánovaný)" : .Columns("PlanedHours").CellAppearance.TextHAlign = HAlign.Right : .Columns("PlanedHours").Format = "#0"

                ' The row preview shows the hidden Description column under a row, up to 20 lines.
                ' Previews are hidden right after layout and on every selection change, and one is
                ' shown only for a single selected row.
                .AutoPreviewField = "Description"
                .AutoPreviewMaxLines = 20
                .AutoPreviewEnabled = True
                .AutoPreviewIndentation = 0

            End With

            .Override.RowPreviewAppearance.BackColor = Color.Gainsboro
            .Override.RowPreviewAppearance.BorderColor = Color.LightGray
            .Override.RowPreviewAppearance.FontData.SizeInPoints = 9

        End With

        ' Sums for charge totals and for real and planned hours are registered through CtlVzhled1,
        ' the first in currency format and the other two as decimals.
        CtlVzhled1.SummariesAdd(SummaryType.Sum, "ChargeTotal", Core.ctlVzhled.SummaryField.SummaryFormat._Currency)
        CtlVzhled1.SummariesAdd(SummaryType.Sum, "Duration_Hours", Core.ctlVzhled.SummaryField.SummaryFormat._Decimal)
        CtlVzhled1.SummariesAdd(SummaryType.Sum, "PlanedHours", Core.ctlVzhled.SummaryField.SummaryFormat._Decimal)
        ' Applied after all the defaults above, so the settings stored under "TASK_MANAGER" come
        ' last.
        Me.CtlVzhled1.GridLayout.LoadVzhled(Me.IxleZaGrid1, "TASK_MANAGER")


        Dim rRow As UltraGridRow

        ' Starts with every row's preview collapsed; only a later single-row selection reveals
        ' one.
        For Each rRow In IxleZaGrid1.Rows
            HidePreview(rRow)
        Next
    End Sub

    ''' <summary>
    ''' Sets AutoPreviewHidden on the row, then walks every child band and recurses into each child
    ''' row, so previews end up hidden at every depth. A row without child bands stops the
    ''' recursion.
    ''' </summary>
    Private Sub HidePreview(r As UltraGridRow)
        r.AutoPreviewHidden = True
        If Not r.ChildBands Is Nothing Then

            For Each cb As UltraGridChildBand In r.ChildBands

                Dim rRow As UltraGridRow

                For Each rRow In cb.Rows
                    rRow.AutoPreviewHidden = True
                    HidePreview(rRow)
                Next rRow
            Next cb

        End If
    End Sub

    ''' <summary>
    ''' Updates the Edit and Delete buttons, collapses all previews, and then expands the preview
    ''' only when exactly one row is selected. Selecting several rows, or none, leaves every preview
    ''' closed.
    ''' </summary>
    Private Sub IxleZaGrid1_OnSelectionChange() Handles IxleZaGrid1.OnSelectionChange
        SetButtonLayout()

        Dim rRow As UltraGridRow

        For Each rRow In IxleZaGrid1.Rows
            HidePreview(rRow)
        Next


        If IxleZaGrid1.Selected.Rows.Count = 1 Then
            IxleZaGrid1.Selected.Rows(0).AutoPreviewHidden = False


        End If
    End Sub

    ''' <summary>
    ''' Called for each row as it is loaded. IDTyp 1, 2 or 3 picks the type icon, and any other
    ''' value leaves the cell empty. Appending "" turns a DBNull into "", which Val reads as 0. For
    ''' example, a stored priority of 2 arrives as 3 because the query adds 1, which gives Gold,
    ''' while a null priority stays null, becomes 0 and gives DimGray. Each flag column adds its
    ''' icon only when its value is above 0, so null or 0 leaves the cell blank.
    ''' </summary>
    Private Sub IxleZaGrid1_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles IxleZaGrid1.InitializeRow
        Select Case e.Row.Cells("IDTyp").Value
            Case 1
                e.Row.Cells("TypIco").Appearance.Image = My.Resources.Task_Report
            Case 2
                e.Row.Cells("TypIco").Appearance.Image = My.Resources.Database_16
            Case 3
                e.Row.Cells("TypIco").Appearance.Image = My.Resources.ChronoSync_16
        End Select

        e.Row.Cells("Priority").Appearance.ForeColor = GetPriorityColor(CInt(Val(e.Row.Cells("Priority").Value & "")))

        If Val(e.Row.Cells("HasComment").Value & "") > 0 Then e.Row.Cells("CommentIco").Appearance.Image = My.Resources.comment
        If Val(e.Row.Cells("HasAttachement").Value & "") > 0 Then e.Row.Cells("AttachIco").Appearance.Image = My.Resources.attachment_16
        If Val(e.Row.Cells("ViewInEvents").Value & "") > 0 Then e.Row.Cells("EventIco").Appearance.Image = My.Resources.schedule_12
        If Val(e.Row.Cells("IsCharged").Value & "") > 0 Then e.Row.Cells("ChargeIco").Appearance.Image = My.Resources.money_euro_16
    End Sub


    ''' <summary>
    ''' Disables the whole toolbar while the query runs, so Refresh, view changes and other tools
    ''' cannot start another load until OnAsyncLoadEnd enables it again.
    ''' </summary>
    Private Sub IxleZaGrid1_OnAsyncLoadStart() Handles IxleZaGrid1.OnAsyncLoadStart
        UltraToolbarsManager1.Enabled = False


    End Sub

    Private Sub IxleZaGrid1_OnAsyncLoadEnd() Handles IxleZaGrid1.OnAsyncLoadEnd
        UltraToolbarsManager1.Enabled = True

    End Sub


    ''' <summary>
    ''' Acts only when exactly one row is selected. The ID "123_-1" splits into 123 and -1, and a
    ''' recurring row's "123_45" splits into 123 and 45; both numbers are passed to
    ''' ProjectTasks.Edit along with the parent form.
    ''' </summary>
    Private Sub IxleZaGrid1_OnEdit() Handles IxleZaGrid1.OnEdit
        If IxleZaGrid1.Selected.Rows.Count = 1 Then
            Dim iIDProject As Integer = Val(Split(IxleZaGrid1.Selected.Rows(0).Cells("ID").Value, "_")(0) & "")
            Dim iIDTask As Integer = Val(Split(IxleZaGrid1.Selected.Rows(0).Cells("ID").Value, "_")(1) & "")
            ProjectTasks.Edit(Me.ParentForm, iIDProject, iIDTask, True)

        End If
    End Sub

    ''' <summary>
    ''' Receives the displayed priority, which is the stored value plus 1, or 0 when the value is
    ''' null or non-numeric. Any value outside 0 to 4 falls back to Black, the same colour as 2.
    ''' </summary>
    Private Function GetPriorityColor(P As Integer) As Color
        Select Case P
            Case 0
                Return Color.DimGray
            Case 1
                Return Color.SteelBlue
            Case 2
                Return Color.Black
            Case 3
                Return Color.Gold
            Case 4
                Return Color.Crimson
            Case Else
                Return Color.Black
        End Select
    End Function

    ''' <summary>
    ''' Dispatches toolbar clicks by tool key. Keys that are not listed are ignored.
    ''' </summary>
    Private Sub UltraToolbarsManager1_ToolClick(sender As Object, e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Select Case e.Tool.Key
            Case "Edit"
                ' Same single-row rule and key split as IxleZaGrid1_OnEdit, so the toolbar and
                ' the grid open the same task.
                If IxleZaGrid1.Selected.Rows.Count = 1 Then
                    Dim iIDProject As Integer = Val(Split(IxleZaGrid1.Selected.Rows(0).Cells("ID").Value, "_")(0) & "")
                    Dim iIDTask As Integer = Val(Split(IxleZaGrid1.Selected.Rows(0).Cells("ID").Value, "_")(1) & "")

                    ProjectTasks.Edit(Me.ParentForm, iIDProject, iIDTask, True)

                End If
            ' Reloads with the current view and search text unchanged.
            Case "Refresh"
                LoadFormInternal()
            ' Runs the full LoadForm, which rebuilds the view list and so switches back to the
            ' first view before reloading.
            Case "AktualizovatCelkove"
                LoadForm()

            Case "Add"
                ProjectTasks.Add(Me.ParentForm, True)
            Case "Delete"
                ' Needs at least one selected row but acts only on the first one. Val reads the
                ' leading digits of the ID and stops at the underscore, so "123_-1" gives 123.
                If IxleZaGrid1.Selected.Rows.Count = 0 Then Return
                If MsgBox("Opravdu odstranit?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Return

                ' The grid reloads only when ProjectTasks.Delete reports True; otherwise the rows
                ' stay as they are.
                If ProjectTasks.Delete(CInt(Val(IxleZaGrid1.Selected.Rows(0).Cells("ID").Value))) = True Then
                    LoadFormInternal()
                End If

            Case "CurrentOnly"

                LoadFormInternal()

            Case "Export"
                ' Exports the grid itself, so the export follows what the grid currently holds.
                Core.NETCore.Exporting.DataExporter.ExportGrid(IxleZaGrid1, "", Core.Enums.ExportVyber.Vse)

        End Select

    End Sub

    ''' <summary>
    ''' Rebuilds the view combo with string data values that line up with TermViewType, then selects
    ''' index 0, which is Active. On the first call iLoaded is still False, so ToolValueChanged
    ''' ignores this selection.
    ''' </summary>
    Private Sub LoadGroups()

        With CType(UltraToolbarsManager1.Tools("cboView"), Infragistics.Win.UltraWinToolbars.ComboBoxTool)
            .ValueList.ValueListItems.Clear()
            .ValueList.ValueListItems.Add("0", "Aktivní")
            .ValueList.ValueListItems.Add("1", "Aktuální")
            .ValueList.ValueListItems.Add("2", "Dokončené")
            .ValueList.ValueListItems.Add("-1", "Vše")
            .SelectedIndex = 0
        End With


    End Sub

    ''' <summary>
    ''' A list-item key uses the same "task_second" layout as the grid's ID column, so the same
    ''' split yields the two numbers passed to ProjectTasks.Edit.
    ''' </summary>
    Private Sub lstTasks_ItemDoubleClick(sender As Object, e As Infragistics.Win.UltraWinListView.ItemDoubleClickEventArgs)
        Dim iIDProject As Integer = Val(Split(e.Item.Key, "_")(0) & "")
        Dim iIDTask As Integer = Val(Split(e.Item.Key, "_")(1) & "")

        ProjectTasks.Edit(Me.ParentForm, iIDProject, iIDTask, True)
    End Sub

    ''' <summary>
    ''' Cancels a change to Checked, so the item stays unchecked, and opens the task editor for that
    ''' item instead. Unchecking is let through untouched.
    ''' </summary>
    Private Sub lstTasks_ItemCheckStateChanging(sender As Object, e As Infragistics.Win.UltraWinListView.ItemCheckStateChangingEventArgs)
        If e.NewValue = CheckState.Checked Then
            Dim iIDProject As Integer = Val(Split(e.Item.Key, "_")(0) & "")
            Dim iIDTask As Integer = Val(Split(e.Item.Key, "_")(1) & "")
            e.Cancel = True
            ProjectTasks.Edit(Me.ParentForm, iIDProject, iIDTask, True)

        End If
    End Sub


    ''' <summary>
    ''' Edit and Delete are enabled only when exactly one row is selected; zero rows or several rows
    ''' disable both.
    ''' </summary>
    Private Sub SetButtonLayout()
        If IxleZaGrid1.Selected.Rows.Count = 1 Then
            UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = True
            UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = True
        Else
            UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = False
            UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = False
        End If
    End Sub

    Private Sub lstTasks_ItemSelectionChanging(sender As Object, e As Infragistics.Win.UltraWinListView.ItemSelectionChangingEventArgs)
        SetButtonLayout()
    End Sub

    ''' <summary>
    ''' Does nothing until LoadForm has set iLoaded. After that, a change in any of the three combos
    ''' reloads the grid through LoadFormInternal.
    ''' </summary>
    Private Sub UltraToolbarsManager1_ToolValueChanged(sender As Object, e As Infragistics.Win.UltraWinToolbars.ToolEventArgs) Handles UltraToolbarsManager1.ToolValueChanged
        If Not iLoaded Then Return
        Select Case e.Tool.Key
            Case "cboUser"
                LoadFormInternal()
            Case "cboGroup"
                LoadFormInternal()
            Case "cboView"
                LoadFormInternal()
        End Select

    End Sub

    Private Sub lstTasks_ItemActivated(sender As Object, e As Infragistics.Win.UltraWinListView.ItemActivatedEventArgs)

    End Sub

    ''' <summary>
    ''' Reloads only when iLoaded is True and iFirstTimeLoad is False.
    ''' </summary>
    Private Sub tbPriority_ValueChanged(sender As Object, e As EventArgs)
        If iLoaded And Not iFirstTimeLoad Then LoadFormInternal()

    End Sub

    ''' <summary>
    ''' Any task change anywhere reloads this grid. The IsDisposed check guards against an event
    ''' arriving during disposal; the WithEvents subscription is removed when the control is
    ''' disposed.
    ''' </summary>
    Private Sub Eh_OnTaskChange(TaskID As Integer) Handles Eh.OnTaskChange
        If Not Me.IsDisposed Then LoadFormInternal()

    End Sub

    Private Sub ctlAllTasks_Disposed(sender As Object, e As EventArgs) Handles MyBase.Disposed
        Eh = Nothing
    End Sub

    ''' <summary>
    ''' The clear button empties the search text and reloads at once, so the full list comes back
    ''' without pressing Enter.
    ''' </summary>
    Private Sub txtHledani_EditorButtonClick(sender As Object, e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles txtHledani.EditorButtonClick
        txtHledani.Text = ""
        LoadFormInternal()
    End Sub

    Private Sub txtHledani_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtHledani.KeyPress
        ' Asc of the typed character is 13 for Enter, the same value as Keys.Enter, so only Enter
        ' runs the search.
        If Asc(e.KeyChar) = Keys.Enter Then
            LoadFormInternal()
        End If
    End Sub

    ''' <summary>
    ''' Only toggles the clear button: it is visible when there is text and hidden when the box is
    ''' empty. Changing the text does not reload the grid.
    ''' </summary>
    Private Sub txtHledani_ValueChanged(sender As Object, e As EventArgs) Handles txtHledani.ValueChanged
        If txtHledani.Text.Length > 0 Then

            txtHledani.ButtonsRight("clear").Visible = True
        Else
            txtHledani.ButtonsRight("clear").Visible = False

        End If
    End Sub

End Class
