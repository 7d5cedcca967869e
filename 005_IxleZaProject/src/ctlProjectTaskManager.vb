' Shows project tasks, free tasks and due occurrences of recurring tasks in one grid, read from
' the database with a single UNION query, and lets the user refresh, export and edit them.
' LoadForm fills the grid and then reselects the row that was selected before, matched by its
' composite ID. The toolbar's Refresh tool and a confirmed edit dialog both call LoadForm again.
' Each row ID has the form "itemID_recurrenceID", with -1 as the second part for non-recurring
' rows, and the edit and selection handlers split it back into those two numbers. A selection
' change toggles the Edit tool and loads the comment panel for the chosen item.
Imports Core.Enums
Imports Core.NETCore.Database
Imports Core.NETCore.Exporting
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Grid events (InitializeLayout, OnEdit, OnSelectionChange) and the toolbar click are wired with
''' Handles, so the designer's UltraGrid1, UltraToolbarsManager1, chkViewAllRecurrence and
''' CtlTasksComment1 must keep these names.
''' </summary>
Public Class ctlProjectTaskManager

#Region "Load"

    ''' <summary>
    ''' Rebuilds the grid from the database. It can be called repeatedly, and each call replaces the
    ''' grid's DataSource with a new DataSet.
    ''' </summary>
    Public Sub LoadForm()
        Dim dta As SqlDataAdapter
        Dim dst As New DataSet

        Try
            Dim ActiveCompany As String
            ActiveCompany = ""

            ' Saves the composite ID of the one selected data row before rebinding, so the loop
            ' after Fill can reselect it. Group-by rows are skipped because they carry no ID cell,
            ' and with zero or several selected rows nothing is restored.
            If UltraGrid1.Selected.Rows.Count = 1 AndAlso UltraGrid1.Selected.Rows(0).IsDataRow Then
                ActiveCompany = UltraGrid1.Selected.Rows(0).Cells("ID").Value
            End If
            dta = New SqlDataAdapter("SELECT" & vbNewLine &
                                        "	        convert(nvarchar(15),Items.ID)  + '_-1' as ID ," & vbNewLine &
                                        "                       1 as IDTyp ," & vbNewLine &
                                        "                       'Projektový' as  Typ ," & vbNewLine &
                                        "                       isnull(PROJECT.Name, Items.PartnerName) as ProjectName," & vbNewLine &
                                        "                      Items.TaskName, " & vbNewLine &
                                        "                       Items.TaskGroup, " & vbNewLine &
                                        "                       isnull(Predec.TaskFinishedDate,PROJECT.DateStart)  as ProjectBeginDate ," & vbNewLine &
                                        "                       CASE WHEN isnull(Items.TaskStarted,0) = 1 THEN 'ANO' ELSE 'NE' END as Zahajeno," & vbNewLine &
                                        "                       Items.TaskStartedDate as ZahajenoDatum," & vbNewLine &
                                        "                       CASE WHEN isnull(Items.TaskFinished,0) = 1 THEN 'ANO' ELSE 'NE' END as Dokonceno," & vbNewLine &
                                        "                       Items.TaskFinishedDate as DokoncenoDatum ," & vbNewLine &
                                        "                       CASE" & vbNewLine &
                                        "                               WHEN day(Items.TaskFinishedDate) = Day(GetDate())  AND month(Items.TaskFinishedDate) = month(GetDate())  AND year(Items.TaskFinishedDate) = year(GetDate())  THEN 'Dnes'" & vbNewLine &
                                        "                               WHEN Items.TaskFinishedDate >= DateAdd(Day, -7 ,GetDate())  AND Items.TaskFinishedDate < DateAdd(Hour, Datepart(hour,GETDATE()) * -1 ,GetDate()) THEN 'Poslední týden'" & vbNewLine &
                                        "                               WHEN Items.TaskFinishedDate >= DateAdd(Month, -1 ,GetDate())   AND Items.TaskFinishedDate <  DateAdd(Day, -7 ,GetDate()) THEN 'Poslední měsíc'" & vbNewLine &
                                        "                               ELSE 'Více než měsíc'" & vbNewLine &
                                        "                       END as DokoncenoInfo ," & vbNewLine &
                                        "                       DateAdd(Day,Items.Duration_Days, isnull(Predec.TaskFinishedDate,PROJECT.DateStart)) as MaxDate," & vbNewLine &
                                        "                       DateDiff(Day,GetDate(), DateAdd(Day,Items.Duration_Days, isnull(Predec.TaskFinishedDate,PROJECT.DateStart))) as DaysToFinishTerm," & vbNewLine &
                                        "                       Items.Resources " & vbNewLine &
                                        " FROM" & vbNewLine &
                                        "	            (SELECT * FROM project_items WHERE IDProject !=-1) Items" & vbNewLine &
                                        "                       Left Join  " & vbNewLine &
                                        "	                    (SELECT ID,  TaskStarted,  TaskFinished, TaskFinishedDate FROM project_items) Predec" & vbNewLine &
                                        "                       ON Predec.ID = Items.IDPredecessor" & vbNewLine &
                                        "                       Left Join" & vbNewLine &
                                        "                       Project" & vbNewLine &
                                        "                       ON PROJECT.ID=Items.IDProject" & vbNewLine &
                                        " WHERE " & vbNewLine &
                                        "	        isnull(Recurrence,0)=0 " & vbNewLine &
                                        " UNION" & vbNewLine &
                                        "SELECT" & vbNewLine &
                                        "	        convert(nvarchar(15),Items.ID)  + '_-1' as ID," & vbNewLine &
                                        "                       2 as IDTyp ," & vbNewLine &
                                        "                       'Ostatní' as  Typ ," & vbNewLine &
                                        "                       isnull(PROJECT.Name, Items.PartnerName) as ProjectName," & vbNewLine &
                                        "                      Items.TaskName, " & vbNewLine &
                                        "                       Items.TaskGroup, " & vbNewLine &
                                        "                       PROJECT.DateStart  as ProjectBeginDate ," & vbNewLine &
                                        "                       CASE WHEN isnull(Items.TaskStarted,0) = 1 THEN 'ANO' ELSE 'NE' END as Zahajeno," & vbNewLine &
                                        "                       Items.TaskStartedDate as ZahajenoDatum," & vbNewLine &
                                        "                       CASE WHEN isnull(Items.TaskFinished,0) = 1 THEN 'ANO' ELSE 'NE' END as Dokonceno," & vbNewLine &
                                        "                       Items.TaskFinishedDate as DokoncenoDatum ," & vbNewLine &
                                        "                       CASE" & vbNewLine &
                                        "                               WHEN day(Items.TaskFinishedDate) = Day(GetDate())  AND month(Items.TaskFinishedDate) = month(GetDate())  AND year(Items.TaskFinishedDate) = year(GetDate())  THEN 'Dnes'" & vbNewLine &
                                        "                               WHEN Items.TaskFinishedDate >= DateAdd(Day, -7 ,GetDate())  AND Items.TaskFinishedDate < DateAdd(Hour, Datepart(hour,GETDATE()) * -1 ,GetDate()) THEN 'Poslední týden'" & vbNewLine &
                                        "                               WHEN Items.TaskFinishedDate >= DateAdd(Month, -1 ,GetDate())   AND Items.TaskFinishedDate <  DateAdd(Day, -7 ,GetDate()) THEN 'Poslední měsíc'" & vbNewLine &
                                        "                               ELSE 'Více než měsíc'" & vbNewLine &
                                        "                       END as DokoncenoInfo ," & vbNewLine &
                                        "                       DateAdd(Day,Items.Duration_Days, isnull(Items.PlanedDate_Start, GetDate())) as MaxDate," & vbNewLine &
                                        "                       DateDiff(Day,GetDate(), DateAdd(Day,Items.Duration_Days, isnull(Items.PlanedDate_Start, GetDate()))) as DaysToFinishTerm," & vbNewLine &
                                        "                       Items.Resources " & vbNewLine &
                                        " FROM" & vbNewLine &
                                        "	            (SELECT * FROM project_items WHERE IDProject =-1) Items" & vbNewLine &
                                        "                       Left Join" & vbNewLine &
                                        "                       Project" & vbNewLine &
                                        "                       ON PROJECT.ID=Items.IDProject" & vbNewLine &
                                        " WHERE " & vbNewLine &
                                        "	        isnull(Recurrence,0)=0" & vbNewLine &
                                        " UNION" & vbNewLine &
                                        "SELECT" & vbNewLine &
                                        "	        (convert(nvarchar(15),Items.ID)  +  '_' + convert(nvarchar(15), PROJECT_Items_Recurrence.ID)) as ID ," & vbNewLine &
                                        "                       3 as IDTyp ," & vbNewLine &
                                        "                       'Opakovaný' as  Typ ," & vbNewLine &
                                        "                       isnull(PROJECT.Name, Items.PartnerName) as ProjectName," & vbNewLine &
                                        "                      Items.TaskName, " & vbNewLine &
                                        "                       Items.TaskGroup, " & vbNewLine &
                                        "                       PROJECT.DateStart  as ProjectBeginDate ," & vbNewLine &
                                        "                       CASE WHEN isnull(Items.TaskStarted,0) = 1 THEN 'ANO' ELSE 'NE' END as Zahajeno," & vbNewLine &
                                        "                       Items.TaskStartedDate as ZahajenoDatum," & vbNewLine &
                                        "                       CASE WHEN isnull(Items.TaskFinished,0) = 1 THEN 'ANO' ELSE 'NE' END as Dokonceno," & vbNewLine &
                                        "                       Items.TaskFinishedDate as DokoncenoDatum ," & vbNewLine &
                                        "                       CASE" & vbNewLine &
                                        "                               WHEN day(Items.TaskFinishedDate) = Day(GetDate())  AND month(Items.TaskFinishedDate) = month(GetDate())  AND year(Items.TaskFinishedDate) = year(GetDate())  THEN 'Dnes'" & vbNewLine &
                                        "                               WHEN Items.TaskFinishedDate >= DateAdd(Day, -7 ,GetDate())  AND Items.TaskFinishedDate < DateAdd(Hour, Datepart(hour,GETDATE()) * -1 ,GetDate()) THEN 'Poslední týden'" & vbNewLine &
                                        "                               WHEN Items.TaskFinishedDate >= DateAdd(Month, -1 ,GetDate())   AND Items.TaskFinishedDate <  DateAdd(Day, -7 ,GetDate()) THEN 'Poslední měsíc'" & vbNewLine &
                                        "                               ELSE 'Více než měsíc'" & vbNewLine &
                                        "                       END as DokoncenoInfo ," & vbNewLine &
                                        "                       DateAdd(Day,Items.Duration_Days, isnull(PROJECT_Items_Recurrence.RecurDate, GetDate())) as MaxDate," & vbNewLine &
                                        "                       DateDiff(Day,GetDate(), DateAdd(Day,Items.Duration_Days, isnull(PROJECT_Items_Recurrence.RecurDate,PROJECT.DateStart))) as DaysToFinishTerm," & vbNewLine &
                                        "                       Items.Resources " & vbNewLine &
                                        " FROM" & vbNewLine &
                                        "	            (SELECT * FROM project_items WHERE isnull(IDProject,-1) =-1) Items" & vbNewLine &
                                        "                       JOIN" & vbNewLine &
                                        "                       PROJECT_Items_Recurrence ON PROJECT_Items_Recurrence.IDProjectItem=Items.ID" & vbNewLine &
                                        "                       Left Join" & vbNewLine &
                                        "                       Project" & vbNewLine &
                                        "                       ON PROJECT.ID=Items.IDProject" & vbNewLine &
                                        " WHERE " & vbNewLine &
                                        "	        isnull(Recurrence,0)=1 " & vbNewLine &
                                        " AND PROJECT_Items_Recurrence.RecurDate <=  GetDate() " & vbNewLine,
                                        Core.NETCore.Database.Connection)

            ' The whole UNION is wrapped as a derived table so that one outer WHERE can remove
            ' every recurrence row (IDTyp 3) when the checkbox is off. Filtering inside a single
            ' branch would not do this for the combined result.
            If Me.chkViewAllRecurrence.Checked = False Then
                dta.SelectCommand.CommandText = "select * from (" & dta.SelectCommand.CommandText & ") DTBL WHERE IDTyp !=3 "
            End If
            dta.Fill(dst)
            ' Binding the whole DataSet makes its first table band 0, whose first column is ID.
            ' InitializeLayout hides that column.
            UltraGrid1.DataSource = dst


            ' GetAllNonGroupByRows reaches data rows nested inside Outlook group-by groups as
            ' well. If the saved ID no longer exists after the reload, no row is selected.
            For Each row As UltraGridRow In UltraGrid1.Rows.GetAllNonGroupByRows()
                If row.Cells("ID").Value = ActiveCompany Then
                    row.Selected = True
                    row.Activate()
                End If
            Next

        Catch ex As Exception
            ' Shows the full exception text, including the stack trace, rather than only the
            ' message.
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            ' Runs whether or not the query and Fill succeeded.
            Core.NETCore.Database.Close(dta)
        End Try
    End Sub
#End Region

#Region "Toolbar"

    ''' <summary>
    ''' Dispatches on the tool's Key string, so these keys must match the keys defined on the
    ''' toolbar.
    ''' </summary>
    Private Sub UltraToolbarsManager1_ToolClick(sender As Object, e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Try
            Dim Tool As String = e.Tool.Key
            Select Case Tool
                Case "Add"
                Case "Edit"
                Case "Delete"
                Case "Refresh"
                    ' Reloads with the current checkbox state and keeps the current selection.
                    LoadForm()
                Case "Export"
                    DataExporter.ExportGrid(UltraGrid1, "", ExportVyber.Vse)
            End Select

        Catch ex As Exception
            ' Prefixes the error with the signature of the running method, taken through
            ' reflection.
            MsgBox("Chyba v: " & System.Reflection.MethodBase.GetCurrentMethod.ToString & vbNewLine & ex.Message.ToString)
        End Try

    End Sub

#End Region

#Region "Grid"

    ''' <summary>
    ''' Enables Edit for exactly one selected row of any kind, so a single selected group-by row
    ''' also enables it.
    ''' </summary>
    Sub SetButtonLayout()
        If UltraGrid1.Selected.Rows.Count = 1 Then
            UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = True
        Else
            UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' CellClickAction RowSelect makes a click select the whole row, which the selection and edit
    ''' handlers read through Selected.Rows.
    ''' </summary>
    Private Sub UltraGrid1_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid1.InitializeLayout
        e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        e.Layout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        ' Only this last AutoFitStyle assignment remains in effect, so columns keep their own
        ' widths.
        e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.None
        With e.Layout.Bands(0)
            ' Hides the composite ID column. It stays in the row, so handlers can still read
            ' Cells("ID").
            .Columns(0).Hidden = True
        End With
    End Sub

    ''' <summary>
    ''' Expects exactly one selected row with an ID of the form "itemID_recurrenceID". For example,
    ''' "42_-1" gives item 42 and recurrence -1, and "42_7" gives item 42 and recurrence 7.
    ''' </summary>
    Private Sub UltraGrid1_OnEdit() Handles UltraGrid1.OnEdit
        Dim IDProjectItem As Integer
        Dim IDRecurrenceItem As Integer

        ' Val turns the string parts into numbers. Element 0 is the project item ID and element 1
        ' is the recurrence ID.
        IDProjectItem = Val(Split(UltraGrid1.Selected.Rows(0).Cells("ID").Value, "_")(0))
        IDRecurrenceItem = Val(Split(UltraGrid1.Selected.Rows(0).Cells("ID").Value, "_")(1))
        EditItem(IDProjectItem, IDRecurrenceItem)
    End Sub

    ''' <summary>
    ''' Picks the dialog from the item's project ID. A value above 0 opens AddProjectItem with the
    ''' item and project, and any other value opens addFreeItem with the item and recurrence ID.
    ''' Only an OK result reloads the grid and returns True. Any other result returns False.
    ''' </summary>
    Private Function EditItem(ID As Integer, IDRecurrenceItem As Integer) As Boolean
        Dim IDProject As Integer
        IDProject = ProjectCore.GetItemIDProject(ID)

        If IDProject > 0 Then 'je to projektový úkol
            Dim objFormTemplateTask As New AddProjectItem(ID, IDProject, False)
            If objFormTemplateTask.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Reloading after OK shows the saved changes, and LoadForm reselects the edited
                ' row by its ID.
                LoadForm()
                Return True
            End If
        Else
            Dim objFormTemplateTask As New addFreeItem(ID, IDRecurrenceItem, False)
            If objFormTemplateTask.ShowDialog = Windows.Forms.DialogResult.OK Then
                LoadForm()
                Return True
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' Refreshes the Edit tool first so its state matches the new selection even when no comments
    ''' are loaded.
    ''' </summary>
    Private Sub UltraGrid1_OnSelectionChange() Handles UltraGrid1.OnSelectionChange
        SetButtonLayout()
        If UltraGrid1.Selected.Rows.Count = 1 Then
            ' Group-by rows have no ID cell, so only a data row is parsed.
            If UltraGrid1.Selected.Rows(0).IsDataRow = True Then
                Dim IDProjectItem As Integer
                Dim IDRecurrenceItem As Integer

                IDProjectItem = Val(Split(UltraGrid1.Selected.Rows(0).Cells("ID").Value, "_")(0))
                IDRecurrenceItem = Val(Split(UltraGrid1.Selected.Rows(0).Cells("ID").Value, "_")(1))
                ' Passes the comment panel the item's project ID, looked up again from the item
                ' ID, together with the item ID itself.
                CtlTasksComment1.LoadForm(ProjectCore.GetItemIDProject(IDProjectItem), IDProjectItem)
            End If
        End If
    End Sub
#End Region

End Class
