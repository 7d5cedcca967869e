' Counts a user's tasks in the PROJECT_Items tables and returns the counts in a UserProjectInfo
' object. Each of the two shared methods fills a new UserProjectInfo by running eight scalar COUNT
' queries in a fixed order on one SqlCommand over Core.NETCore.Database.Connection, one query per
' count property it fills. The first four queries count finished tasks over nested time windows.
' The next four count unfinished tasks, first in total and then split by how far the deadline lies
' from now. GetUserProjectInfo counts tasks assigned to the given user, while
' GetDelegateUsersProjectInfo counts tasks assigned to others that ProjectUsers.IDUser may see or
' created. No state is kept between calls, and a failed query shows a message box while the method
' still returns the counts filled before it.
Imports Core.NETCore

''' <summary>
''' Has only shared methods and the nested UserProjectInfo type, so callers use it without creating
''' an instance.
''' </summary>
Public Class ProjectInformations

    ''' <summary>
    ''' Returns the counts for tasks assigned to IDUser, which is written into each SQL text as a
    ''' number. In the active counts, project tasks, stand-alone tasks (IDProject = -1) and
    ''' occurrences of recurring stand-alone tasks are counted by separate sub-selects that are
    ''' added together. A task falls into only one of the three parts, decided by its IDProject and
    ''' Recurrence values.
    ''' </summary>
    Public Shared Function GetUserProjectInfo(ByVal IDUser As Integer) As UserProjectInfo
        Dim iRet As New UserProjectInfo
        With iRet

            ' One command object is reused for all eight queries, and only CommandText changes
            ' between them. The queries run one after another and do not share one snapshot, so a
            ' task finished between two queries can show in one count and not in the next.
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = Core.NETCore.Database.Connection
            Try
                ' Today means the server's calendar day, because year, month and day of
                ' TaskFinishedDate must all equal those of GetDate(). A task finished at 23:59
                ' yesterday is not counted at 00:01 today. The with (nolock) hint lets these
                ' finished counts read rows that other transactions have not yet committed.
                cmd.CommandText = "SELECT Count(ID) FROM PROJECT_Items with (nolock) WHERE TaskFinished=1 AND year(TaskFinishedDate)=year(GetDate()) AND month(TaskFinishedDate)=month(GetDate())  AND day(TaskFinishedDate)=day(GetDate()) AND IDUserAssigned=" & IDUser
                ' A COUNT query returns one row, and Val turns the concatenated text back into a
                ' number. If ExecuteScalar gave Nothing, Nothing & "" is an empty string and Val
                ' gives 0.
                .CountFinished_Today = Val(cmd.ExecuteScalar & "")
                ' This is a rolling window measured from the moment the query runs, not from
                ' midnight: run on Wednesday at 15:00, it counts finishes since the previous
                ' Wednesday at 15:00. The windows nest, so a task finished today is also in the
                ' week, month and total counts.
                cmd.CommandText = "SELECT Count(ID) FROM PROJECT_Items with (nolock) WHERE TaskFinished=1 AND TaskFinishedDate >= DateAdd(day,-7,GetDate())  AND IDUserAssigned=" & IDUser
                .CountFinished_LastWeek = Val(cmd.ExecuteScalar & "")
                ' DateAdd(month,-1) keeps the time of day and moves back one calendar month,
                ' clamping to the month's last day when needed. Run on 31 March at 10:00, the
                ' window starts on the last day of February at 10:00.
                cmd.CommandText = "SELECT Count(ID) FROM PROJECT_Items with (nolock) WHERE TaskFinished=1 AND TaskFinishedDate >= DateAdd(month,-1,GetDate())  AND IDUserAssigned=" & IDUser
                .CountFinished_LastMonth = Val(cmd.ExecuteScalar & "")
                ' Counts every finished task of the user with no date limit, including tasks whose
                ' TaskFinishedDate is null.
                cmd.CommandText = "SELECT Count(ID) FROM PROJECT_Items with (nolock) WHERE TaskFinished=1  AND IDUserAssigned=" & IDUser
                .CountFinishedTotal = Val(cmd.ExecuteScalar & "")


                ' Part one takes project tasks that are unfinished, with a null TaskFinished read
                ' as 0, and unblocked: the predecessor row is finished or IDPredecessor is -1. A
                ' task whose predecessor is unfinished, or whose IDPredecessor names no row, gets
                ' a 0 or null Predec.TaskFinished and is left out. Part two takes unfinished
                ' stand-alone tasks whose Recurrence is null or 0. Part three joins recurring
                ' stand-alone tasks to PROJECT_Items_Recurrence and counts each unfinished
                ' occurrence whose RecurDate has been reached, so one task with three due
                ' occurrences adds 3.
                cmd.CommandText = "SELECT  isnull((SELECT	        Count (*)   FROM	            (SELECT * FROM project_items WHERE IDProject !=-1 AND IDUserAssigned=" & IDUser & ") Items                        Left Join   	                    (SELECT ID,  TaskStarted,  TaskFinished, TaskFinishedDate FROM project_items) Predec                        ON Predec.ID = Items.IDPredecessor                        Left Join                        Project                        ON PROJECT.ID=Items.IDProject  WHERE	        (Predec.TaskFinished=1 AND isnull(Items.TaskFinished,0)=0) OR (Items.IDPredecessor=-1 AND isnull(Items.TaskFinished,0)=0)   ),0) " & _
                                   " + isnull(( SELECT	        Count (*)   FROM	            (SELECT * FROM project_items WHERE IDProject =-1 AND IDUserAssigned=" & IDUser & ") Items                        Left Join                        Project                        ON PROJECT.ID=Items.IDProject  WHERE	        isnull(Items.TaskFinished,0)=0 AND isnull(Recurrence,0)=0   ),0) " & _
                                   " + isnull(( SELECT	        Count (*)   FROM	            (SELECT * FROM project_items WHERE IDProject =-1 AND IDUserAssigned=" & IDUser & ") Items                        JOIN                        PROJECT_Items_Recurrence ON PROJECT_Items_Recurrence.IDProjectItem=Items.ID                        Left Join                        Project                        ON PROJECT.ID=Items.IDProject  WHERE	        isnull(Recurrence,0)=1 AND isnull(PROJECT_Items_Recurrence.TaskFinished,0) = 0 AND PROJECT_Items_Recurrence.RecurDate <=  GetDate()    ),0)  "
                .CountActiveTotal = Val(cmd.ExecuteScalar & "")

                ' Deadline = start + Duration_Days. The start is the predecessor's finish date,
                ' else the project start, for project tasks; PlanedDate_Start, else today, for
                ' stand-alone tasks; and RecurDate for each occurrence. DateDiff(Day)
                ' counts midnight crossings from now to the deadline, and 0 to 2 means current.
                ' Example: now is Monday 18:00, start is Friday, Duration_Days is 4, so the
                ' deadline is Tuesday, DateDiff is 1, and the task is counted. The bounds <0, 0..2
                ' and >2 used here and below split rows without overlap, so changing one means
                ' changing the others to match.
                cmd.CommandText = "SELECT  isnull((SELECT	        Count (*)   FROM	            (SELECT * FROM project_items WHERE IDProject !=-1 AND IDUserAssigned=" & IDUser & ") Items                        Left Join   	                    (SELECT ID,  TaskStarted,  TaskFinished, TaskFinishedDate FROM project_items) Predec                        ON Predec.ID = Items.IDPredecessor                        Left Join                        Project                        ON PROJECT.ID=Items.IDProject  WHERE	        ((Predec.TaskFinished=1 AND isnull(Items.TaskFinished,0)=0) OR (Items.IDPredecessor=-1 AND isnull(Items.TaskFinished,0)=0))                        AND DateDiff(Day,GetDate(), DateAdd(Day,Items.Duration_Days, isnull(Predec.TaskFinishedDate,PROJECT.DateStart)))  <=2                        AND DateDiff(Day,GetDate(), DateAdd(Day,Items.Duration_Days, isnull(Predec.TaskFinishedDate,PROJECT.DateStart)))  >=0   ),0) " & _
                                   " + isnull(( SELECT	        Count (*)   FROM	            (SELECT * FROM project_items WHERE IDProject =-1 AND IDUserAssigned=" & IDUser & ") Items                        Left Join                        Project                        ON PROJECT.ID=Items.IDProject  WHERE	        isnull(Items.TaskFinished,0)=0 AND isnull(Recurrence,0)=0                        AND DateDiff(Day,GetDate(), DateAdd(Day,Items.Duration_Days, isnull(Items.PlanedDate_Start, GetDate())))  <=2                        AND DateDiff(Day,GetDate(), DateAdd(Day,Items.Duration_Days, isnull(Items.PlanedDate_Start, GetDate())))  >= 0   ),0) " & _
                                   " + isnull(( SELECT	        Count (*)   FROM	            (SELECT * FROM project_items WHERE IDProject =-1 AND IDUserAssigned=" & IDUser & ") Items                        JOIN                        PROJECT_Items_Recurrence ON PROJECT_Items_Recurrence.IDProjectItem=Items.ID                        Left Join                        Project                        ON PROJECT.ID=Items.IDProject  WHERE	        isnull(Recurrence,0)=1 AND isnull(PROJECT_Items_Recurrence.TaskFinished,0) = 0 AND PROJECT_Items_Recurrence.RecurDate <=  GetDate()                        AND DateDiff(Day,GetDate(), DateAdd(Day,Items.Duration_Days, isnull(PROJECT_Items_Recurrence.RecurDate,PROJECT.DateStart)))  <=2                        AND DateDiff(Day,GetDate(), DateAdd(Day,Items.Duration_Days, isnull(PROJECT_Items_Recurrence.RecurDate,PROJECT.DateStart)))  >= 0    ),0)  "

                ' A row whose deadline is null falls into none of Current, AfterDeadLine or
                ' Waiting but is still in CountActiveTotal. This happens when Duration_Days is
                ' null. So the three buckets need not add up to the total.
                .CountActive_Current = Val(cmd.ExecuteScalar & "")

                ' After deadline means DateDiff is negative, so the deadline's calendar day is
                ' before today. A deadline of yesterday at 23:00, seen today at 01:00, gives -1
                ' and is counted here. A deadline at 08:00 today, seen at 17:00, still gives 0 and
                ' stays in Current. Each part keeps the row filter of the CountActiveTotal query,
                ' so every task counted here is also in that total.
                cmd.CommandText = "SELECT  isnull((SELECT	        Count (*)   FROM	            (SELECT * FROM project_items WHERE IDProject !=-1 AND IDUserAssigned=" & IDUser & ") Items                        Left Join   	                    (SELECT ID,  TaskStarted,  TaskFinished, TaskFinishedDate FROM project_items) Predec                        ON Predec.ID = Items.IDPredecessor                        Left Join                        Project                        ON PROJECT.ID=Items.IDProject  WHERE	        ((Predec.TaskFinished=1 AND isnull(Items.TaskFinished,0)=0) OR (Items.IDPredecessor=-1 AND isnull(Items.TaskFinished,0)=0))                        AND DateDiff(Day,GetDate(), DateAdd(Day,Items.Duration_Days, isnull(Predec.TaskFinishedDate,PROJECT.DateStart)))  < 0   ),0) " & _
                                   " + isnull(( SELECT	        Count (*)   FROM	            (SELECT * FROM project_items WHERE IDProject =-1 AND IDUserAssigned=" & IDUser & ") Items                        Left Join                        Project                        ON PROJECT.ID=Items.IDProject  WHERE	        isnull(Items.TaskFinished,0)=0 AND isnull(Recurrence,0)=0                        AND DateDiff(Day,GetDate(), DateAdd(Day,Items.Duration_Days, isnull(Items.PlanedDate_Start, GetDate())))  <0   ),0) " & _
                                   " + isnull(( SELECT	        Count (*)   FROM	            (SELECT * FROM project_items WHERE IDProject =-1 AND IDUserAssigned=" & IDUser & ") Items                        JOIN                        PROJECT_Items_Recurrence ON PROJECT_Items_Recurrence.IDProjectItem=Items.ID                        Left Join                        Project                        ON PROJECT.ID=Items.IDProject  WHERE	        isnull(Recurrence,0)=1 AND isnull(PROJECT_Items_Recurrence.TaskFinished,0) = 0 AND PROJECT_Items_Recurrence.RecurDate <=  GetDate()                        AND DateDiff(Day,GetDate(), DateAdd(Day,Items.Duration_Days, isnull(PROJECT_Items_Recurrence.RecurDate,PROJECT.DateStart)))  < 0    ),0)  "
                .CountActive_AfterDeadLine = Val(cmd.ExecuteScalar & "")


                ' For a stand-alone task without PlanedDate_Start, the start is GetDate(), so
                ' DateDiff equals Duration_Days. That puts 0 to 2 days in Current, 3 or more in
                ' Waiting, and a negative value in After deadline. A project task whose start was
                ' 2 days ago with Duration_Days 10 has its deadline 8 days ahead, so it lands
                ' here.
                cmd.CommandText = "SELECT  isnull((SELECT	        Count (*)   FROM	            (SELECT * FROM project_items WHERE IDProject !=-1 AND IDUserAssigned=" & IDUser & ") Items                        Left Join   	                    (SELECT ID,  TaskStarted,  TaskFinished, TaskFinishedDate FROM project_items) Predec                        ON Predec.ID = Items.IDPredecessor                        Left Join                        Project                        ON PROJECT.ID=Items.IDProject  WHERE	        ((Predec.TaskFinished=1 AND isnull(Items.TaskFinished,0)=0) OR (Items.IDPredecessor=-1 AND isnull(Items.TaskFinished,0)=0))                        AND DateDiff(Day,GetDate(), DateAdd(Day,Items.Duration_Days, isnull(Predec.TaskFinishedDate,PROJECT.DateStart)))  > 2   ),0) " & _
                                   " + isnull(( SELECT	        Count (*)   FROM	            (SELECT * FROM project_items WHERE IDProject =-1 AND IDUserAssigned=" & IDUser & ") Items                        Left Join                        Project                        ON PROJECT.ID=Items.IDProject  WHERE	        isnull(Items.TaskFinished,0)=0 AND isnull(Recurrence,0)=0                        AND DateDiff(Day,GetDate(), DateAdd(Day,Items.Duration_Days, isnull(Items.PlanedDate_Start, GetDate())))  > 2   ),0) " & _
                                   " + isnull(( SELECT	        Count (*)   FROM	            (SELECT * FROM project_items WHERE IDProject =-1 AND IDUserAssigned=" & IDUser & ") Items                        JOIN                        PROJECT_Items_Recurrence ON PROJECT_Items_Recurrence.IDProjectItem=Items.ID                        Left Join                        Project                        ON PROJECT.ID=Items.IDProject  WHERE	        isnull(Recurrence,0)=1 AND isnull(PROJECT_Items_Recurrence.TaskFinished,0) = 0 AND PROJECT_Items_Recurrence.RecurDate <=  GetDate()                        AND DateDiff(Day,GetDate(), DateAdd(Day,Items.Duration_Days, isnull(PROJECT_Items_Recurrence.RecurDate,PROJECT.DateStart)))  > 2    ),0)  "
                .CountActive_Waiting = Val(cmd.ExecuteScalar & "")

            Catch ex As Exception
                ' The exception text goes to a message box and no further queries run. The count
                ' whose query failed and every later count keep their initial 0, while earlier
                ' counts keep the values already read. No exception reaches the caller, so the
                ' returned object alone does not show whether a failure happened.
                MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
            Finally
                ' Runs after success and after a caught failure, handing the command to
                ' Core.NETCore.Database.Close before the result is returned.
                Core.NETCore.Database.Close(cmd)
            End Try

        End With
        ' Reached both after success and after a caught failure, so the method returns an object
        ' rather than Nothing.
        Return iRet
    End Function

    ''' <summary>
    ''' Returns the same eight counts as GetUserProjectInfo, but for tasks not assigned to IDUser. A
    ''' task is taken when its assignee is in a set built from the PROJECT_Resources_Allow rows with
    ''' IDResource = ProjectUsers.IDUser, plus ProjectUsers.IDUser itself. A task is also taken when
    ''' ProjectUsers.IDUser created it. IDUser only excludes tasks, while the set comes from
    ''' ProjectUsers.IDUser, a value read from outside this method, so the two may differ.
    ''' </summary>
    Public Shared Function GetDelegateUsersProjectInfo(ByVal IDUser As Integer) As UserProjectInfo
        Dim iRet As New UserProjectInfo
        With iRet

            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = Core.NETCore.Database.Connection
            Try
                ' The UNION adds ProjectUsers.IDUser to the allowed ids once, even if
                ' PROJECT_Resources_Allow also lists it. Tasks assigned to that user are therefore
                ' included unless IDUser equals it. Because the join also matches on
                ' IDUserCreated, a task created by ProjectUsers.IDUser joins every row of ALR:
                ' with allowed ids 7, 9 and ProjectUsers.IDUser it yields three rows. GROUP BY ID
                ' folds these back to one, and the outer Count(ID) counts the groups, so each task
                ' is counted once.
                cmd.CommandText = "SELECT Count(ID) FROM (SELECT ID FROM        (SELECT * FROM PROJECT_Items with (nolock) WHERE TaskFinished=1 AND year(TaskFinishedDate)=year(GetDate()) AND month(TaskFinishedDate)=month(GetDate())  AND day(TaskFinishedDate)=day(GetDate()) AND IDUserAssigned<>" & IDUser & ") Items                        JOIN (SELECT IDResourceAllowed FROM PROJECT_Resources_Allow WHERE IDResource=" & ProjectUsers.IDUser & " UNION SELECT " & ProjectUsers.IDUser & ") ALR                        ON ALR.IDResourceAllowed=Items.IDUserAssigned OR Items.IDUserCreated=" & ProjectUsers.IDUser & " GROUP BY ID ) DTBL "
                .CountFinished_Today = Val(cmd.ExecuteScalar & "")
                ' Uses the same rolling seven-day window as the user version. The window is
                ' applied inside Items, before the join, so only finished tasks of other users
                ' enter the grouping.
                cmd.CommandText = "SELECT Count(ID) FROM (SELECT ID FROM        (SELECT * FROM PROJECT_Items with (nolock) WHERE TaskFinished=1 AND TaskFinishedDate >= DateAdd(day,-7,GetDate())    AND IDUserAssigned<>" & IDUser & ") Items                        JOIN (SELECT IDResourceAllowed FROM PROJECT_Resources_Allow WHERE IDResource=" & ProjectUsers.IDUser & " UNION SELECT " & ProjectUsers.IDUser & ") ALR                        ON ALR.IDResourceAllowed=Items.IDUserAssigned OR Items.IDUserCreated=" & ProjectUsers.IDUser & " GROUP BY ID ) DTBL "
                .CountFinished_LastWeek = Val(cmd.ExecuteScalar & "")
                cmd.CommandText = "SELECT Count(ID) FROM (SELECT ID FROM        (SELECT * FROM PROJECT_Items with (nolock) WHERE TaskFinished=1 AND TaskFinishedDate >= DateAdd(month,-1,GetDate())  AND IDUserAssigned<>" & IDUser & ") Items                        JOIN (SELECT IDResourceAllowed FROM PROJECT_Resources_Allow WHERE IDResource=" & ProjectUsers.IDUser & " UNION SELECT " & ProjectUsers.IDUser & ") ALR                        ON ALR.IDResourceAllowed=Items.IDUserAssigned OR Items.IDUserCreated=" & ProjectUsers.IDUser & "  GROUP BY ID ) DTBL "
                .CountFinished_LastMonth = Val(cmd.ExecuteScalar & "")
                cmd.CommandText = "SELECT Count(ID) FROM (SELECT ID FROM        (SELECT * FROM PROJECT_Items with (nolock) WHERE TaskFinished=1    AND IDUserAssigned<>" & IDUser & ") Items                        JOIN (SELECT IDResourceAllowed FROM PROJECT_Resources_Allow WHERE IDResource=" & ProjectUsers.IDUser & " UNION SELECT " & ProjectUsers.IDUser & ") ALR                        ON ALR.IDResourceAllowed=Items.IDUserAssigned OR Items.IDUserCreated=" & ProjectUsers.IDUser & " GROUP BY ID ) DTBL "
                .CountFinishedTotal = Val(cmd.ExecuteScalar & "")


                ' Uses the same three-part sum and row filters as the user CountActiveTotal, with
                ' each part grouped by Items.ID. In the recurring part this grouping also merges a
                ' task's occurrences. A task with three due occurrences adds 1 here, where
                ' GetUserProjectInfo adds 3 for it.
                cmd.CommandText = "SELECT  isnull((SELECT	        Count (ID) FROM (SELECT Items.ID    FROM	            (SELECT * FROM project_items WHERE IDProject !=-1 AND IDUserAssigned<>" & IDUser & ") Items                        JOIN (SELECT IDResourceAllowed FROM PROJECT_Resources_Allow WHERE IDResource=" & ProjectUsers.IDUser & " UNION SELECT " & ProjectUsers.IDUser & ") ALR                        ON ALR.IDResourceAllowed=Items.IDUserAssigned OR Items.IDUserCreated=" & ProjectUsers.IDUser & "                        Left Join   	                    (SELECT ID,  TaskStarted,  TaskFinished, TaskFinishedDate FROM project_items) Predec                        ON Predec.ID = Items.IDPredecessor                        Left Join                        Project                        ON PROJECT.ID=Items.IDProject  WHERE	        (Predec.TaskFinished=1 AND isnull(Items.TaskFinished,0)=0) OR (Items.IDPredecessor=-1 AND isnull(Items.TaskFinished,0)=0)                        GROUP BY Items.ID ) DTBL   ),0) " & _
                                 " + isnull(( SELECT	        Count (ID) FROM (SELECT Items.ID    FROM	            (SELECT * FROM project_items WHERE IDProject =-1 AND IDUserAssigned<>" & IDUser & ") Items                        JOIN (SELECT IDResourceAllowed FROM PROJECT_Resources_Allow WHERE IDResource=" & ProjectUsers.IDUser & " UNION SELECT " & ProjectUsers.IDUser & ") ALR                        ON ALR.IDResourceAllowed=Items.IDUserAssigned OR Items.IDUserCreated=" & ProjectUsers.IDUser & "                        Left Join                        Project                        ON PROJECT.ID=Items.IDProject  WHERE	        isnull(Items.TaskFinished,0)=0 AND isnull(Recurrence,0)=0                        GROUP BY Items.ID ) DTBL   ),0) " & _
                                 " + isnull(( SELECT	        Count (ID) FROM (SELECT Items.ID    FROM	            (SELECT * FROM project_items WHERE IDProject =-1 AND IDUserAssigned<>" & IDUser & ") Items                        JOIN (SELECT IDResourceAllowed FROM PROJECT_Resources_Allow WHERE IDResource=" & ProjectUsers.IDUser & " UNION SELECT " & ProjectUsers.IDUser & ") ALR                        ON ALR.IDResourceAllowed=Items.IDUserAssigned OR Items.IDUserCreated=" & ProjectUsers.IDUser & "                        JOIN                        PROJECT_Items_Recurrence ON PROJECT_Items_Recurrence.IDProjectItem=Items.ID                        Left Join                        Project                        ON PROJECT.ID=Items.IDProject  WHERE	        isnull(Recurrence,0)=1 AND isnull(PROJECT_Items_Recurrence.TaskFinished,0) = 0 AND PROJECT_Items_Recurrence.RecurDate <=  GetDate()                        GROUP BY Items.ID ) DTBL    ),0)  "
                .CountActiveTotal = Val(cmd.ExecuteScalar & "")

                ' The deadline expressions and the 0 to 2 bound repeat those of
                ' GetUserProjectInfo, so both methods place a task in the same bucket only while
                ' the two copies stay alike. Grouping happens after the deadline filter. A
                ' recurring task with one occurrence past its deadline and another due within 2
                ' days therefore counts once here and once in CountActive_AfterDeadLine.
                cmd.CommandText = "SELECT  isnull((SELECT	        Count (ID) FROM (SELECT Items.ID    FROM	            (SELECT * FROM project_items WHERE IDProject !=-1 AND IDUserAssigned<>" & IDUser & ") Items                        JOIN (SELECT IDResourceAllowed FROM PROJECT_Resources_Allow WHERE IDResource=" & ProjectUsers.IDUser & " UNION SELECT " & ProjectUsers.IDUser & ") ALR                        ON ALR.IDResourceAllowed=Items.IDUserAssigned OR Items.IDUserCreated=" & ProjectUsers.IDUser & "                        Left Join   	                    (SELECT ID,  TaskStarted,  TaskFinished, TaskFinishedDate FROM project_items) Predec                        ON Predec.ID = Items.IDPredecessor                        Left Join                        Project                        ON PROJECT.ID=Items.IDProject  WHERE	        ((Predec.TaskFinished=1 AND isnull(Items.TaskFinished,0)=0) OR (Items.IDPredecessor=-1 AND isnull(Items.TaskFinished,0)=0))                        AND DateDiff(Day,GetDate(), DateAdd(Day,Items.Duration_Days, isnull(Predec.TaskFinishedDate,PROJECT.DateStart)))  <=2                        AND DateDiff(Day,GetDate(), DateAdd(Day,Items.Duration_Days, isnull(Predec.TaskFinishedDate,PROJECT.DateStart)))  >=0                        GROUP BY Items.ID ) DTBL   ),0) " & _
                                   " + isnull(( SELECT	        Count (ID) FROM (SELECT Items.ID    FROM	            (SELECT * FROM project_items WHERE IDProject =-1 AND IDUserAssigned<>" & IDUser & ") Items                        JOIN (SELECT IDResourceAllowed FROM PROJECT_Resources_Allow WHERE IDResource=" & ProjectUsers.IDUser & " UNION SELECT " & ProjectUsers.IDUser & ") ALR                        ON ALR.IDResourceAllowed=Items.IDUserAssigned OR Items.IDUserCreated=" & ProjectUsers.IDUser & "                        Left Join                        Project                        ON PROJECT.ID=Items.IDProject  WHERE	        isnull(Items.TaskFinished,0)=0 AND isnull(Recurrence,0)=0                        AND DateDiff(Day,GetDate(), DateAdd(Day,Items.Duration_Days, isnull(Items.PlanedDate_Start, GetDate())))  <=2                        AND DateDiff(Day,GetDate(), DateAdd(Day,Items.Duration_Days, isnull(Items.PlanedDate_Start, GetDate())))  >= 0                        GROUP BY Items.ID ) DTBL   ),0) " & _
                                   " + isnull(( SELECT	        Count (ID) FROM (SELECT Items.ID    FROM	            (SELECT * FROM project_items WHERE IDProject =-1 AND IDUserAssigned<>" & IDUser & ") Items                        JOIN (SELECT IDResourceAllowed FROM PROJECT_Resources_Allow WHERE IDResource=" & ProjectUsers.IDUser & " UNION SELECT " & ProjectUsers.IDUser & ") ALR                        ON ALR.IDResourceAllowed=Items.IDUserAssigned OR Items.IDUserCreated=" & ProjectUsers.IDUser & "                        JOIN                        PROJECT_Items_Recurrence ON PROJECT_Items_Recurrence.IDProjectItem=Items.ID                        Left Join                        Project                        ON PROJECT.ID=Items.IDProject  WHERE	        isnull(Recurrence,0)=1 AND isnull(PROJECT_Items_Recurrence.TaskFinished,0) = 0 AND PROJECT_Items_Recurrence.RecurDate <=  GetDate()                        AND DateDiff(Day,GetDate(), DateAdd(Day,Items.Duration_Days, isnull(PROJECT_Items_Recurrence.RecurDate,PROJECT.DateStart)))  <=2                        AND DateDiff(Day,GetDate(), DateAdd(Day,Items.Duration_Days, isnull(PROJECT_Items_Recurrence.RecurDate,PROJECT.DateStart)))  >= 0                        GROUP BY Items.ID ) DTBL    ),0)  "

                .CountActive_Current = Val(cmd.ExecuteScalar & "")

                ' Uses the same negative DateDiff test as the user version. Grouping by Items.ID
                ' makes a recurring task with several overdue occurrences add only 1.
                cmd.CommandText = "SELECT  isnull((SELECT	        Count (ID) FROM (SELECT Items.ID    FROM	            (SELECT * FROM project_items WHERE IDProject !=-1 AND IDUserAssigned<>" & IDUser & ") Items                        JOIN (SELECT IDResourceAllowed FROM PROJECT_Resources_Allow WHERE IDResource=" & ProjectUsers.IDUser & " UNION SELECT " & ProjectUsers.IDUser & ") ALR                        ON ALR.IDResourceAllowed=Items.IDUserAssigned OR Items.IDUserCreated=" & ProjectUsers.IDUser & "                        Left Join   	                    (SELECT ID,  TaskStarted,  TaskFinished, TaskFinishedDate FROM project_items) Predec                        ON Predec.ID = Items.IDPredecessor                        Left Join                        Project                        ON PROJECT.ID=Items.IDProject  WHERE	        ((Predec.TaskFinished=1 AND isnull(Items.TaskFinished,0)=0) OR (Items.IDPredecessor=-1 AND isnull(Items.TaskFinished,0)=0))                        AND DateDiff(Day,GetDate(), DateAdd(Day,Items.Duration_Days, isnull(Predec.TaskFinishedDate,PROJECT.DateStart)))  < 0                        GROUP BY Items.ID ) DTBL   ),0) " & _
                                   " + isnull(( SELECT	        Count (ID) FROM (SELECT Items.ID    FROM	            (SELECT * FROM project_items WHERE IDProject =-1 AND IDUserAssigned<>" & IDUser & ") Items                        JOIN (SELECT IDResourceAllowed FROM PROJECT_Resources_Allow WHERE IDResource=" & ProjectUsers.IDUser & " UNION SELECT " & ProjectUsers.IDUser & ") ALR                        ON ALR.IDResourceAllowed=Items.IDUserAssigned OR Items.IDUserCreated=" & ProjectUsers.IDUser & "                        Left Join                        Project                        ON PROJECT.ID=Items.IDProject  WHERE	        isnull(Items.TaskFinished,0)=0 AND isnull(Recurrence,0)=0                        AND DateDiff(Day,GetDate(), DateAdd(Day,Items.Duration_Days, isnull(Items.PlanedDate_Start, GetDate())))  <0                        GROUP BY Items.ID ) DTBL   ),0) " & _
                                   " + isnull(( SELECT	        Count (ID) FROM (SELECT Items.ID    FROM	            (SELECT * FROM project_items WHERE IDProject =-1 AND IDUserAssigned<>" & IDUser & ") Items                        JOIN (SELECT IDResourceAllowed FROM PROJECT_Resources_Allow WHERE IDResource=" & ProjectUsers.IDUser & " UNION SELECT " & ProjectUsers.IDUser & ") ALR                        ON ALR.IDResourceAllowed=Items.IDUserAssigned OR Items.IDUserCreated=" & ProjectUsers.IDUser & "                        JOIN                        PROJECT_Items_Recurrence ON PROJECT_Items_Recurrence.IDProjectItem=Items.ID                        Left Join                        Project                        ON PROJECT.ID=Items.IDProject  WHERE	        isnull(Recurrence,0)=1 AND isnull(PROJECT_Items_Recurrence.TaskFinished,0) = 0 AND PROJECT_Items_Recurrence.RecurDate <=  GetDate()                        AND DateDiff(Day,GetDate(), DateAdd(Day,Items.Duration_Days, isnull(PROJECT_Items_Recurrence.RecurDate,PROJECT.DateStart)))  < 0                        GROUP BY Items.ID ) DTBL    ),0)  "
                .CountActive_AfterDeadLine = Val(cmd.ExecuteScalar & "")


                ' A recurring occurrence must already be due, with RecurDate not after now, so it
                ' lands here only when Duration_Days pushes the deadline 3 or more days past
                ' today. An occurrence dated this morning with Duration_Days 5 gives DateDiff 5
                ' and is counted as waiting.
                cmd.CommandText = "SELECT  isnull((SELECT	        Count (ID) FROM (SELECT Items.ID    FROM	            (SELECT * FROM project_items WHERE IDProject !=-1 AND IDUserAssigned<>" & IDUser & ") Items                        JOIN (SELECT IDResourceAllowed FROM PROJECT_Resources_Allow WHERE IDResource=" & ProjectUsers.IDUser & " UNION SELECT " & ProjectUsers.IDUser & ") ALR                        ON ALR.IDResourceAllowed=Items.IDUserAssigned OR Items.IDUserCreated=" & ProjectUsers.IDUser & "                        Left Join   	                    (SELECT ID,  TaskStarted,  TaskFinished, TaskFinishedDate FROM project_items) Predec                        ON Predec.ID = Items.IDPredecessor                        Left Join                        Project                        ON PROJECT.ID=Items.IDProject  WHERE	        ((Predec.TaskFinished=1 AND isnull(Items.TaskFinished,0)=0) OR (Items.IDPredecessor=-1 AND isnull(Items.TaskFinished,0)=0))                        AND DateDiff(Day,GetDate(), DateAdd(Day,Items.Duration_Days, isnull(Predec.TaskFinishedDate,PROJECT.DateStart)))  > 2                        GROUP BY Items.ID ) DTBL   ),0) " & _
                                   " + isnull(( SELECT	        Count (ID) FROM (SELECT Items.ID    FROM	            (SELECT * FROM project_items WHERE IDProject =-1 AND IDUserAssigned<>" & IDUser & ") Items                        JOIN (SELECT IDResourceAllowed FROM PROJECT_Resources_Allow WHERE IDResource=" & ProjectUsers.IDUser & " UNION SELECT " & ProjectUsers.IDUser & ") ALR                        ON ALR.IDResourceAllowed=Items.IDUserAssigned OR Items.IDUserCreated=" & ProjectUsers.IDUser & "                        Left Join                        Project                        ON PROJECT.ID=Items.IDProject  WHERE	        isnull(Items.TaskFinished,0)=0 AND isnull(Recurrence,0)=0                        AND DateDiff(Day,GetDate(), DateAdd(Day,Items.Duration_Days, isnull(Items.PlanedDate_Start, GetDate())))  > 2                        GROUP BY Items.ID ) DTBL   ),0) " & _
                                   " + isnull(( SELECT	        Count (ID) FROM (SELECT Items.ID    FROM	            (SELECT * FROM project_items WHERE IDProject =-1 AND IDUserAssigned<>" & IDUser & ") Items                        JOIN (SELECT IDResourceAllowed FROM PROJECT_Resources_Allow WHERE IDResource=" & ProjectUsers.IDUser & " UNION SELECT " & ProjectUsers.IDUser & ") ALR                        ON ALR.IDResourceAllowed=Items.IDUserAssigned OR Items.IDUserCreated=" & ProjectUsers.IDUser & "                        JOIN                        PROJECT_Items_Recurrence ON PROJECT_Items_Recurrence.IDProjectItem=Items.ID                        Left Join                        Project                        ON PROJECT.ID=Items.IDProject  WHERE	        isnull(Recurrence,0)=1 AND isnull(PROJECT_Items_Recurrence.TaskFinished,0) = 0 AND PROJECT_Items_Recurrence.RecurDate <=  GetDate()                        AND DateDiff(Day,GetDate(), DateAdd(Day,Items.Duration_Days, isnull(PROJECT_Items_Recurrence.RecurDate,PROJECT.DateStart)))  > 2                        GROUP BY Items.ID ) DTBL    ),0)  "
                .CountActive_Waiting = Val(cmd.ExecuteScalar & "")

            Catch ex As Exception
                ' Handles failure the same way as GetUserProjectInfo: the message box is shown,
                ' and the partly filled object is still returned.
                MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
            Finally
                Core.NETCore.Database.Close(cmd)
            End Try

        End With
        Return iRet
    End Function

    ''' <summary>
    ''' Holds the counts and nothing else. Each backing field starts at 0, which is the value a
    ''' count keeps when its query failed or never ran. The setters do no checking, so any Integer
    ''' can be stored.
    ''' </summary>
    Public Class UserProjectInfo

        ''' <summary>
        ''' Holds tasks finished on the server's current calendar day.
        ''' </summary>
        Private iCountFinished_Today As Integer = 0
        Public Property CountFinished_Today() As Integer
            Get
                Return iCountFinished_Today
            End Get
            Set(value As Integer)
                iCountFinished_Today = value
            End Set
        End Property

        ''' <summary>
        ''' Holds tasks finished within the seven days before the query ran, which includes those
        ''' finished today.
        ''' </summary>
        Private iCountFinished_LastWeek As Integer = 0
        Public Property CountFinished_LastWeek() As Integer
            Get
                Return iCountFinished_LastWeek
            End Get
            Set(value As Integer)
                iCountFinished_LastWeek = value
            End Set
        End Property

        ''' <summary>
        ''' Holds tasks finished since the same time of day one calendar month back.
        ''' </summary>
        Private iCountFinished_LastMonth As Integer = 0
        Public Property CountFinished_LastMonth() As Integer
            Get
                Return iCountFinished_LastMonth
            End Get
            Set(value As Integer)
                iCountFinished_LastMonth = value
            End Set
        End Property

        ''' <summary>
        ''' Holds all finished tasks in scope, with no date limit.
        ''' </summary>
        Private iCountFinishedTotal As Integer = 0
        Public Property CountFinishedTotal() As Integer
            Get
                Return iCountFinishedTotal
            End Get
            Set(value As Integer)
                iCountFinishedTotal = value
            End Set
        End Property

        ''' <summary>
        ''' Holds unfinished tasks whose deadline is more than two day boundaries away.
        ''' </summary>
        Private iCountActive_Waiting As Integer = 0
        Public Property CountActive_Waiting() As Integer
            Get
                Return iCountActive_Waiting
            End Get
            Set(value As Integer)
                iCountActive_Waiting = value
            End Set
        End Property

        ''' <summary>
        ''' Holds unfinished tasks whose deadline falls from today up to two days ahead.
        ''' </summary>
        Private iCountActive_Current As Integer = 0
        Public Property CountActive_Current() As Integer
            Get
                Return iCountActive_Current
            End Get
            Set(value As Integer)
                iCountActive_Current = value
            End Set
        End Property

        ''' <summary>
        ''' Holds unfinished tasks whose deadline's calendar day has already passed.
        ''' </summary>
        Private iCountActive_AfterDeadLine As Integer = 0
        Public Property CountActive_AfterDeadLine() As Integer
            Get
                Return iCountActive_AfterDeadLine
            End Get
            Set(value As Integer)
                iCountActive_AfterDeadLine = value
            End Set
        End Property

        ''' <summary>
        ''' Holds all unfinished tasks in scope. Recurring occurrences are counted one by one in
        ''' GetUserProjectInfo but once per task in GetDelegateUsersProjectInfo.
        ''' </summary>
        Private iCountActiveTotal As Integer = 0
        Public Property CountActiveTotal() As Integer
            Get
                Return iCountActiveTotal
            End Get
            Set(value As Integer)
                iCountActiveTotal = value
            End Set
        End Property

        Private iComments_Today As Integer = 0
        Public Property Comments_Today() As Integer
            Get
                Return iComments_Today
            End Get
            Set(value As Integer)
                iComments_Today = value
            End Set
        End Property

        Private iComments_LastWeek As Integer = 0
        Public Property Comments_LastWeek() As Integer
            Get
                Return iComments_LastWeek
            End Get
            Set(value As Integer)
                iComments_LastWeek = value
            End Set
        End Property

        Private iComments_LastMonth As Integer = 0
        Public Property Comments_LastMonth() As Integer
            Get
                Return iComments_LastMonth
            End Get
            Set(value As Integer)
                iComments_LastMonth = value
            End Set
        End Property

    End Class
End Class
