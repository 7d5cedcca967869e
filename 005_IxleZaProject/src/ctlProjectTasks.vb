''' <summary>
''' Tab "Položky" of ctlProjects: the tasks (PROJECT_Items) of one project in step order, each opened in
''' AddProjectItem. Reloads when any task is saved (OnTaskChange), e.g. taken out of the project there.
''' </summary>
Public Class ctlProjectTasks
    Private WithEvents Eh As ProjectEventHandlerClass = ProjectCore.ProjectEventsHandler
    Private iIDProject As Integer = -1

    Public Sub LoadForm(ByVal IDProject As Integer)
        iIDProject = IDProject
        LoadForm()
    End Sub

    Private Sub LoadForm()
        Try
            ' IDProject is an Integer, so it goes into the text as a number only.
            Grd.LoadData("SELECT Items.ID, Items.TaskIndex as [Pořadí], Items.TaskName as [Úloha], Items.TaskGroup as [Skupina], " & _
                         "Predec.TaskName as [Předchůdce], Items.Duration_Days as [Dní], Items.Duration_Hours as [Hodin], " & _
                         "Res.Name as [Řešitel], " & _
                         "CASE WHEN isnull(Items.TaskStarted,0)=1 THEN 'ANO' ELSE 'NE' END as [Zahájeno], " & _
                         "CASE WHEN isnull(Items.TaskFinished,0)=1 THEN 'ANO' ELSE 'NE' END as [Dokončeno], " & _
                         "Items.TaskFinishedDate as [Dokončeno dne] " & _
                         "FROM PROJECT_Items Items " & _
                         "LEFT JOIN (SELECT ID, TaskName FROM PROJECT_Items) Predec ON Predec.ID=Items.IDPredecessor " & _
                         "LEFT JOIN PROJECT_Resources Res ON Res.ID=Items.IDUserAssigned " & _
                         "WHERE Items.IDProject=" & iIDProject & " ORDER BY Items.TaskIndex, Items.ID", True)
            If Grd.DisplayLayout.Bands.Count > 0 AndAlso Grd.DisplayLayout.Bands(0).Columns.Exists("ID") Then
                Grd.DisplayLayout.Bands(0).Columns("ID").Hidden = True
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            SetButtonLayout()
        End Try
    End Sub

    Private Sub SetButtonLayout()
        btnEdit.Enabled = Grd.SelectedID > 0
    End Sub

    Private Sub EditTask()
        Dim ID As Integer = Grd.SelectedID
        If ID <= 0 OrElse iIDProject <= 0 Then Exit Sub
        Dim f As New AddProjectItem(ID, iIDProject, False)
        f.ShowDialog(Me.ParentForm)
        ' "Vyjmout z projektu" closes the dialog without OK (no OnTaskChange), so the list reloads here.
        LoadForm()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        EditTask()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        LoadForm()
    End Sub

    Private Sub Grd_OnEdit() Handles Grd.OnEdit
        EditTask()
    End Sub

    Private Sub Grd_OnSelectionChange() Handles Grd.OnSelectionChange
        SetButtonLayout()
    End Sub

    Private Sub Eh_OnTaskChange(ByVal TaskID As Integer) Handles Eh.OnTaskChange
        If Not Me.IsDisposed AndAlso iIDProject > 0 Then LoadForm()
    End Sub

End Class
