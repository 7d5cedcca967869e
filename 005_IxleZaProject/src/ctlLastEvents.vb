' Shows, in an Infragistics list view, the tasks the current user may see, and lets the user add,
' edit and delete them from toolbar buttons, a double-click or a check box. LoadForm fills the
' grouping and view combos and then calls LoadFormInternal. LoadFormInternal runs one three-part
' SQL query and builds a row, an icon, colours and an optional group for each record. Each row's
' key has the form "ItemID_RecurrenceID", and every edit path splits that key before calling
' EditItem. EditItem then opens the project-item or free-item dialog and reloads the list when the
' dialog returns OK.
Imports System.Data.SqlClient
Imports Core
Imports Infragistics.Win

Partial Public Class ctlLastEvents

    ''' <summary>
    ''' Stays False until the first LoadForm has finished, so ToolValueChanged ignores combo changes
    ''' made while the combos are first being filled.
    ''' </summary>
    Dim iLoaded As Boolean = False

    ''' <summary>
    ''' Fills the combos before loading the rows, because LoadFormInternal reads the selected
    ''' cboGroup item for every row and needs a selection to exist.
    ''' </summary>
    Public Sub LoadForm()

        LoadGroups()
        LoadFormInternal()

        iLoaded = True

    End Sub

    ''' <summary>
    ''' Rebuilds all rows and groups from the database, so every refresh path ends up here. The
    ''' BeginUpdate call is paired with the EndUpdate in Finally, which runs even when the query
    ''' fails.
    ''' </summary>
    Private Sub LoadFormInternal()

        lstTasks.Items.Clear()
        lstTasks.Groups.Clear()

        lstTasks.ViewSettingsDetails.AutoFitColumns = UltraWinListView.AutoFitColumns.ResizeAllColumns
        lstTasks.ViewSettingsDetails.CheckBoxStyle = UltraWinListView.CheckBoxStyle.None

        lstTasks.BeginUpdate()
        Dim cmd As New SqlCommand
        Dim dr As SqlDataReader
        ' The UNION has three parts, each with an IDTyp value: 1 is a project item whose
        ' predecessor is finished or which has no predecessor (IDPredecessor = -1). 2 is a free
        ' item (IDProject = -1) without recurrence. 3 is one row per past occurrence of a
        ' recurring free item. Every part keeps only items assigned to the user, assigned to a
        ' resource the user may see, or created by the user. UNION also drops duplicate rows.
        Try

            ' 3 typy: v projektu, mimo projekt, opakující se mimo projekt


            cmd.CommandText = _
"SELECT	        convert(nvarchar(15),Items.ID)  + '_-1' as ID , " & _
"                       1 as IDTyp , " & _
"                       PROJECT.Name as ProjectName, " & _
"                      Items.Priority, " & _
"                       Items.TaskName, " & _
"                       Items.TaskGroup, " & _
"                       Items.TaskStarted, " & _
"                       Items.TaskStartedDate, " & _
"                       Items.TaskFinished, " & _
"                       Items.TaskFinishedDate, " & _
"                       DateAdd(Day,Items.Duration_Days, isnull(Predec.TaskFinishedDate,PROJECT.DateStart)) as MaxDate, " & _
"                       DateDiff(Day,GetDate(), DateAdd(Day,Items.Duration_Days, isnull(Predec.TaskFinishedDate,PROJECT.DateStart))) as DaysToFinishTerm, " & _
"                       Items.Resources " & _
" FROM	            (SELECT * FROM project_items WHERE IDProject !=-1) Items " & _
"                       JOIN (SELECT IDResourceAllowed FROM PROJECT_Resources_Allow WHERE IDResource=@IDUser UNION SELECT @IDUser) ALR " & _
"                       ON ALR.IDResourceAllowed=Items.IDUserAssigned OR Items.IDUserCreated=@IDUser " & _
"                       Left Join   " & _
"	                    (SELECT ID,  TaskStarted,  TaskFinished, TaskFinishedDate FROM project_items) Predec " & _
"                       ON Predec.ID = Items.IDPredecessor " & _
"                       Left Join " & _
"                       Project " & _
"                       ON PROJECT.ID=Items.IDProject " & _
" WHERE	        (Predec.TaskFinished=1 ) OR (Items.IDPredecessor=-1)" & _
" UNION " & _
"SELECT	        convert(nvarchar(15),Items.ID)  + '_-1' as ID," & _
"                       2 as IDTyp , " & _
"                       isnull(PROJECT.Name, Items.PartnerName) as ProjectName, " & _
"                      Items.Priority, " & _
"                       Items.TaskName, " & _
"                       Items.TaskGroup, " & _
"                       Items.TaskStarted, " & _
"                       Items.TaskStartedDate, " & _
"                       Items.TaskFinished, " & _
"                       Items.TaskFinishedDate, " & _
"                       DateAdd(Day,Items.Duration_Days, isnull(Items.PlanedDate_Start, GetDate())) as MaxDate, " & _
"                       DateDiff(Day,GetDate(), DateAdd(Day,Items.Duration_Days, isnull(Items.PlanedDate_Start, GetDate()))) as DaysToFinishTerm, " & _
"                       Items.Resources " & _
" FROM	            (SELECT * FROM project_items WHERE IDProject =-1) Items " & _
"                       JOIN (SELECT IDResourceAllowed FROM PROJECT_Resources_Allow WHERE IDResource=@IDUser UNION SELECT @IDUser) ALR " & _
"                       ON ALR.IDResourceAllowed=Items.IDUserAssigned OR Items.IDUserCreated=@IDUser " & _
"                       Left Join " & _
"                       Project " & _
"                       ON PROJECT.ID=Items.IDProject " & _
" WHERE	        isnull(Recurrence,0)=0 " & _
" UNION " & _
"SELECT	        (convert(nvarchar(15),Items.ID)  +  '_' + convert(nvarchar(15), PROJECT_Items_Recurrence.ID)) as ID ," & _
"                       3 as IDTyp , " & _
"                       isnull(PROJECT.Name, Items.PartnerName)," & _
"                       Items.Priority, " & _
"                       Items.TaskName, " & _
"                       Items.TaskGroup, " & _
"                       Items.TaskStarted, " & _
"                       Items.TaskStartedDate, " & _
"                       Items.TaskFinished, " & _
"                       Items.TaskFinishedDate, " & _
"                       DateAdd(Day,Items.Duration_Days, isnull(PROJECT_Items_Recurrence.RecurDate, GetDate())) as MaxDate, " & _
"                       DateDiff(Day,GetDate(), DateAdd(Day,Items.Duration_Days, isnull(PROJECT_Items_Recurrence.RecurDate,PROJECT.DateStart))) as DaysToFinishTerm, " & _
"                       Items.Resources " & _
" FROM	            (SELECT * FROM project_items WHERE IDProject =-1) Items " & _
"                       JOIN (SELECT IDResourceAllowed FROM PROJECT_Resources_Allow WHERE IDResource=@IDUser UNION SELECT @IDUser) ALR " & _
"                       ON ALR.IDResourceAllowed=Items.IDUserAssigned OR Items.IDUserCreated=@IDUser " & _
"                       JOIN " & _
"                       PROJECT_Items_Recurrence ON PROJECT_Items_Recurrence.IDProjectItem=Items.ID " & _
"                       Left Join " & _
"                       Project " & _
"                       ON PROJECT.ID=Items.IDProject " & _
" WHERE	        isnull(Recurrence,0)=1  AND PROJECT_Items_Recurrence.RecurDate <=  GetDate() "
            ' The one @IDUser parameter feeds every occurrence in all three parts of the query.
            cmd.Parameters.AddWithValue("@IDUser", ProjectUsers.IDUser)

            cmd.Connection = NETCore.Database.Connection
            dr = cmd.ExecuteReader()
            Do While dr.Read()
                ' The key is "ID_-1" for types 1 and 2 and "ID_RecurrenceID" for type 3. For
                ' example, item 42 on recurrence 7 gets the key "42_7", which keeps repeated
                ' occurrences of one item apart.
                Dim lstItem As New UltraWinListView.UltraListViewItem(dr("ID"))
                lstItem.Value = dr("TaskName")
                ' Appending "" before Val turns a DBNull into an empty string, which Val reads as
                ' 0, so no branch sets an icon for a null type.
                If Val(dr("IDTyp") & "") = 1 Then
                    lstItem.Appearance.Image = My.Resources.Resources.Task_Report
                ElseIf Val(dr("IDTyp") & "") = 2 Then
                    lstItem.Appearance.Image = My.Resources.Resources.Database_16
                ElseIf Val(dr("IDTyp") & "") = 3 Then
                    lstItem.Appearance.Image = My.Resources.Resources.ChronoSync_16
                End If

                lstTasks.Items.Add(lstItem)

                ' Val stops at the underscore, so the key "42_7" shows 42 here.
                lstItem.SubItems("ID").Value = Val(dr("ID") & "")
                lstItem.SubItems("TaskGroup").Value = dr("TaskGroup") & ""

                ' Priority is stored as 0 to 4 and shown as 1 to 5, while GetPriorityColor
                ' receives the stored value.
                lstItem.SubItems("Priority").Value = Val(dr("Priority") & "") + 1
                lstItem.SubItems("Priority").Appearance.ForeColor = GetPriorityColor(Val(dr("Priority") & ""))

                lstItem.SubItems("ProjectName").Value = dr("ProjectName") & ""
                lstItem.SubItems("TaskStartedDate").Value = dr("TaskStartedDate")
                lstItem.SubItems("TaskFinishedDate").Value = dr("TaskFinishedDate")
                lstItem.SubItems("MaxDate").Value = dr("MaxDate")

                lstItem.SubItems("DaysToFinishTerm").Value = dr("DaysToFinishTerm") & ""
                ' A missing or blank resource list shows the placeholder text instead of an empty
                ' cell.
                lstItem.SubItems("Resources").Value = IIf(Trim((dr("Resources") & "")).Length = 0, "<nepřiřazeno>", dr("Resources") & "")

                lstItem.SubItems("DaysToFinishTerm").Appearance.TextHAlign = HAlign.Center
                lstItem.SubItems("MaxDate").Appearance.TextHAlign = HAlign.Right

                ' DaysToFinishTerm is the number of days from today to MaxDate. For example, 1
                ' turns both cells orange, -3 turns them crimson, and 5 keeps the default colour.
                ' A null value reads as 0, so it shows orange.
                If Val(dr("DaysToFinishTerm") & "") <= 2 And Val(dr("DaysToFinishTerm") & "") >= 0 Then
                    lstItem.SubItems("MaxDate").Appearance.ForeColor = Color.Orange
                    lstItem.SubItems("DaysToFinishTerm").Appearance.ForeColor = Color.Orange
                ElseIf Val(dr("DaysToFinishTerm") & "") < 0 Then
                    lstItem.SubItems("MaxDate").Appearance.ForeColor = Color.Crimson
                    lstItem.SubItems("DaysToFinishTerm").Appearance.ForeColor = Color.Crimson
                End If


                Dim cmdParamValue As String = ""

                ' The grouping choice is read again for every row and maps the combo's value to
                ' the result column whose text names the group.
                Select Case CType(ultraToolbarsManager1.Tools("cboGroup"), UltraWinToolbars.ComboBoxTool).SelectedItem.DataValue

                    Case "-1"   'Neseskupovat
                        cmdParamValue = "-1"

                    Case "user"     'Přiděleno
                        cmdParamValue = "Resources"

                    Case "project"  'Projekt
                        cmdParamValue = "ProjectName"

                    Case "group"    'Skupina
                        cmdParamValue = "TaskGroup"


                End Select


                ' Groups are created the first time their text appears and are looked up by that
                ' text afterwards. A blank value goes into a shared fallback group, so a row is
                ' never left outside a group while grouping is on.
                If cmdParamValue <> "-1" Then   'Neseskupovat

                    Dim GroupText As String = Trim(dr(cmdParamValue) & "")
                    If GroupText.Length = 0 Then
                        GroupText = "Ostatní"
                    End If

                    If lstTasks.Groups.Exists(GroupText) = False Then
                        lstTasks.Groups.Add(GroupText, GroupText)
                    End If
                    lstItem.Group = lstTasks.Groups(GroupText)
                End If
            Loop
            ' Runs after the rows are rebuilt, so Edit and Delete reflect the selection as it is
            ' after the reload.
            SetButtonLayout()


        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            NETCore.Database.Close(dr, cmd)
            lstTasks.EndUpdate()
        End Try
    End Sub

    ''' <summary>
    ''' Takes the stored priority (0 to 4), not the displayed one. Any other value falls back to
    ''' black.
    ''' </summary>
    Private Function GetPriorityColor(ByVal P As Integer) As Color

        Select Case P
            Case 0 'velmi nizka
                Return Color.DimGray
            Case 1 'nizka
                Return Color.SteelBlue
            Case 2 'normalni
                Return Color.Black
            Case 3 'vysoka
                Return Color.Gold
            Case 4 'velmi vysoka
                Return Color.Crimson
            Case Else
                Return Color.Black
        End Select

    End Function

    ''' <summary>
    ''' Refresh and CurrentOnly reload only the rows. AktualizovatCelkove also refills the combos,
    ''' which resets grouping and view to their first entries.
    ''' </summary>
    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick

        Select Case e.Tool.Key

            Case "Edit"

                ' Edit works on a single selected row only. The text after the underscore becomes
                ' the recurrence ID, which is -1 for types 1 and 2.
                If lstTasks.SelectedItems.Count = 1 Then
                    Dim ID As Integer = Val(Split(lstTasks.SelectedItems(0).Key, "_")(0) & "")
                    Dim IDRecurrenceItem As Integer = Val(Split(lstTasks.SelectedItems(0).Key, "_")(1) & "")

                    EditItem(ID, IDRecurrenceItem)
                End If

            Case "Refresh"
                LoadFormInternal()


            Case "AktualizovatCelkove"
                LoadForm()

            Case "Add"
                ' A new free item gets a freshly generated ID and no recurrence (-1), and the list
                ' is reloaded only if the dialog returns OK.
                Dim AddOrder As New addFreeItem(NETCore.Database.NewID("PROJECT_Items"), -1, True)
                If AddOrder.ShowDialog = DialogResult.OK Then
                    LoadFormInternal()
                End If
            Case "Delete"


                If MsgBox("Opravdu odstranit?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub

                ' Val reads only the digits before the underscore, so for a recurring occurrence
                ' the whole item ID is passed, not the recurrence.
                If ProjectCore.ProjectTasks.Delete(Val(lstTasks.SelectedItems(0).Key)) = True Then
                    LoadFormInternal()
                End If

            Case "CurrentOnly"
                LoadFormInternal()
        End Select


    End Sub

    ''' <summary>
    ''' Each combo is cleared before it is filled, so calling this again does not add duplicate
    ''' entries. Setting SelectedIndex to 0 selects no grouping and the first view.
    ''' </summary>
    Private Sub LoadGroups()

        With CType(ultraToolbarsManager1.Tools.Item("cboGroup"), UltraWinToolbars.ComboBoxTool)
            .ValueList.ValueListItems.Clear()
            .ValueList.ValueListItems.Add("-1", "<neseskupovat>")
            .ValueList.ValueListItems.Add("user", "Přiděleno")
            .ValueList.ValueListItems.Add("project", "Projekt")
            .ValueList.ValueListItems.Add("group", "Skupina")
            .SelectedIndex = 0
        End With

        With CType(ultraToolbarsManager1.Tools.Item("cboView"), UltraWinToolbars.ComboBoxTool)
            .ValueList.ValueListItems.Clear()
            .ValueList.ValueListItems.Add("0", "Aktivní")
            .ValueList.ValueListItems.Add("1", "Aktuální")
            .ValueList.ValueListItems.Add("2", "Dokončené")
            .SelectedIndex = 0

        End With

    End Sub


    ''' <summary>
    ''' A double-click takes the same key-splitting path as the Edit button.
    ''' </summary>
    Private Sub lstTasks_ItemDoubleClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinListView.ItemDoubleClickEventArgs) Handles lstTasks.ItemDoubleClick

        Dim ID As Integer = Val(Split(e.Item.Key, "_")(0) & "")
        Dim IDRecurrenceItem As Integer = Val(Split(e.Item.Key, "_")(1) & "")

        EditItem(ID, IDRecurrenceItem)


    End Sub

    ''' <summary>
    ''' The item's project decides which dialog opens: a project ID above zero opens the
    ''' project-item editor, and any other value opens the free-item editor with the recurrence ID.
    ''' The result is True only when the dialog returns OK, and in that case the list has already
    ''' been reloaded.
    ''' </summary>
    Private Function EditItem(ByVal ID As Integer, ByVal IDRecurrenceItem As Integer) As Boolean

        Dim IDProject As Integer = ProjectCore.GetItemIDProject(ID)
        If IDProject > 0 Then

            Dim AddOrder As New AddProjectItem(ID, IDProject, False)
            If AddOrder.ShowDialog = DialogResult.OK Then
                LoadFormInternal()
                Return True
            Else
                Return False
            End If
        Else

            Dim AddOrder As New addFreeItem(ID, IDRecurrenceItem, False)
            If AddOrder.ShowDialog = DialogResult.OK Then
                LoadFormInternal()
                Return True
            Else
                Return False
            End If
        End If


    End Function
    ''' <summary>
    ''' Checking a row opens its editor, and if the user cancels the dialog the check is cancelled
    ''' too. Unchecking goes through without a dialog.
    ''' </summary>
    Private Sub lstTasks_ItemCheckStateChanging(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinListView.ItemCheckStateChangingEventArgs) Handles lstTasks.ItemCheckStateChanging

        If e.NewValue = CheckState.Checked Then
            Dim ID As Integer = Val(Split(e.Item.Key, "_")(0) & "")
            Dim IDRecurrenceItem As Integer = Val(Split(e.Item.Key, "_")(1) & "")
            If EditItem(ID, IDRecurrenceItem) = False Then
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Edit and Delete are enabled only when exactly one row is selected, which matches the
    ''' single-row handling in ToolClick.
    ''' </summary>
    Private Sub SetButtonLayout()
        If lstTasks.SelectedItems.Count = 1 Then
            ultraToolbarsManager1.Tools.Item("Edit").SharedProps.Enabled = True
            ultraToolbarsManager1.Tools.Item("Delete").SharedProps.Enabled = True
        Else
            ultraToolbarsManager1.Tools.Item("Edit").SharedProps.Enabled = False
            ultraToolbarsManager1.Tools.Item("Delete").SharedProps.Enabled = False
        End If
    End Sub
    Private Sub lstTasks_ItemSelectionChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinListView.ItemSelectionChangedEventArgs) Handles lstTasks.ItemSelectionChanged
        SetButtonLayout()
    End Sub

    ''' <summary>
    ''' Runs both while the selection is changing and after it has changed, so the buttons are
    ''' recomputed at each stage.
    ''' </summary>
    Private Sub lstTasks_ItemSelectionChanging(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinListView.ItemSelectionChangingEventArgs) Handles lstTasks.ItemSelectionChanging
        SetButtonLayout()
    End Sub

    ''' <summary>
    ''' Every handled combo change reloads the rows, but only after the first full load.
    ''' </summary>
    Private Sub UltraToolbarsManager1_ToolValueChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolEventArgs) Handles UltraToolbarsManager1.ToolValueChanged

        If Not iLoaded Then Exit Sub

        Select Case e.Tool.Key

            Case "cboUser" 'Vybirana sledovana osoba
                LoadFormInternal()

            Case "cboGroup" 'Vybirana seskupovaci podminka
                LoadFormInternal()
            Case "cboView" 'Zobrazovane ukoly dokoncene/aktualni/aktivni
                LoadFormInternal()

        End Select
    End Sub

    ''' <summary>
    ''' A priority change calls the full LoadForm, so the grouping and view combos go back to their
    ''' first entries.
    ''' </summary>
    Private Sub tbPriority_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbPriority.ValueChanged
        LoadForm()

    End Sub
End Class
