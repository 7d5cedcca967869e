Imports System.Data.SqlClient
Public Class ctlTemplateItems
    ''' <summary>
    ''' Holds the template whose items are shown; it stays -1 until the public LoadForm(IDTemplate)
    ''' sets it, and it is concatenated into the SQL that loads items and numbers new ones.
    ''' </summary>
    Private iIDTemplate As Integer = -1


    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Try
            Select Case e.Tool.Key
                Case "Add"

                    ' The UPDATE below targets a row with this ID, so it relies on NewID having
                    ' already created that row in PROJECT_Templates_Items.
                    Dim i As Integer = Core.NETCore.Database.NewID("PROJECT_Templates_Items")

                    ' Puts the new item last in the template: the index is the template's highest
                    ' TaskIndex plus one, and isnull turns an empty template's NULL maximum into
                    ' 0. Example: existing indices 0 to 3 give the new item 4, and an empty
                    ' template gives 1.
                    Dim sql As New SqlCommand("UPDATE PROJECT_Templates_Items SET TaskIndex =isnull((SELECT Max(TaskIndex) FROM PROJECT_Templates_Items WHERE IDTemplate=" & iIDTemplate & ") ,0) + 1 WHERE ID=" & i, Core.NETCore.Database.Connection)
                    sql.ExecuteNonQuery()
                    Core.NETCore.Database.Close(sql)


                    ' True opens the dialog for the newly created row i; the grid reloads only
                    ' when the dialog returns OK.
                    Dim f As New addTemplateItem(True, i, iIDTemplate)
                    If f.ShowDialog = Windows.Forms.DialogResult.OK Then
                        LoadForm()

                    End If
                Case "Edit"


                    ' Only the first selected row is edited; with nothing selected, Rows(0) throws
                    ' and the Catch below shows the message instead.
                    Dim iID As Integer = UltraGrid1.Selected.Rows(0).Cells("ID").Value
                    Dim f As New addTemplateItem(False, iID, iIDTemplate)

                    If f.ShowDialog = Windows.Forms.DialogResult.OK Then
                        LoadForm()

                    End If
                Case "Delete"


                    ' Removes the first selected row by its ID, passed as a parameter, then
                    ' reloads so the grid no longer shows it.
                    Dim sql As New SqlCommand("DELETE PROJECT_Templates_Items WHERE ID=@ID", Core.NETCore.Database.Connection)
                    sql.Parameters.AddWithValue("@ID", UltraGrid1.Selected.Rows(0).Cells("ID").Value)

                    sql.ExecuteNonQuery()
                    Core.NETCore.Database.Close(sql)
                    LoadForm()


                Case "Refresh"
                    LoadForm()
                ' Each move writes new TaskIndex values to the database, and LoadForm then
                ' re-reads the rows ordered by TaskIndex so the grid shows the new order.
                Case "goUp"
                    MoveUp()
                    LoadForm()
                Case "GoDown"
                    MoveDown()
                    LoadForm()
            End Select

        Catch ex As Exception
            MsgBox("Chyba v: " & System.Reflection.MethodBase.GetCurrentMethod.ToString & vbCrLf & ex.Message.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Renumbers every row 0..n-1 in display order and swaps each selected row with the row now holding the position above,
    ''' so the top row stays put. Example: A, B, C with B selected end as A=1, B=0, C=2. No skip is
    ''' needed because the row above is never visited again.
    ''' </summary>
    Private Sub MoveUp()
        Try
            For X As Integer = 0 To UltraGrid1.Rows.Count - 1
                UltraGrid1.Rows.Item(X).Cells.Item("TaskIndex").Value = X
                If UltraGrid1.Rows.Item(X).Selected = True AndAlso X > 0 Then
                    For Y As Integer = 0 To X - 1
                        If Val(UltraGrid1.Rows.Item(Y).Cells.Item("TaskIndex").Value) = X - 1 Then
                            UltraGrid1.Rows.Item(Y).Cells.Item("TaskIndex").Value = X
                        End If
                    Next
                    UltraGrid1.Rows.Item(X).Cells.Item("TaskIndex").Value = X - 1

                End If

            Next
            SaveSortIndex()
        Catch ex As Exception
            MsgBox("Chyba v: " & System.Reflection.MethodBase.GetCurrentMethod.ToString & vbCrLf & ex.Message.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Renumbers rows 0..n-1 in display order and swaps each selected row with the one below. X +=
    ''' 1 skips the row just moved up so the next pass does not overwrite its new index. Example: A,
    ''' B, C with A selected end as B=0, A=1, C=2. A selected last row stays put, and of two
    ''' adjacent selected rows only the upper one moves.
    ''' </summary>
    Private Sub MoveDown()
        Try

            For X As Integer = 0 To UltraGrid1.Rows.Count - 1
                UltraGrid1.Rows.Item(X).Cells.Item("TaskIndex").Value = X

                If UltraGrid1.Rows.Item(X).Selected = True AndAlso X < UltraGrid1.Rows.Count - 1 Then
                    UltraGrid1.Rows.Item(X).Cells.Item("TaskIndex").Value = X + 1
                    UltraGrid1.Rows.Item(X + 1).Cells.Item("TaskIndex").Value = X
                    X += 1


                End If

            Next
            SaveSortIndex()

        Catch ex As Exception
            MsgBox("Chyba v: " & System.Reflection.MethodBase.GetCurrentMethod.ToString & vbCrLf & ex.Message.ToString)
        End Try

    End Sub
    Private Sub SaveSortIndex()
        Dim sql As New SqlCommand()
        Try

            Dim selRowID As Integer
            Dim X As Integer
            Try
                selRowID = Val(UltraGrid1.Selected.Rows(0).Cells(0).Text)
            Catch
                selRowID = -1
            End Try


            sql.Connection = Core.NETCore.Database.Connection
            For X = 0 To UltraGrid1.Rows.Count - 1
                ' Val turns an empty or non-numeric cell into 0, so such a row is saved with index
                ' 0.
                sql.CommandText = "UPDATE PROJECT_Templates_Items " & _
                                  "SET TaskIndex=" & Val(UltraGrid1.Rows.Item(X).Cells("TaskIndex").Value) & " " & _
                                  "WHERE ID=@ID "
                sql.Parameters.Clear()
                sql.Parameters.AddWithValue("@ID", UltraGrid1.Rows.Item(X).Cells("ID").Value)
                sql.ExecuteNonQuery()
            Next


        Catch ex As Exception
            MsgBox("Chyba v: " & System.Reflection.MethodBase.GetCurrentMethod.ToString & vbCrLf & ex.Message.ToString)
        Finally
            ' Closing in Finally releases the command even when an update fails partway.
            Core.NETCore.Database.Close(sql)
        End Try

    End Sub

    ''' <summary>
    ''' Public entry point: records the template and loads its items.
    ''' </summary>
    Public Sub LoadForm(ByVal IDTemplate As Integer)
        iIDTemplate = IDTemplate
        LoadForm()
    End Sub

    Private Sub LoadForm()
        Dim DBAdapt As SqlDataAdapter
        Dim DBDataSetu As New DataSet

        Try


            ' Remembers the single selected item so it can be reselected after the grid is
            ' rebound; with zero or several rows selected, nothing is restored.
            Dim selID As Integer = -1
            If UltraGrid1.Selected.Rows.Count = 1 Then
                selID = UltraGrid1.Selected.Rows(0).Cells("ID").Value
            End If


            ' Self-join on IDPredecessor adds the predecessor's name, and LEFT JOIN keeps items
            ' that have no predecessor, with a NULL name. Ordering by TaskIndex matters because
            ' MoveUp and MoveDown derive the new indices from row positions. Any
            ' DependentOnThirdParty value other than 1, NULL included, shows as NO.
            DBAdapt = New SqlDataAdapter("SELECT " & _
                                         "            PROJECT_Templates_Items.ID ," & _
                                         "           PROJECT_Templates_Items.IDTemplate ," & _
                                         "           PROJECT_Templates_Items.IDPredecessor ," & _
                                         "           PROJECT_Templates_Items.TaskIndex ," & _
                                         "            Predec.TaskName as PredecessorName, " & _
                                         "           PROJECT_Templates_Items.TaskName ," & _
                                         "           PROJECT_Templates_Items.TaskGroup ," & _
                                         "           PROJECT_Templates_Items.Duration_Days as MaxDays," & _
                                         "           PROJECT_Templates_Items.Duration_Hours as WorkHours," & _
                                         "           CASE WHEN PROJECT_Templates_Items.DependentOnThirdParty =1 THEN 'YES' ELSE 'NO' END as ThirdPartyTask " & _
                                         " FROM " & _
                                         "                PROJECT_Templates_Items " & _
                                         "            LEFT JOIN (SELECT ID, TaskName FROM PROJECT_Templates_Items ) Predec " & _
                                         "           ON PROJECT_Templates_Items.IDPredecessor=Predec.ID WHERE " & _
                                         "              PROJECT_Templates_Items.IDTemplate=" & iIDTemplate & " order by " & _
                                         "             TaskIndex " _
                                           , Core.NETCore.Database.Connection)


            DBAdapt.Fill(DBDataSetu)

            ' Rebinding replaces all grid rows, which is why the selection is restored below.
            UltraGrid1.DataSource = DBDataSetu


            Dim k As Infragistics.Win.UltraWinGrid.UltraGridRow
            For Each k In UltraGrid1.Rows

                ' selID stays -1 when nothing was selected, so the check then matches no row and
                ' nothing is reselected.
                If k.Cells("ID").Value = selID Then
                    k.Selected = True
                    k.Activate()
                End If
            Next

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)

        Finally
            Core.NETCore.Database.Close(DBAdapt)
        End Try
    End Sub

    Public Sub SetButtonLayout()

    End Sub

    Private Sub UltraGrid1_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid1.InitializeLayout
        ' Selecting whole rows on click keeps Selected.Rows(0), which the toolbar actions read,
        ' filled.
        e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns

        With e.Layout.Bands(0)

            ' Going by the query's column order, columns 0 to 3 are ID, IDTemplate, IDPredecessor
            ' and TaskIndex; they stay in the data and the code still reads ID and TaskIndex by
            ' name.
            .Columns(0).Hidden = True
            .Columns(1).Hidden = True
            .Columns(2).Hidden = True
            .Columns(3).Hidden = True


            ' Clearing first keeps the MaxDays and WorkHours sums from being added twice if the
            ' layout is initialized again.
            .Summaries.Clear()
            .Summaries.Add(Infragistics.Win.UltraWinGrid.SummaryType.Sum, .Columns("MaxDays"), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
            .Summaries.Add(Infragistics.Win.UltraWinGrid.SummaryType.Sum, .Columns("WorkHours"), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)


        End With
    End Sub


End Class
