' Shows the comments of one project, or of one task in it, in a grid and lets the user add, edit,
' delete and refresh them. LoadForm stores the project and task IDs in fields that the background
' query, the toolbar handlers and the grid layout all read. It starts the worker only when the
' worker is idle, and it hides the toolbar behind a refresh indicator until completion binds the
' result and turns them back. Each toolbar change reloads through LoadForm, and every completed
' load raises the current row count.
Imports Core
Imports System.ComponentModel
Imports System.Data.SqlClient

Public Class ctlTasksComment

#Region "prom"

    ''' <summary>
    ''' A value of zero or less means no task filter, so the grid lists every comment of the
    ''' project.
    ''' </summary>
    Dim iIDTaskItem As Integer = -1
    Dim iIDProject As Integer = -1

#End Region

#Region "eventy"

    ''' <summary>
    ''' Raised only after the toolbar Add or Edit dialog returns OK, not after a delete or a grid
    ''' edit.
    ''' </summary>
    Public Event OnCommentAdded()

    ''' <summary>
    ''' Raised after each load with the grid's row count.
    ''' </summary>
    Public Event OnCommentCountChanged(ByVal Count As Integer)
#End Region

#Region "load Form"
    ''' <summary>
    ''' If a load is still running, the new IDs are stored but no second load starts.
    ''' </summary>
    Public Sub LoadForm(ByVal IDProject As Integer, ByVal IDTaskItem As Integer)
        iIDTaskItem = IDTaskItem
        iIDProject = IDProject

        If bg.IsBusy = False Then
            pnRefreshIndicator.Visible = True
            UltraToolbarsManager1.Enabled = False
            bg.RunWorkerAsync()
        End If
    End Sub
#End Region

#Region "BG"

    Private WithEvents bg As New BackgroundWorker

    Private Sub bg_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bg.DoWork
        Dim da As SqlDataAdapter
        Dim ds As New DataSet

        Try

            Dim iIDSelected As Integer = -1
            If Me.UltraGrid1.Selected.Rows.Count = 1 Then
                iIDSelected = Me.UltraGrid1.Selected.Rows(0).Cells("ID").Value
            End If
            ' With iIDTaskItem of 5 the WHERE clause also requires IDTaskItem=5. With -1 or 0 only
            ' the project filter applies, and rows come newest first. LEFT JOINs keep comments
            ' whose user or task row is missing, with null names.
            da = New SqlDataAdapter("SELECT	" & vbNewLine &
                                       "        PROJECT_Items_Comment.ID , " & vbNewLine &
                                       "                       PROJECT_Items_Comment.Datum as [Date] , " & vbNewLine &
                                       "                       PROJECT_Resources.Name as [User] , " & vbNewLine &
                                       "                      PROJECT_Items_Comment.Comment as [Text], " & vbNewLine &
                                       "                       PROJECT_Items.TaskName as TaskItem " & vbNewLine &
                                       " FROM	" & vbNewLine &
                                       "            PROJECT_Items_Comment " & vbNewLine &
                                       "                       LEFT JOIN " & vbNewLine &
                                       "                       PROJECT_Resources ON PROJECT_Items_Comment.IDUser=PROJECT_Resources.ID" & vbNewLine &
                                       "                       LEFT JOIN" & vbNewLine &
                                       "                       PROJECT_Items ON PROJECT_Items.ID=PROJECT_Items_Comment.IDTaskItem " & vbNewLine &
                                       " WHERE	" & vbNewLine &
                                       "        PROJECT_Items_Comment.IDProject=@IDProject" & IIf((iIDTaskItem > 0), " AND PROJECT_Items_Comment.IDTaskItem=@IDTaskItem", "") & " " & vbNewLine &
                                       "ORDER BY " & vbNewLine &
                                        "      PROJECT_Items_Comment.Datum Desc ", NETCore.Database.Connection)
            da.SelectCommand.Parameters.AddWithValue("@IDProject", iIDProject)
            ' This parameter is added in both cases but is used only when the task filter text was
            ' appended.
            da.SelectCommand.Parameters.AddWithValue("@IDTaskItem", iIDTaskItem)
            da.Fill(ds)
            ' This keeps the grid from editing the comment date in place, since changes go through
            ' the dialog.
            ds.Tables(0).Columns("Date").ReadOnly = True
            e.Result = ds

        Catch ex As Exception
            ' On failure e.Result is never set, so the completion handler receives Nothing.
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            ' This runs whether or not the fill succeeded.
            NETCore.Database.Close(da)
        End Try

    End Sub

    Private Sub bg_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bg.ProgressChanged

    End Sub

    Private Sub bg_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bg.RunWorkerCompleted
        Try
            ' This binds Nothing when the query failed.
            UltraGrid1.DataSource = CType(e.Result, DataSet)

        Catch ex As Exception

        Finally
            ' The Finally block restores the indicator and toolbar even if binding throws, so the
            ' control is not left disabled.
            pnRefreshIndicator.Visible = False
            UltraToolbarsManager1.Enabled = True
            ' Rebinding can change the selection, so the Edit and Delete buttons are set again
            ' here.
            SetButtonLayout()
            RaiseEvent OnCommentCountChanged(UltraGrid1.Rows.Count)
        End Try
    End Sub
#End Region

#Region "Events-ToolBar"
    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Select Case e.Tool.Key
            Case "Edit"
                ' False opens the dialog on the selected comment's existing ID.
                Dim frm As AddTaskComment = New AddTaskComment(UltraGrid1.SelectedID, iIDProject, iIDTaskItem, False)
                If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                    LoadForm(iIDProject, iIDTaskItem)
                    RaiseEvent OnCommentAdded()
                End If
            Case "Refresh"
                LoadForm(iIDProject, iIDTaskItem)

            Case "Add"
                ' A new ID is reserved for the comment table before the dialog opens, and True
                ' marks it as a new comment.
                Dim frm As AddTaskComment = New AddTaskComment(NETCore.Database.NewID("PROJECT_Items_Comment"), iIDProject, iIDTaskItem, True)
                If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                    LoadForm(iIDProject, iIDTaskItem)
                    RaiseEvent OnCommentAdded()
                End If
            Case "Delete"
                ' Nothing is deleted unless the user answers Yes.
                If MsgBox("Opravdu odstranit?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
                Dim cmd As SqlCommand = New SqlCommand
                Try
                    cmd.CommandText = "DELETE PROJECT_Items_Comment WHERE ID=@ID"
                    cmd.Parameters.AddWithValue("@ID", UltraGrid1.SelectedID)
                    cmd.Connection = NETCore.Database.Connection
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
                Finally
                    NETCore.Database.Close(cmd)
                End Try
                ' The grid reloads even if the delete failed, so it shows what the database holds.
                LoadForm(iIDProject, iIDTaskItem)
        End Select
    End Sub
#End Region

#Region "Events-Grid"
    Private Sub UltraGrid1_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid1.InitializeLayout
        Dim b As Infragistics.Win.UltraWinGrid.UltraGridBand = e.Layout.Bands(0)
        ' When one task is shown, every row has the same task name, so the column is hidden.
        If iIDTaskItem > 0 Then
            b.Columns("TaskItem").Hidden = True
        Else
            b.Columns("TaskItem").Hidden = False
        End If


        b = Nothing
    End Sub

    ''' <summary>
    ''' This works like the toolbar Edit but does not raise OnCommentAdded.
    ''' </summary>
    Private Sub UltraGrid1_OnEdit() Handles UltraGrid1.OnEdit
        If UltraGrid1.Selected.Rows.Count = 1 Then
            Dim frm As AddTaskComment = New AddTaskComment(UltraGrid1.SelectedID, iIDProject, iIDTaskItem, False)
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                LoadForm(iIDProject, iIDTaskItem)
            End If
        End If
    End Sub

    Private Sub UltraGrid1_OnSelectionChange() Handles UltraGrid1.OnSelectionChange
        SetButtonLayout()
    End Sub

    ''' <summary>
    ''' Edit and Delete act on a single ID, so they stay enabled only when exactly one row is
    ''' selected. With zero or several rows they are disabled.
    ''' </summary>
    Private Sub SetButtonLayout()
        If UltraGrid1.Selected.Rows.Count = 1 Then
            UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = True
            UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = True
        Else
            UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = False
            UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = False
        End If
    End Sub

#End Region


End Class
