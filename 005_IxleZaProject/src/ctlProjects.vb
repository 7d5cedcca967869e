' Lists projects in a grid and shows a detail panel plus task, file and comment views for the
' selected project. Toolbar clicks open the add and edit dialogs or delete a project, and then
' call LoadForm to refill the grid. LoadForm always ends by clearing the detail panel. A selection
' change passes the selected ID to ShowDetail and to the three child controls. Completion
' percentages are computed in SQL from the count of PROJECT_Items rows and the count of those with
' TaskFinished = 1. Option Strict Off permits late-bound cell values and the DR(...) & ""
' concatenations used throughout.
Option Strict Off
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics
Imports Core.NETCore
Imports Infragistics.Win
Imports System.ServiceModel
Public Class ctlProjects
    Implements Core.NETCore.UserInterface.IListForm

#Region "Toolbars Manager"
    ''' <summary>
    ''' Dispatches on the tool key. Edit and Delete read Grd.Selected.Rows(0) directly, so with no
    ''' selected row the indexing throws and the outer Catch reports it in a message box.
    ''' </summary>
    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Try
            Select Case e.Tool.Key
                Case "Add"
                    ' The new project ID is reserved through Database.NewID before the dialog
                    ' opens. The grid reloads only when the dialog returns OK.
                    Dim frm As New addProject(Core.NETCore.Database.NewID("PROJECT"))
                    If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                        LoadForm()
                    End If
                Case "Edit"
                    Dim frm As New editProject(Grd.Selected.Rows(0).Cells("ID").Value)
                    If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                        LoadForm()
                    End If
                ' ShowInternal is a StateButtonTool, so a click toggles its Checked state, and
                ' LoadForm reads that state to choose its WHERE clause.
                Case "ShowInternal"
                    LoadForm()
                Case "Delete"
                    ' Any answer other than Yes leaves before anything is deleted.
                    If MsgBox("Opravdu odstranit projekt?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
                    ' Both DELETE statements run as one batch with the same @ID value, removing
                    ' the project row and its PROJECT_Items rows. Database.Close runs in Finally
                    ' even if execution throws.
                    Dim cmd As New SqlClient.SqlCommand("DELETE PROJECT WHERE ID=@ID " & _
                                    "DELETE PROJECT_Items WHERE IDProject=@ID " & _
                                    "", Database.Connection)
                    Try
                        cmd.Parameters.AddWithValue("@ID", Grd.Selected.Rows(0).Cells("ID").Value)
                        cmd.ExecuteNonQuery()
                    Finally
                        Database.Close(cmd)
                    End Try
                    LoadForm()
                Case "Refresh"
                    LoadForm()
            End Select
        Catch ex As Exception
            ' The message names the current method through reflection, followed by the exception
            ' text.
            MsgBox("Chyba v: " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & vbNewLine & _
                ex.Message.ToString)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' One query returns each project with these columns: Dokonceno (1 when DateFinished is set),
    ''' an empty StateImage placeholder that InitializeRow fills, Trvani as days from DateStart to
    ''' DateFinished or to today, and the partner name. Dokoncenost is 100.00 / total * finished;
    ''' for example, 8 items with 2 finished gives 25.00, and no items gives 0. With ShowInternal
    ''' unchecked, only projects whose IsInternal is null or 0 appear; with it checked, only
    ''' IsInternal = 1. Rows are ordered by highest ID first.
    ''' </summary>
    Public Sub LoadForm() Implements Core.NETCore.UserInterface.IListForm.LoadForm
        Dim DA As SqlClient.SqlDataAdapter
        Dim DS As New DataSet
        Try
            DA = New SqlClient.SqlDataAdapter("SELECT      PROJECT.ID, " & _
                                    "CASE WHEN PROJECT.DateFinished is null THEN 0 ELSE 1 END as Dokonceno , " & _
                                    "'' as StateImage, " & _
                                    "PROJECT.Name as Project , " & _
                                    "PROJECT.Description as Popis , " & _
                                    "PROJECT.DateStart as DatumZahajeni, " & _
                                    "PROJECT.DateFinished as DatumDokonceni, " & _
                                    "datediff(Day,PROJECT.DateStart, isnull(PROJECT.DateFinished,GetDate())) as Trvani, " & _
                                    "PROJECT_Partners.PartnerName as Partner, " & _
                                    "CASE WHEN isnull(PocetCelkem.Pocet,0) > 0 THEN ((100.00 /  isnull(PocetCelkem.Pocet,0)) * isnull(PocetUzavrene.Pocet,0))  ELSE 0 END as Dokoncenost " & _
                                    "FROM           PROJECT " & _
                                    "LEFT JOIN " & _
                                    "(SELECT Count(ID) as Pocet , IDProject FROM PROJECT_Items GROUP BY IDProject)  PocetCelkem " & _
                                    "ON PROJECT.ID=PocetCelkem.IDProject " & _
                                    "LEFT JOIN " & _
                                    "(SELECT Count(ID) as Pocet , IDProject FROM PROJECT_Items where TaskFinished = 1 GROUP BY IDProject)  PocetUzavrene " & _
                                    "ON PROJECT.ID=PocetUzavrene.IDProject " & _
                                    "LEFT JOIN " & _
                                    "PROJECT_Partners " & _
                                    "ON PROJECT.IDPartner=PROJECT_Partners.ID " & _
                                    "" & _
                                    IIf(Not CType(UltraToolbarsManager1.Tools("ShowInternal"), StateButtonTool).Checked, _
                                    " WHERE isnull(PROJECT.IsInternal,0)=0 ", _
                                      " WHERE isnull(PROJECT.IsInternal,0)=1  ") & _
                                    " " & _
                                    "ORDER BY   PROJECT.ID Desc ", Database.Connection)
            DA.Fill(DS)
            ' Marking the date columns read-only in the DataTable keeps the bound grid from
            ' editing them.
            DS.Tables(0).Columns("DatumZahajeni").ReadOnly = True
            DS.Tables(0).Columns("DatumDokonceni").ReadOnly = True
            Grd.DataSource = DS
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            Database.Close(DA)
            ' Runs in Finally, so the detail panel is cleared after every reload, whether it
            ' succeeded or failed.
            ShowDetail(-1)
        End Try

    End Sub
    ''' <summary>
    ''' Left empty; the method exists only to satisfy IListForm.
    ''' </summary>
    Public Sub SetButtonLayout() Implements Core.NETCore.UserInterface.IListForm.SetButtonLayout

    End Sub

#Region "Grid functions management"
    Private Sub UltraGrid1_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd.InitializeLayout
        ' Clicking any cell selects the whole row, which drives OnSelectionChange.
        e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect

        With e.Layout.Bands(0)
            .Columns(0).Hidden = True ' zneviditelnim sloupec ID
            ' Columns are hidden by position, which matches the SELECT order (ID, then Dokonceno);
            ' reordering the query would hide different columns. Dokonceno is shown instead as the
            ' StateImage picture.
            .Columns(1).Hidden = True
            ' Trvani is shown as a whole number, dates as day.month.year, and Dokoncenost with two
            ' decimals.
            .Columns("Trvani").Format = "#0"
            .Columns("DatumZahajeni").Format = "dd.MM.yyyy"
            .Columns("DatumDokonceni").Format = "dd.MM.yyyy"
            .Columns("Dokoncenost").Format = "#0.00"
            .Columns("Trvani").CellAppearance.TextHAlign = HAlign.Right
            .Columns("DatumZahajeni").CellAppearance.TextHAlign = HAlign.Center
            .Columns("DatumDokonceni").CellAppearance.TextHAlign = HAlign.Center
        End With
    End Sub

    Private Sub Grd_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles Grd.InitializeRow
        ' Appending "" turns a DBNull into an empty string, which Val reads as 0. Only a value of
        ' 1 gets the ok image; anything else gets the progress image.
        If Val(e.Row.Cells("Dokonceno").Value & "") = 1 Then
            e.Row.Cells("StateImage").Appearance.Image = My.Resources.ok_32
        Else
            e.Row.Cells("StateImage").Appearance.Image = My.Resources.Document_Progress_Green
        End If

    End Sub

    Private Sub Grd_OnEdit() Handles Grd.OnEdit
        ' Unlike the toolbar Edit, this path returns quietly when nothing is selected.
        If Grd.Selected.Rows.Count() = 0 Then Exit Sub
        Dim frm As New editProject(Grd.Selected.Rows(0).Cells("ID").Value)
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            LoadForm()
        End If

    End Sub
    Private Sub UltraGrid1_OnSelectionChange() Handles Grd.OnSelectionChange
        ' The same SelectedID feeds the detail panel and all three child controls. The -1
        ' arguments and the user and service values are passed through unchanged.
        ShowDetail(Grd.SelectedID)
        CtlProjectTasks1.LoadForm(Grd.SelectedID)
        CtlFilesView1.InitFileView(Grd.SelectedID, -1, ProjectUsers.IDUser, ProjectCore.ProjectWS)
        CtlTasksComment1.LoadForm(Grd.SelectedID, -1)

    End Sub
    ''' <summary>
    ''' Any ID below 1 clears every label and resets the progress bar to 0. Otherwise it queries the
    ''' single project, using the same computed columns as the grid plus the raw item counts.
    ''' </summary>
    Private Sub ShowDetail(ByVal IDProject As Integer)
        If IDProject < 1 Then
            Me.lblProjectName.Text = ""
            Me.lblProjectDesc.Text = ""
            Me.lblProjectState.Text = ""
            Me.lblDateStart.Text = ""
            Me.lblDateEnd.Text = ""
            Me.lblDurationDays.Text = ""
            Me.lblFinishedTasks.Text = ""

            Me.pgProjectState.Value = 0
        Else
            Dim DR As SqlClient.SqlDataReader
            Dim CMD As New SqlClient.SqlCommand
            Try

                CMD.CommandText = "SELECT      PROJECT.ID, " & _
                                        "CASE WHEN PROJECT.DateFinished is null THEN 0 ELSE 1 END as Dokonceno , " & _
                                        "'' as StateImage, " & _
                                        "PROJECT.Name as Project , " & _
                                        "PROJECT.Description as Popis , " & _
                                        "PROJECT.DateStart as DatumZahajeni, " & _
                                        "PROJECT.DateFinished as DatumDokonceni, " & _
                                        "PocetCelkem.Pocet as CelkovyPocet ," & _
                                        "PocetUzavrene.Pocet as UzavrenyPocet, " & _
                                        "datediff(Day,PROJECT.DateStart, isnull(PROJECT.DateFinished,GetDate())) as Trvani, " & _
                                        "CASE WHEN isnull(PocetCelkem.Pocet,0) > 0 THEN ((100.00 /  isnull(PocetCelkem.Pocet,0)) * isnull(PocetUzavrene.Pocet,0))  ELSE 0 END as Dokoncenost " & _
                                        "FROM           PROJECT " & _
                                        "LEFT JOIN " & _
                                        "(SELECT Count(ID) as Pocet , IDProject FROM PROJECT_Items GROUP BY IDProject)  PocetCelkem " & _
                                        "ON PROJECT.ID=PocetCelkem.IDProject " & _
                                        "LEFT JOIN " & _
                                        "(SELECT Count(ID) as Pocet , IDProject FROM PROJECT_Items where TaskFinished = 1 GROUP BY IDProject)  PocetUzavrene " & _
                                        "ON PROJECT.ID=PocetUzavrene.IDProject " & _
                                        "WHERE      ID= @IDProject"
                CMD.Parameters.AddWithValue("@IDProject", IDProject)

                CMD.Connection = Database.Connection
                DR = CMD.ExecuteReader
                ' If no row matches, the labels keep whatever text they already had.
                If DR.Read = True Then
                    Me.lblProjectName.Text = DR("Project") & ""
                    Me.lblProjectDesc.Text = DR("Popis") & ""
                    Me.lblProjectState.Text = Val(DR("Dokoncenost") & "") & " %"

                    Me.lblDateStart.Text = DR("DatumZahajeni") & ""
                    Me.lblDateEnd.Text = DR("DatumDokonceni") & ""
                    Me.lblDurationDays.Text = Val(DR("Trvani") & "") & " (dny)"
                    ' The counts come from LEFT JOINs, so they are null when a project has no
                    ' matching items. Val of the "" concatenation turns that into 0; for example,
                    ' no finished tasks out of 5 shows "0 z 5".
                    Me.lblFinishedTasks.Text = Val(DR("UzavrenyPocet") & "") & " z " & Val(DR("CelkovyPocet") & "")
                    ' CInt rounds the percentage for the progress bar; 33.33 becomes 33. Values
                    ' under 100 get gold-to-orange colours, and 100 gets green.
                    Me.pgProjectState.Value = CInt(Val(DR("Dokoncenost") & ""))
                    If Me.pgProjectState.Value < 100 Then
                        Me.pgProjectState.FillAppearance.BackColor = Color.Gold
                        Me.pgProjectState.FillAppearance.BackColor2 = Color.Orange
                    Else
                        Me.pgProjectState.FillAppearance.BackColor = Color.Chartreuse
                        Me.pgProjectState.FillAppearance.BackColor2 = Color.Lime
                    End If
                End If


            Catch ex As Exception
                MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
            Finally
                ' The command is closed in Finally whether the read succeeded or threw.
                Database.Close(CMD)
            End Try
        End If
    End Sub

#End Region

End Class
