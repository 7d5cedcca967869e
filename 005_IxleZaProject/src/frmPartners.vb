''' <summary>
''' Shows partner records whose name contains the search text, loading them on a BackgroundWorker so
''' the form stays responsive while the query runs. LoadFormInternal locks the list and toolbar and
''' shows the refresh indicator. bg_DoWork opens a SqlDataReader and hands it over as the result.
''' bg_RunWorkerCompleted then reads it into list items, closes it and unlocks the controls. Toolbar
''' commands, the search box and the shared OnPartnerChange event all lead back to LoadFormInternal.
''' Edit and Delete are enabled only while exactly one row is selected.
''' </summary>
Public Class frmPartners
    ''' <summary>
    ''' Shared project event source; its OnPartnerChange reloads this list.
    ''' </summary>
    Private WithEvents Eh As ProjectEventHandlerClass = ProjectCore.ProjectEventsHandler
    ''' <summary>
    ''' Set by LoadForm only; the internal reloads leave it unchanged.
    ''' </summary>
    Dim iLoaded As Boolean = False
    Public Sub LoadForm()
        LoadFormInternal()
        iLoaded = True
    End Sub
    Private Sub LoadFormInternal()
        ' A running worker would make RunWorkerAsync throw, so a reload requested mid-load is
        ' ignored.
        If Not bg.IsBusy Then
            lstPartners.Enabled = False
            Me.UltraToolbarsManager1.Enabled = False
            Me.pnRefreshIndicator.Visible = True
            ' Lets the indicator paint before the load starts. Queued input, such as another Enter
            ' key, may start the worker here, which is why IsBusy is checked again.
            System.Windows.Forms.Application.DoEvents()
            ' The search text is read here on the UI thread and passed as the argument, so the
            ' worker never touches the control.
            If Not bg.IsBusy Then bg.RunWorkerAsync(txtHledani.Text)
        End If
    End Sub
    ''' <summary>
    ''' Vlastnost typu Thread pro načítání dat do gridu mimo UI
    ''' </summary>
    Private WithEvents bg As New System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' Runs on the worker thread. The reader it produces is consumed and closed by
    ''' bg_RunWorkerCompleted.
    ''' </summary>
    Private Sub bg_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bg.DoWork

        Dim Command As New SqlClient.SqlCommand
        Try
            ' HasTask and HasEvent are constant 0 columns. Rows come back sorted by name.
            ' Searching "ab" matches "Cabot" and "Abel"; an empty search becomes '%%' and matches
            ' every non-NULL name.
            Command.CommandText = "SELECT" & vbTab & _
                     "        PROJECT_Partners.ID ," & _
                        "                        PROJECT_Partners.HasAttachement as HasAttachement ," & _
                        "                        0 as HasTask," & _
                        "                        0 as HasEvent," & _
   "                        PROJECT_Partners.PartnerName," & _
                            "                        PROJECT_Partners.PartnerAddress1," & _
                            "                       PROJECT_Partners.PartnerCountry," & _
   "                        PROJECT_Partners.PartnerBussinesContact," & _
   "                        PROJECT_Partners.PartnerTechnicalContact," & _
   "                        PROJECT_Partners.PartnerAdministrativeContact" & _
                            " FROM" & vbTab & _
                            "            PROJECT_Partners" & _
                            " WHERE     " & _
                            "     PROJECT_Partners.PartnerName Like '%' + @Hledani + '%'" & _
                            " ORDER BY " & _
                            "     PROJECT_Partners.PartnerName "
            ' The search text is sent as a parameter, so quotes typed by the user do not alter the
            ' SQL.
            Command.Parameters.AddWithValue("@Hledani", CStr(e.Argument))

            Command.Connection = Core.NETCore.Database.Connection
            Dim rsData As SqlClient.SqlDataReader = Command.ExecuteReader
            ' The reader stays open here; closing it is left to the Finally in
            ' bg_RunWorkerCompleted.
            e.Result = rsData
        Catch ex As Exception
            ' Adds the method name to the message; BackgroundWorker delivers the exception to the
            ' completed handler as e.Error.
            Throw New Exception("Chyba v: " & System.Reflection.MethodBase.GetCurrentMethod().ToString & vbCrLf & ex.Message.ToString(), ex)
        Finally

        End Try
    End Sub
    Private Sub bg_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bg.ProgressChanged
    End Sub
    ''' <summary>
    ''' Runs on the UI thread. On a worker error it shows the message, unlocks the controls and
    ''' leaves the list as it was.
    ''' </summary>
    Private Sub bg_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bg.RunWorkerCompleted
        Dim dr As SqlClient.SqlDataReader = Nothing
        If e.Error IsNot Nothing Then
            MsgBox(e.Error.Message)
            Me.pnRefreshIndicator.Visible = False
            lstPartners.Enabled = True
            Me.UltraToolbarsManager1.Enabled = True
            Exit Sub
        End If
        Try
            dr = e.Result

            ' Items and groups are cleared so a reload replaces the rows rather than appending to
            ' them.
            lstPartners.Items.Clear()
            lstPartners.Groups.Clear()
            lstPartners.ViewSettingsDetails.AutoFitColumns = Infragistics.Win.UltraWinListView.AutoFitColumns.ResizeAllColumns
            lstPartners.ViewSettingsDetails.CheckBoxStyle = Infragistics.Win.UltraWinListView.CheckBoxStyle.None

            ' Paired with EndUpdate in the Finally, so the list is redrawn even if a row fails.
            lstPartners.BeginUpdate()

            While dr.Read
                ' The item key is the partner ID, which Edit, Delete, Merge and double-click read
                ' back with CInt or Val.
                Dim Itm As New Infragistics.Win.UltraWinListView.UltraListViewItem(dr("ID"))
                Itm.Value = dr("PartnerName")
                lstPartners.Items.Add(Itm)
                ' Appending "" turns DBNull into an empty string, and Val of that gives 0. A NULL
                ' address therefore shows as blank.
                Itm.SubItems("ID").Value = Val(dr("ID") & "")
                Itm.SubItems("Adress").Value = dr("PartnerAddress1") & ""
                Itm.SubItems("Country").Value = dr("PartnerCountry") & ""
                Itm.SubItems("BussinesContact").Value = dr("PartnerBussinesContact") & ""
                Itm.SubItems("TechnicalContact").Value = dr("PartnerTechnicalContact") & ""
                Itm.SubItems("AdministrativeContact").Value = dr("PartnerAdministrativeContact") & ""
                ' A flag shows its icon only when Val of it is above 0. HasAttachement 1 shows the
                ' attachment icon; NULL or 0 shows none.
                If Val(dr("HasTask") & "") > 0 Then
                    Itm.SubItems("HasTask").Appearance.Image = My.Resources.comment
                End If
                If Val(dr("HasAttachement") & "") > 0 Then
                    Itm.SubItems("HasAttachement").Appearance.Image = My.Resources.attachment_16
                End If
                If Val(dr("HasEvent") & "") > 0 Then
                    Itm.SubItems("HasEvent").Appearance.Image = My.Resources.schedule_12
                End If
            End While
            ' The refill cleared the selection, so Edit and Delete are recomputed.
            Call SetButtonLayout()

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            ' Runs on success and failure alike: it releases the reader and ends the update before
            ' unlocking the controls.
            If dr IsNot Nothing Then dr.Close()
            lstPartners.EndUpdate()
            Me.pnRefreshIndicator.Visible = False
            lstPartners.Enabled = True
            Me.UltraToolbarsManager1.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Maps priorities 0 to 4 to colors; any other value falls back to Black.
    ''' </summary>
    Private Function GetPriorityColor(ByVal P As Integer) As Color
        Select Case (P)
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
    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Select Case (e.Tool.Key)
            Case "Edit"
                If lstPartners.SelectedItems.Count = 1 Then
                    ' Edit acts only on a single selection; with none or several it does nothing.
                    ProjectCore.ProjectPartners.Edit(Me.ParentForm, CInt(lstPartners.SelectedItems(0).Key), True)
                End If
            Case "Refresh"
                Call LoadFormInternal()
            Case "Add"
                ProjectCore.ProjectPartners.Add(Me.ParentForm, True)
            Case "Delete"
                ' After confirmation only the first selected item is deleted. The list reloads
                ' only when Delete returns True.
                If MsgBox("Opravdu odstranit?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
                If ProjectCore.ProjectPartners.Delete(CInt(Val(lstPartners.SelectedItems(0).Key))) Then
                    Call LoadFormInternal()
                End If
            Case "Merge"
                ' The first selected partner is the merge target. Selecting IDs 5, 8 and 9 moves
                ' the items of 8 and 9 to 5 and deletes 8 and 9. With one selected, the loop is
                ' skipped and only the reload runs.
                If lstPartners.SelectedItems.Count = 0 Then Exit Sub
                If MsgBox("Opravdu sloučit?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
                Dim Base As Integer = CInt(lstPartners.SelectedItems(0).Key)
                For i As Integer = 1 To lstPartners.SelectedItems.Count - 1
                    Call MergePartners(Base, CInt(lstPartners.SelectedItems(i).Key))
                Next
                Call LoadFormInternal()

        End Select
    End Sub
    ''' <summary>
    ''' One batch repoints PROJECT_Items and then deletes the merged partner. Errors are shown, not
    ''' rethrown, so the caller's loop carries on with the next partner.
    ''' </summary>
    Private Sub MergePartners(ByVal IDBase As Integer, ByVal IDToMerge As Integer)
        Dim Com As New SqlClient.SqlCommand
        Try
            Com.Connection = Core.NETCore.Database.Connection
            Com.CommandText = " UPDATE PROJECT_Items SET IDPartner=" & IDBase & " WHERE IDPartner=" & IDToMerge & _
                                "  DELETE PROJECT_Partners  WHERE ID=" & IDToMerge & " "

            Com.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            Core.NETCore.Database.Close(Com)
        End Try
    End Sub
    ''' <summary>
    ''' A double-click opens the editor for that row's partner ID, whatever the current selection
    ''' count.
    ''' </summary>
    Private Sub lstTasks_ItemDoubleClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinListView.ItemDoubleClickEventArgs) Handles lstPartners.ItemDoubleClick
        Dim PartnerID As Integer = CInt(Val(e.Item.Key))
        ProjectCore.ProjectPartners.Edit(Me.ParentForm, PartnerID, True)
    End Sub
    ''' <summary>
    ''' Only Edit and Delete depend on the selection; Add, Refresh and Merge keep their own state.
    ''' </summary>
    Private Sub SetButtonLayout()
        If lstPartners.SelectedItems.Count = 1 Then
            UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = True
            UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = True
        Else
            UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = False
            UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = False
        End If
    End Sub
    Private Sub lstTasks_ItemSelectionChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinListView.ItemSelectionChangedEventArgs) Handles lstPartners.ItemSelectionChanged
        Call SetButtonLayout()
    End Sub
    ''' <summary>
    ''' Both the changing and changed selection events recompute the buttons.
    ''' </summary>
    Private Sub lstTasks_ItemSelectionChanging(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinListView.ItemSelectionChangingEventArgs) Handles lstPartners.ItemSelectionChanging
        Call SetButtonLayout()
    End Sub
    Private Sub Eh_OnPartnerChange(ByVal PartnerID As Integer) Handles Eh.OnPartnerChange
        ' Skips the reload once the form is disposed, since the shared event source can still
        ' raise events after the form closes.
        If Not IsDisposed Then
            Call LoadFormInternal()
        End If
    End Sub

    Private Sub frmPartners_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call LoadForm()
    End Sub

    ''' <summary>
    ''' The clear button empties the search and reloads the full list.
    ''' </summary>
    Private Sub txtHledani_EditorButtonClick(sender As Object, e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles txtHledani.EditorButtonClick
        txtHledani.Text = ""
        Call LoadFormInternal()
    End Sub
    Private Sub txtHledani_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtHledani.KeyPress
        ' Only Enter (character 13) starts a search; typing alone does not reload.
        If Asc(e.KeyChar) = 13 Then
            Call LoadFormInternal()
        End If
    End Sub
    ''' <summary>
    ''' The clear button is visible only while there is search text to clear.
    ''' </summary>
    Private Sub txtHledani_ValueChanged(sender As Object, e As EventArgs) Handles txtHledani.ValueChanged
        If txtHledani.Text.Length > 0 Then
            txtHledani.ButtonsRight("clear").Visible = True
        Else
            txtHledani.ButtonsRight("clear").Visible = False
        End If

    End Sub
End Class
