' Shows the project resources of one partner in a grid, or those with no partner when the partner
' id is -1, and offers toolbar commands to add, edit, delete and refresh them. LoadForm(IDPartner)
' stores the partner id, and every later reload and dialog choice reuses that stored value. Add
' and edit open one of two dialogs, chosen by whether the id is -1, and reload the grid after OK.
' Edit and Delete are enabled whenever a row is selected, rechecked after each load and selection
' change.
Imports Core

Public Class ctlProjectUsers
    ''' <summary>
    ''' -1 means resources without a partner; the query maps a null IDPartner to -1 so those rows
    ''' match this default.
    ''' </summary>
    Private iIDPartner As Integer = -1

#Region "MENU"

    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Try
            Select Case e.Tool.Key

                Case "Add"
                    If iIDPartner = -1 Then
                        ' A fresh ID is taken before the dialog opens and passed with True,
                        ' whereas edits pass the existing row ID with False.
                        Using Q As New addProjectUserInternal(NETCore.Database.NewID("PROJECT_Resources"), iIDPartner, True)
                            If Q.ShowDialog = Windows.Forms.DialogResult.OK Then LoadForm()
                        End Using
                    Else
                        Using Q As New addProjectUserPartner(NETCore.Database.NewID("PROJECT_Resources"), iIDPartner, True)
                            If Q.ShowDialog = Windows.Forms.DialogResult.OK Then LoadForm()
                        End Using
                    End If

                Case "Edit"
                    If iIDPartner = -1 Then
                        ' Uses the first selected row; SetButtonLayout disables Edit whenever no
                        ' row is selected.
                        Using Q As New addProjectUserInternal(UltraGrid1.Selected.Rows(0).Cells("ID").Value, iIDPartner, False)
                            If Q.ShowDialog = Windows.Forms.DialogResult.OK Then LoadForm()
                        End Using
                    Else
                        Using Q As New addProjectUserPartner(UltraGrid1.Selected.Rows(0).Cells("ID").Value, iIDPartner, False)
                            If Q.ShowDialog = Windows.Forms.DialogResult.OK Then LoadForm()
                        End Using
                    End If

                Case "Delete"
                    If MsgBox("Opravdu odstranit", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                        ' If ExecuteNonQuery throws, the Finally still closes the command, the
                        ' outer Catch reports the error and the reload below is skipped.
                        Dim command As New SqlClient.SqlCommand("DELETE PROJECT_Resources WHERE ID=@ID " & _
                        "", NETCore.Database.Connection)
                        Try
                            command.Parameters.AddWithValue("@ID", UltraGrid1.Selected.Rows(0).Cells("ID").Value)
                            command.ExecuteNonQuery()
                        Finally
                            NETCore.Database.Close(command)
                        End Try

                        LoadForm()
                    End If

                Case "Refresh"
                    LoadForm()

            End Select

        Catch ex As Exception
            ' Any failure in a toolbar command lands here, showing the current method's signature
            ' and the exception message.
            MsgBox("Chyba v: " & System.Reflection.MethodInfo.GetCurrentMethod.ToString + vbNewLine + ex.Message.ToString)
        End Try
    End Sub

#End Region

#Region "GRID"

    ''' <summary>
    ''' Public entry point that sets the partner scope, then reloads.
    ''' </summary>
    Public Sub LoadForm(ByVal IDPartner As Integer)

        Me.iIDPartner = IDPartner
        LoadForm()

    End Sub

    Private Sub LoadForm()

        Try
            ' The stored integer is concatenated into the filter; for example iIDPartner = 7 lists
            ' rows whose IDPartner is 7, sorted by Name.
            UltraGrid1.LoadData("SELECT             PROJECT_Resources.ID ,                           PROJECT_Resources.Name ,                           PROJECT_Resources.Info FROM                 PROJECT_Resources  WHERE" & vbTab & vbTab & vbTab & vbTab & "isnull(PROJECT_Resources.IDPartner,-1) = " & iIDPartner & " ORDER BY        Name ", True)
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            ' Runs in Finally so the buttons match the grid's selection even when loading fails.
            SetButtonLayout()
        End Try

    End Sub

    Sub SetButtonLayout()

        If UltraGrid1.Selected.Rows.Count = 0 Then
            UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = False
            UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = False
        Else
            UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = True
            UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = True
        End If

    End Sub

    Private Sub UltraGrid1_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid1.InitializeLayout
        e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        With e.Layout.Bands(0)
            ' Hides the first column, the ID from the query, which stays readable through
            ' Cells("ID").
            .Columns(0).Hidden = True
        End With

    End Sub

    ''' <summary>
    ''' Handles the grid's own edit event with the same dialog choice as the toolbar Edit command.
    ''' </summary>
    Private Sub UltraGrid1_OnEdit() Handles UltraGrid1.OnEdit
        If iIDPartner = -1 Then
            Using Q As New addProjectUserInternal(UltraGrid1.Selected.Rows(0).Cells("ID").Value, iIDPartner, False)
                If Q.ShowDialog = Windows.Forms.DialogResult.OK Then LoadForm()
            End Using
        Else
            Using Q As New addProjectUserPartner(UltraGrid1.Selected.Rows(0).Cells("ID").Value, iIDPartner, False)
                If Q.ShowDialog = Windows.Forms.DialogResult.OK Then LoadForm()
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Keeps Edit and Delete in step with the current selection.
    ''' </summary>
    Private Sub UltraGrid1_OnSelectionChange() Handles UltraGrid1.OnSelectionChange
        SetButtonLayout()
    End Sub

#End Region


End Class
