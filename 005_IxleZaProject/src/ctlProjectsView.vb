' Shows every project, grouped under its project template, in a hierarchical Infragistics grid
' with one narrow column per template task showing whether that task is finished. LoadForm reads
' the templates, then for each template that projects use it builds a pivot query with one joined
' subquery per task. It fills a child table and relates it to the template table, so templates
' become parent rows and projects their child rows. The grid events then hide the numeric
' TaskItemValue_ columns and mark the matching TaskItem_ display cells with an image, while
' LoadColumnNames labels and colors those columns from the template items. Double-clicking a task
' cell opens its project item in a dialog and reloads everything on OK.
Imports Infragistics.Win.UltraWinTree
Imports Core.NETCore
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

Public Class ctlProjectsView

    ''' <summary>
    ''' Carries one template task's display data from GetTemplateItemInfo to LoadColumnNames: the
    ''' name becomes the column caption and tooltip, the group becomes the grid column group, and
    ''' the group's color becomes the cell background.
    ''' </summary>
    Public Structure TemplateItemTaskInfo
        Dim ID As Integer
        Dim Name As String
        Dim Group As String
        Dim GroupColor As Color
    End Structure

    ''' <summary>
    ''' Rebuilds the whole DataSet on each call and rebinds the grid, so it serves both the first
    ''' load and every refresh. Any failure in a query or relation is shown in a message box, and
    ''' the grid then keeps its previous data source because the assignment below is never reached.
    ''' </summary>
    Public Sub LoadForm()
        Dim grouplist As Object

        Dim DatSource As New DataSet
        Try


            Dim ClsCmnd As SqlClient.SqlCommand
            Dim ProjectGroupDA As New SqlClient.SqlDataAdapter("SELECT ID as IDProjectGroup,  " & _
                                                                   "Name  as ProjectGroupName,  " & _
                                                                   "Description as ProjectGroupDesc" & _
                                                                   " FROM PROJECT_Templates  ", Database.Connection)


            ' The parent table lists every template, including templates no project uses; those
            ' rows simply get no child rows.
            ProjectGroupDA.Fill(DatSource, "ProjectGroups")
            Database.Close(ProjectGroupDA)
            ' Only template IDs that PROJECT rows actually reference get a child table and a
            ' relation.
            grouplist = GetProjectGroups()

            For Each groupID As Integer In grouplist
                ClsCmnd = New SqlClient.SqlCommand
                Dim sSelectTasks As String = ""
                Dim stmp As String = ""
                Dim stmpold As String = ""
                ' Lists the distinct template items found in any project of this template, in
                ' TaskIndex order; that order becomes the left-to-right order of the task columns.
                ClsCmnd.CommandText = "SELECT IDTemplateItem, TaskName FROM (SELECT PROJECT_Items.IDTemplateItem,PROJECT_Items.TaskName,PROJECT_Items.TaskIndex  " & _
                                                      " FROM PROJECT_Items JOIN PROJECT ON PROJECT.ID = PROJECT_Items.IDProject " & _
                                                      "WHERE PROJECT.IDTemplate=@IDTemplate) PROJECT_Items " & _
                                                      "GROUP BY IDTemplateItem, TaskName,TaskIndex Order by TaskIndex "
                ClsCmnd.Parameters.Add("@IDTemplate", SqlDbType.Int).Value = groupID
                ClsCmnd.Connection = Database.Connection
                Dim DRTasks As SqlClient.SqlDataReader = ClsCmnd.ExecuteReader
                While DRTasks.Read
                    ' Each item adds three matching fragments keyed by its template item ID: a 0/1
                    ' value column, an empty display column whose cell later gets an image, and a
                    ' LEFT JOIN that finds this project's row for that item. For item 12 this
                    ' yields TaskItemValue_12, TaskItem_12 and a join aliased ProjectItem_12.
                    stmp &= " isnull(ProjectItem_" & DRTasks("IDTemplateItem") & ".TaskFinished,0) as TaskItemValue_" & DRTasks("IDTemplateItem") & " ,"
                    sSelectTasks &= " '' as TaskItem_" & DRTasks("IDTemplateItem") & " ,"
                    stmpold &= "  LEFT JOIN (SELECT TaskFinished, IDProject FROM PROJECT_Items WHERE IDTemplateItem=" & DRTasks("IDTemplateItem") & " ) ProjectItem_" & _
                               DRTasks("IDTemplateItem") & "  ON ProjectItem_" & DRTasks("IDTemplateItem") & ".IDProject=PROJECT.ID "
                End While
                Database.Close(DRTasks, ClsCmnd)


                ' Pivot query with one row per project of this template. A LEFT JOIN leaves
                ' TaskFinished NULL when a project lacks an item, and isnull turns that into 0.
                ' Each fragment ends with a comma, so the select list stays valid before the fixed
                ' columns, also when a template has no items. PercentFinished is 100 divided by
                ' the project's item count, times its finished count: 4 items with 3 finished
                ' gives 25 * 3 = 75. A project with no items gets 0 from the CASE.
                Dim ProjectCommand As New SqlClient.SqlDataAdapter("SELECT         @IDTemplate as IDProjectGroup,                       " & _
                                                                      "PROJECT.ID as IDProject ,                        " & _
                                                                        stmp & _
                                                                    "                       PROJECT.Name as ProjectName ,                         " & _
                                                                        sSelectTasks & _
                                                                    "                       CASE WHEN StepsTotal.Pocet > 0 THEN " & _
                                                                    "((100.00 / isnull(StepsTotal.Pocet,0.00)) * isnull(StepsFinished.Pocet,0.00)) ELSE 0 END as PercentFinished " & _
                                                                    "FROM            PROJECT                      " & _
                                                                    stmpold & _
                                                                    "                       LEFT JOIN                        " & _
                                                                    "(SELECT Count(ID) as Pocet , " & _
                                                                        "IDProject FROM PROJECT_Items " & _
                                                                    "GROUP BY IDProject) StepsTotal                        " & _
                                                                    "ON PROJECT.ID=StepsTotal.IDProject                       " & _
                                                                    "LEFT JOIN                        " & _
                                                                    "(SELECT Count(ID) as Pocet , " & _
                                                                        "IDProject FROM PROJECT_Items  " & _
                                                                    "WHERE TaskFinished=1 GROUP BY IDProject) StepsFinished                        " & _
                                                                    "ON PROJECT.ID=StepsFinished.IDProject" & _
                                                                    " WHERE          IDTemplate=@IDTemplate", Database.Connection)
                ProjectCommand.SelectCommand.Parameters.Add("@IDTemplate", SqlDbType.Int).Value = groupID

                ' Each template needs its own table because each has a different set of task
                ' columns.
                ProjectCommand.Fill(DatSource, "ProjectGroupItems_" & groupID)

                ' The relation name becomes the key of the child band, which InitializeLayout
                ' recognizes by its ProjectGroupList_ prefix. The relation ties each project row
                ' to its template row through IDProjectGroup. A template ID missing from
                ' PROJECT_Templates would make this call throw.
                DatSource.Relations.Add("ProjectGroupList_" & groupID, _
                                        DatSource.Tables("ProjectGroups").Columns("IDProjectGroup"), _
                                        DatSource.Tables("ProjectGroupItems_" & groupID).Columns("IDProjectGroup"))
                Database.Close(ProjectGroupDA)
            Next




            ' Assigning the data source raises InitializeLayout and an InitializeRow for each row.
            UltraGrid1.DataSource = DatSource

            ' Expands each template row so its projects are visible at once.
            For Each band As UltraGridRow In UltraGrid1.DisplayLayout.Rows
                band.ExpandAll()

            Next
            ' Runs after binding because it works on the grid columns that the binding created.
            LoadColumnNames()

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally

        End Try
    End Sub

#Region "Grid events"

    ''' <summary>
    ''' Only the TaskItem_ display columns react. TaskItemValue_ keys do not contain "TaskItem_",
    ''' because a V follows TaskItem. The template item ID is the part after the underscore, so
    ''' TaskItem_12 gives 12, which together with the row's IDProject locates the project item to
    ''' edit.
    ''' </summary>
    Private Sub UltraGrid1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid1.DoubleClick
        If UltraGrid1.ActiveCell IsNot Nothing Then
            If UltraGrid1.ActiveCell.Column.Key.Contains("TaskItem_") Then
                Dim IDProject As Integer = UltraGrid1.ActiveCell.Row.Cells("IDProject").Value
                Dim IDItem As Integer = Val(Split(UltraGrid1.ActiveCell.Column.Key, "_")(1))
                Dim IDProjectItem = GetIDProjectItem(IDProject, IDItem)

                Dim win As New AddProjectItem(IDProjectItem, IDProject, False)
                ' Reloads only when the dialog returns OK.
                If win.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    LoadForm()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the PROJECT_Items ID for one project and template item. With no matching row,
    ''' ExecuteScalar yields Nothing, which becomes "" and Val turns into 0. On an error the message
    ''' is shown and the function also returns 0.
    ''' </summary>
    Private Function GetIDProjectItem(ByVal IDProject As Integer, ByVal IDTemplateItem As Integer) As Integer
        Dim ClsCmnDD As New SqlClient.SqlCommand
        Try
            ClsCmnDD.CommandText = "SELECT ID FROM PROJECT_Items WHERE IDTemplateItem=@IDTemplateItem AND IDProject=@IDProject"
            ClsCmnDD.Parameters.Add("@IDTemplateItem", SqlDbType.Int).Value = IDTemplateItem
            ClsCmnDD.Parameters.Add("@IDProject", SqlDbType.Int).Value = IDProject
            ClsCmnDD.Connection = Database.Connection
            Return Val(ClsCmnDD.ExecuteScalar & "")
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            Database.Close(ClsCmnDD)
        End Try
    End Function

    ''' <summary>
    ''' Runs whenever the grid binds a data source, so again after every LoadForm. Column headers
    ''' are rotated 90 degrees so the narrow task columns can still show their captions.
    ''' </summary>
    Private Sub UltraGrid1_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid1.InitializeLayout
        e.Layout.Override.CellClickAction = CellClickAction.RowSelect
        e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.None
        e.Layout.Override.ColumnHeaderTextOrientation = New Infragistics.Win.TextOrientationInfo(90, Infragistics.Win.TextFlowDirection.Down)
        e.Layout.RowConnectorStyle = RowConnectorStyle.None

        Dim Enumerator As BandEnumerator


        Enumerator = e.Layout.Bands.GetEnumerator
        While Enumerator.MoveNext
            With Enumerator.Current
                ' The top band comes from the ProjectGroups table; its first column
                ' (IDProjectGroup) is hidden, its cells can be activated but not edited, and its
                ' headers are hidden.
                If .Key = "ProjectGroups" Then
                    .Indentation = 15
                    .Columns(0).Hidden = True
                    .Columns("ProjectGroupName").Width = 300
                    .Columns("ProjectGroupDesc").Width = 450
                    .Columns("ProjectGroupName").CellAppearance.FontData.Bold = DefaultableBoolean.True
                    .Columns("ProjectGroupName").CellActivation = Activation.ActivateOnly
                    .Columns("ProjectGroupDesc").CellActivation = Activation.ActivateOnly
                    .HeaderVisible = False
                    .ColHeadersVisible = False
                    .GroupHeadersVisible = False
                    .Override.BorderStyleRow = UIElementBorderStyle.None
                    .Override.RowAppearance.BackColor = Color.Transparent
                    .Override.RowAppearance.FontData.SizeInPoints = 10
                    .Override.BorderStyleCell = UIElementBorderStyle.None
                ' Child bands, one per template. The value columns stay in the data for
                ' InitializeRow but are hidden, so of the task columns only the image columns
                ' remain visible.
                ElseIf .Key.Contains("ProjectGroupList_") Then
                    .Indentation = 0
                    .Columns("IDProjectGroup").Hidden = True
                    .Columns("IDProject").Hidden = True
                    .Columns("PercentFinished").Format = "#0"
                    .Columns("PercentFinished").CellAppearance.TextHAlign = HAlign.Right

                    .Override.RowAppearance.BorderColor = Color.LightGray
                    .Override.BorderStyleRow = UIElementBorderStyle.Solid
                    Dim ColEnumerator As ColumnEnumerator = .Columns.GetEnumerator
                    Dim col As Infragistics.Win.UltraWinGrid.UltraGridColumn
                    While ColEnumerator.MoveNext
                        col = ColEnumerator.Current
                        If col.Key.Contains("TaskItemValue_") Then
                            col.Hidden = True
                        End If

                        If col.Key.Contains("TaskItem_") Then
                            col.CellAppearance.ImageVAlign = VAlign.Middle
                            col.CellAppearance.ImageHAlign = HAlign.Center
                            col.AllowRowFiltering = DefaultableBoolean.False
                            col.CellAppearance.BorderColor = Color.Gainsboro
                        End If
                    End While



                End If

            End With
        End While

        ' The Exists checks keep the named appearances from being added twice when the layout is
        ' initialized again after a reload. InitializeRow applies TaskFinished.
        If Not e.Layout.Appearances.Exists("TaskStarted") Then
            Dim NewAppearance As New Infragistics.Win.Appearance("TaskStarted")
            NewAppearance.Image = My.Resources.Refresh_16
            e.Layout.Appearances.Add(NewAppearance)
        End If

        If Not e.Layout.Appearances.Exists("TaskCanceled") Then
            Dim NewAppearance As New Infragistics.Win.Appearance("TaskCanceled")
            NewAppearance.Image = My.Resources.SetBackuppedNo2_16
            e.Layout.Appearances.Add(NewAppearance)
        End If

        If Not e.Layout.Appearances.Exists("TaskFinished") Then
            Dim NewAppearance As New Infragistics.Win.Appearance("TaskFinished")
            NewAppearance.Image = My.Resources.SetBackuppedYes2_16
            e.Layout.Appearances.Add(NewAppearance)
        End If
    End Sub

    ''' <summary>
    ''' Runs for each row of every band; rows of the top band have no TaskItemValue_ columns and
    ''' pass through unchanged. For each value column equal to 1, the cell with the same ID under
    ''' the TaskItem_ prefix gets the finished image, so TaskItemValue_7 = 1 marks TaskItem_7. Any
    ''' other value leaves the cell without an image.
    ''' </summary>
    Private Sub UltraGrid1_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles UltraGrid1.InitializeRow
        Dim ColEnumerator As ColumnEnumerator = e.Row.Band.Columns.GetEnumerator
        Dim c As Infragistics.Win.UltraWinGrid.UltraGridColumn
        While ColEnumerator.MoveNext
            c = ColEnumerator.Current
            If c.Key.Contains("TaskItemValue_") Then
                If Val(e.Row.Cells(c.Key).Value) = 1 Then
                    e.Row.Cells(Replace(c.Key, "TaskItemValue_", "TaskItem_")).Appearance = e.Row.Band.Layout.Appearances("TaskFinished")
                End If
            End If
        End While

    End Sub

#End Region

    ''' <summary>
    ''' Labels every TaskItem_ column from its template item and groups the columns of each band.
    ''' Task columns go into a group named after the item's task group, and all other columns go
    ''' into DefaultGroup, so the band shows group headers. Each task column costs one database
    ''' query.
    ''' </summary>
    Private Sub LoadColumnNames()
        Dim TemplateInfo As TemplateItemTaskInfo
        Dim IDInaTemplate As Integer

        For Each band As UltraGridBand In UltraGrid1.DisplayLayout.Bands
            For Each col As UltraGridColumn In band.Columns
                If col.Key.Contains("TaskItem_") Then
                    'Tvorba stĺpca
                    IDInaTemplate = Val(Split(col.Key, "_")(1) & "")
                    TemplateInfo = GetTemplateItemInfo(IDInaTemplate)
                    ' Captions are cut to 20 characters, so a 25-character name shows its first 20
                    ' while the tooltip keeps the full name.
                    If TemplateInfo.Name.Length > 20 Then
                        col.Header.Caption = TemplateInfo.Name.Substring(0, 20)
                    Else
                        col.Header.Caption = TemplateInfo.Name
                    End If
                    col.Header.ToolTipText = TemplateInfo.Name
                    ' The group is created the first time a task of that group appears in the
                    ' band; later tasks of the same group join it.
                    If Not band.Groups.Exists(TemplateInfo.Group) Then
                        band.Groups.Add(TemplateInfo.Group)
                    End If
                    col.Group = band.Groups(TemplateInfo.Group)

                    col.CellAppearance.BackColor = TemplateInfo.GroupColor
                    band.Header.Appearance.FontData.SizeInPoints = 6
                    band.Header.Appearance.TextTrimming = TextTrimming.EllipsisWordWithLineLimit
                    ' A Width and MaxWidth of 25 keep each task column as narrow as its image.
                    col.Width = 25
                    col.MaxWidth = 25
                Else
                    If Not band.Groups.Exists("DefaultGroup") Then
                        band.Groups.Add("DefaultGroup")
                    End If
                    col.Group = band.Groups("DefaultGroup")
                End If
            Next

        Next
    End Sub

    ''' <summary>
    ''' Reads the name and group of one template item and the color of its group. The LEFT JOIN
    ''' keeps the item when no group row matches; the NULL color then becomes "", Val gives 0, and
    ''' Color.FromArgb(0) is a fully transparent color. An unknown ID gives an empty name and group
    ''' with a white color.
    ''' </summary>
    Private Function GetTemplateItemInfo(ByVal ID As Integer) As TemplateItemTaskInfo
        Dim ClsCmnd As New SqlClient.SqlCommand
        Dim DRTaskInfo As SqlClient.SqlDataReader
        Try
            ClsCmnd.CommandText = "SELECT      " & _
                                    "PROJECT_Templates_Items.TaskName,                    " & _
                                    "PROJECT_Templates_Items.TaskGroup,                     " & _
                                    "PROJECT_ItemsGroups.GroupColor FROM         " & _
                                    "PROJECT_Templates_Items                    " & _
                                    "LEFT JOIN                    " & _
                                    "PROJECT_ItemsGroups ON PROJECT_ItemsGroups.GroupName=PROJECT_Templates_Items.TaskGroup " & _
                                    "WHERE       " & _
                                    "PROJECT_Templates_Items.ID=@ID"
            ClsCmnd.Parameters.Add("@ID", SqlDbType.Int).Value = ID
            ClsCmnd.Connection = Database.Connection
            DRTaskInfo = ClsCmnd.ExecuteReader
            If DRTaskInfo.Read Then
                GetTemplateItemInfo.ID = ID
                GetTemplateItemInfo.Name = DRTaskInfo.Item("TaskName")
                GetTemplateItemInfo.Group = DRTaskInfo.Item("TaskGroup")
                GetTemplateItemInfo.GroupColor = Color.FromArgb(Val(DRTaskInfo.Item("GroupColor") & ""))
            Else
                GetTemplateItemInfo.ID = ID
                GetTemplateItemInfo.Name = ""
                GetTemplateItemInfo.Group = ""
                GetTemplateItemInfo.GroupColor = Color.White
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            Database.Close(DRTaskInfo, ClsCmnd)
        End Try

    End Function

#Region "Helpers"


    Public Sub SetButtonLayout()
    End Sub

    ''' <summary>
    ''' Returns the distinct template IDs used by projects, each ID also serving as its collection
    ''' key. GROUP BY keeps the keys unique, so Add never meets a duplicate key. On an error the
    ''' collection holds whatever was read before it.
    ''' </summary>
    Private Function GetProjectGroups() As Collection
        Dim ClsCmnd As New SqlClient.SqlCommand
        Dim DRGroups As SqlClient.SqlDataReader
        Dim clTmp As New Collection
        Try
            ClsCmnd.CommandText = "SELECT IDTemplate FROM PROJECT GROUP BY IDTemplate "
            ClsCmnd.Connection = Database.Connection
            DRGroups = ClsCmnd.ExecuteReader
            While DRGroups.Read
                clTmp.Add(DRGroups("IDTemplate"), DRGroups("IDTemplate"))
            End While
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            Database.Close(DRGroups, ClsCmnd)
            GetProjectGroups = clTmp
        End Try
    End Function

    ''' <summary>
    ''' Returns the IDs of all projects of one template, keyed by ID, in the same way as
    ''' GetProjectGroups.
    ''' </summary>
    Private Function GetProjectGroupItems(ByVal IDGroup As Integer) As Collection
        Dim ClsCmnd As New SqlClient.SqlCommand
        Dim DRGroupIteme As SqlClient.SqlDataReader
        Dim clTmp As New Collection
        Try
            ClsCmnd.CommandText = "SELECT ID FROM PROJECT  WHERE IDTemplate=@IDTemplate"
            ClsCmnd.Parameters.Add("@IDTemplate", SqlDbType.Int).Value = IDGroup
            ClsCmnd.Connection = Database.Connection
            DRGroupIteme = ClsCmnd.ExecuteReader
            While DRGroupIteme.Read
                clTmp.Add(DRGroupIteme("ID"), DRGroupIteme("ID"))
            End While
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            Database.Close(DRGroupIteme, ClsCmnd)
            GetProjectGroupItems = clTmp
        End Try
    End Function
#End Region

    ''' <summary>
    ''' Refresh rebuilds the whole data set through LoadForm.
    ''' </summary>
    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Select Case e.Tool.Key
            Case "Edit"
            Case "Refresh"
                LoadForm()
        End Select
    End Sub
End Class
