' Lists the rows of PROJECT_Templates in a grid and runs add, edit, delete and refresh from
' toolbar clicks and from the grid's own edit event. Add and edit open the addTemplate dialog. A
' new template gets True and a fresh ID, and an existing one gets False and the selected row's ID.
' An OK result reloads the grid. LoadForm always ends in SetButtonLayout, so Edit and Delete are
' enabled only while a row is selected.
Imports Core

Public Class ctlTemplates

    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Try
            ' Any exception from a case, such as reading a selected row when none exists, is
            ' caught below and shown with the current method's name.
            Select Case e.Tool.Key
                Case "Add" 'Template
                    Dim frm As New addTemplate(True, Core.NETCore.Database.NewID("PROJECT_Templates"))
                    If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        LoadForm()
                    End If
                Case "Edit" 'Edit Template
                    Dim frm As New addTemplate(False, UltraGrid1.Selected.Rows(0).Cells("ID").Value)
                    If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        LoadForm()
                    End If
                Case "Delete" 'Delete Template'
                    ' Both DELETE statements run as one batch and share the @ID parameter, so the
                    ' template and its items are removed together.
                    Dim cmd As New SqlClient.SqlCommand("DELETE PROJECT_Templates WHERE ID=@ID" & " " & _
                                                        "DELETE PROJECT_Templates_Items WHERE IDTemplate=@ID" & " " & "", Core.NETCore.Database.Connection)
                    Try
                        cmd.Parameters.AddWithValue("@ID", UltraGrid1.Selected.Rows(0).Cells("ID").Value)
                        cmd.ExecuteNonQuery()
                    Finally
                        ' Closing in Finally releases the command even when the delete throws; in
                        ' that case the outer Catch runs and LoadForm is skipped.
                        Core.NETCore.Database.Close(cmd)
                    End Try
                    LoadForm()
                Case "Refresh"
                    LoadForm()
            End Select
        Catch ex As Exception
            MsgBox("Chyba v: " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & vbCrLf & ex.Message.ToString)
        End Try
    End Sub

    Sub LoadForm()
        Try
            UltraGrid1.LoadData("SELECT * FROM PROJECT_Templates ", True)
            UltraGrid1.DisplayLayout.PerformAutoResizeColumns(False, Infragistics.Win.UltraWinGrid.PerformAutoSizeType.VisibleRows, True)
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            ' Because this runs in Finally, the toolbar buttons follow the grid's selection even
            ' when loading fails.
            SetButtonLayout()
        End Try
    End Sub

    Sub SetButtonLayout()
        ' Edit and Delete read Selected.Rows(0), so they are disabled whenever nothing is
        ' selected.
        If UltraGrid1.Selected.Rows.Count = 0 Then
            UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = False
            UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = False
        Else
            UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = True
            UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = True
        End If
    End Sub

    Private Sub UltraGrid1_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid1.InitializeLayout
        ' With RowSelect, a clicked cell selects its whole row, which puts it in Selected.Rows for
        ' the edit and delete paths.
        e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
    End Sub

    Private Sub UltraGrid1_OnEdit() Handles UltraGrid1.OnEdit
        ' Same edit flow as the toolbar's Edit case, started from the grid itself.
        Dim frm As New addTemplate(False, UltraGrid1.Selected.Rows(0).Cells("ID").Value)
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            LoadForm()
        End If
    End Sub

    Private Sub UltraGrid1_OnSelectionChange() Handles UltraGrid1.OnSelectionChange
        SetButtonLayout()
    End Sub
End Class
