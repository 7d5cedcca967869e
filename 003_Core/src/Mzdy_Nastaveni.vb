' Shows the rows of GLOBAL_PERSONALISTIKA_MZDY_Nastaveni in an Infragistics grid and lets the user
' add, edit, delete and export them. Nacist queries the table into a DataSet and binds it to Grd.
' The grid's InitializeLayout and InitializeRow events then format the columns and fill the
' computed Stav column for each row. Add and Edit open Add_Mzdy_Nastaveni as a dialog and call
' Nacist again only when it returns OK, while Delete runs SQL directly and then reloads.
' Set_Tlacitka keeps the toolbar and menu buttons in step with the selection, and the iReadOnly
' flag set through ReadOnlyList blocks Add, Edit and Delete.
Imports Core.NETCore
Imports Core.NETCore.UserInterface

Public Class Mzdy_Nastaveni

    ''' <summary>
    ''' When True, Add, Edit and Delete show a message and return before doing anything; export and
    ''' refresh stay available.
    ''' </summary>
    Private iReadOnly As Boolean = False

    ''' <summary>
    ''' Reloads the grid from the database and re-applies button state; it runs after every
    ''' successful add, edit or delete and from the refresh menu. The wait cursor is set on both
    ''' this control and MainForm and is reset after the Try block, so it is restored even when the
    ''' query fails.
    ''' </summary>
    Public Sub Nacist()
        Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        MainForm.GetNew().SetCursor(Cursors.WaitCursor)
        Application.DoEvents()
        Try
            Dim sSQL As String
            Dim Adapter As SqlClient.SqlDataAdapter
            Dim Ds As DataSet
            ' Stav comes back as an empty string only to give the grid a column to fill;
            ' Grd_InitializeRow writes its text for each row. Sorting by DatumOd descending puts
            ' the latest start date first.
            sSQL = "SELECT      ID,            DatumOd,             DatumDo,            '' as Stav FROM       GLOBAL_PERSONALISTIKA_MZDY_Nastaveni             "
            sSQL = sSQL & "  ORDER BY DatumOd Desc "
            Adapter = New SqlClient.SqlDataAdapter(sSQL, Database.Connection)
            Ds = New DataSet
            Adapter.Fill(Ds, "Tbl")
            ' The grid's click action is EditAndSelectText, so the two date columns are locked
            ' here to stop in-place edits; changes go through the Add_Mzdy_Nastaveni dialog
            ' instead.
            Ds.Tables(0).Columns("DatumOd").ReadOnly = True
            Ds.Tables(0).Columns("DatumDo").ReadOnly = True

            Grd.SetDataBinding(Ds, "Tbl")

            Database.Close(Adapter)

            ' Runs after binding so Edit and Delete are enabled according to the selection on the
            ' freshly bound rows.
            Set_Tlacitka()

        Catch ex As Exception
            ' Users with the Events interface get a logged event instead of a message box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString() & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString() & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
        Application.DoEvents()
        Me.Cursor = Cursors.Default
        MainForm.GetNew().SetCursor(Cursors.Default)
        Application.DoEvents()
    End Sub


    ''' <summary>
    ''' Runs when the grid lays out its bound data: it hides the ID column and sets captions,
    ''' alignment and date format. Any error is reported through UI.RaiseErr with the Err
    ''' description.
    ''' </summary>
    Private Sub Grd_InitializeLayout(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd.InitializeLayout

        Try

            e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText

            e.Layout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            e.Layout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
            e.Layout.Override.DefaultRowHeight = 4
            e.Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Free
            e.Layout.Grid.Height = 0

            e.Layout.Override.CellSpacing = 0
            e.Layout.Override.CellPadding = 0
            e.Layout.Bands(0).Override.CellAppearance.BorderColor = Color.LightGray
            e.Layout.Bands(0).Override.RowAppearance.BorderColor = Color.LightGray
            e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns

            e.Layout.Bands(0).ColHeadersVisible = True
            e.Layout.Bands(0).ColHeaderLines = 1
            e.Layout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti


            ' Column 0 is ID, the first column in Nacist's SELECT; it stays in the data so Edit
            ' and Delete can read it.
            e.Layout.Bands(0).Columns(0).Hidden = True

            e.Layout.Bands(0).Columns("DatumOd").Header.Caption = "Platné od"
            e.Layout.Bands(0).Columns("DatumDo").Header.Caption = "Platné do"
            e.Layout.Bands(0).Columns("Stav").Header.Caption = "Stav"



            e.Layout.Bands(0).Columns("DatumOd").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
            e.Layout.Bands(0).Columns("DatumDo").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
            e.Layout.Bands(0).Columns("Stav").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center

            ' The format shows day and month as numbers, then the month name in brackets, then the
            ' four-digit year.
            e.Layout.Bands(0).Columns("DatumOd").Format = "dd.MM (MMMM) yyyy"
            e.Layout.Bands(0).Columns("DatumDo").Format = "dd.MM (MMMM) yyyy"
            e.Layout.Bands(0).Columns("Stav").Format = ""


        Catch
            UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, True)
        End Try
    End Sub

    ''' <summary>
    ''' Fills Stav by comparing the row's dates with the current time. For non-null dates exactly
    ''' one branch matches: a row ending before now is past, one starting after now is future, and
    ''' anything else spans now. For example, a row starting last month and ending next month passes
    ''' the first test and is marked active in crimson.
    ''' </summary>
    Private Sub Grd_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles Grd.InitializeRow

        ' Any exception is swallowed, so the row keeps the empty Stav value from the query and its
        ' default colour.
        Try
            If (e.Row.Cells("DatumOd").Value <= Now And e.Row.Cells("DatumDo").Value >= Now) Then
                e.Row.Cells("Stav").Value = "Aktivní nastavení"
                e.Row.Cells("Stav").Appearance.ForeColor = Color.Crimson
            ElseIf e.Row.Cells("DatumDo").Value < Now Then
                e.Row.Cells("Stav").Value = "Minulé nastavení"
                e.Row.Cells("Stav").Appearance.ForeColor = Color.Gray
            ElseIf e.Row.Cells("DatumOd").Value > Now Then
                e.Row.Cells("Stav").Value = "Budoucí nastavení"
                e.Row.Cells("Stav").Appearance.ForeColor = Color.RoyalBlue
            End If
        Catch

        End Try

    End Sub

    ''' <summary>
    ''' Enables Edit only for exactly one selected row, because Edit reads Rows(0) alone. Delete
    ''' loops over every selected row, so it stays enabled for two or more. With none selected, both
    ''' are off.
    ''' </summary>
    Private Sub Set_Tlacitka()

        Select Case Grd.Selected.Rows.Count
            Case 0
                UltraToolbarsManager1.Tools.Item("Edit").SharedProps.Enabled = False
                UltraToolbarsManager1.Tools.Item("Delete").SharedProps.Enabled = False
                mn_Edit.Enabled = False
                mn_Delete.Enabled = False
            Case 1
                UltraToolbarsManager1.Tools.Item("Edit").SharedProps.Enabled = True
                UltraToolbarsManager1.Tools.Item("Delete").SharedProps.Enabled = True
                mn_Edit.Enabled = True
                mn_Delete.Enabled = True
            Case Else
                UltraToolbarsManager1.Tools.Item("Edit").SharedProps.Enabled = False
                UltraToolbarsManager1.Tools.Item("Delete").SharedProps.Enabled = True
                mn_Edit.Enabled = False
                mn_Delete.Enabled = True
        End Select


    End Sub

    ''' <summary>
    ''' Takes a new ID from Database.NewID before opening the dialog and passes True, whereas Edit
    ''' passes the selected row's ID and False. The grid is reloaded only when the dialog returns
    ''' OK.
    ''' </summary>
    Public Sub Add()
        If iReadOnly Then
            MsgBox("Uzamčeno pro editaci.", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim f As Add_Mzdy_Nastaveni
        f = New Add_Mzdy_Nastaveni(Database.NewID("GLOBAL_PERSONALISTIKA_MZDY_Nastaveni"), True)
        If f.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
        Nacist()
    End Sub


    Private Sub Edit()

        If iReadOnly Then
            MsgBox("Uzamčeno pro editaci.", MsgBoxStyle.Information)
            Exit Sub
        End If


        Dim f As Add_Mzdy_Nastaveni
        ' Uses the first selected row. Set_Tlacitka enables the Edit button and menu only when
        ' exactly one row is selected, and the double-click handler checks the same count.
        f = New Add_Mzdy_Nastaveni(CInt(Grd.Selected.Rows(0).Cells("ID").Value), False)
        If f.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
        Nacist()

    End Sub

    Private Sub Delete()

        If iReadOnly Then
            MsgBox("Uzamčeno pro editaci.", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' Nothing is deleted unless the user answers Yes.
        If MsgBox("Opravdu si přejete odstranit vybrané záznamy?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub

        Dim i As Integer
        Dim rst As New ADODB.Recordset

        ' One DELETE runs per selected row, read from the grid before Nacist rebinds it. An
        ' exception ends the loop, so earlier deletes stay and the reload is skipped here; the
        ' toolbar's Catch then reloads the grid and reports the error.
        For i = 0 To Grd.Selected.Rows.Count - 1
            rst.Open("DELETE GLOBAL_PERSONALISTIKA_MZDY_Nastaveni WHERE ID=" & CInt(Grd.Selected.Rows(i).Cells("ID").Value), CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Next

        Nacist()

    End Sub

    ''' <summary>
    ''' Dispatches toolbar tools by key, and a key not listed does nothing. Exceptions from any tool
    ''' end up in the Catch below; for Delete, the grid is reloaded first so it shows the rows that
    ''' were already removed.
    ''' </summary>
    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Try

            Select Case e.Tool.Key
                Case "Add"
                    Add()
                Case "Edit"
                    Edit()
                Case "Delete"
                    Delete()
                Case "Export"
                    ' Uses the same call as the Export menu item, so both exports produce the same
                    ' result.
                    Exporting.DataExporter.ExportGrid(Grd, "", Enums.ExportVyber.Vse)
            End Select
        Catch ex As Exception
            If e.Tool.Key = "Delete" Then Nacist()
            UI.RaiseErr(ex.Message, System.Reflection.MethodBase.GetCurrentMethod, True)
        End Try

    End Sub


    ''' <summary>
    ''' Opens Edit only when the double-click landed on a row or on an element inside one, so clicks
    ''' outside any row return early. It also requires exactly one selected row.
    ''' </summary>
    Private Sub Grd_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd.DoubleClick
        Dim grid As Infragistics.Win.UltraWinGrid.UltraGrid = CType(sender, Infragistics.Win.UltraWinGrid.UltraGrid)
        '' Get the UIElement that was double clicked on at its last location.
        Dim clickedElement As Infragistics.Win.UIElement = grid.DisplayLayout.UIElement.LastElementEntered

        '' If it's not a RowUIElement then return 
        Dim rowElement As Infragistics.Win.UltraWinGrid.RowUIElement
        If TypeOf clickedElement Is Infragistics.Win.UltraWinGrid.RowUIElement Then
            rowElement = CType(clickedElement, Infragistics.Win.UltraWinGrid.RowUIElement)

        Else
            rowElement = CType(clickedElement.GetAncestor(GetType(Infragistics.Win.UltraWinGrid.RowUIElement)), _
                                Infragistics.Win.UltraWinGrid.RowUIElement)
            If (rowElement Is Nothing) Then
                Return
            End If
        End If
        '' Now we do whatever processing we want with the row that was clicked on.
        If Grd.Selected.Rows.Count = 1 Then Edit()
    End Sub

    ''' <summary>
    ''' This handler and the KeyUp and MouseUp handlers below all re-run Set_Tlacitka. Button state
    ''' is therefore refreshed after each selection change and after each key or mouse release on
    ''' the grid.
    ''' </summary>
    Private Sub Grd_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles Grd.AfterSelectChange
        Set_Tlacitka()
    End Sub
    Private Sub Grd_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grd.KeyUp
        Set_Tlacitka()
    End Sub

    Private Sub Grd_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grd.MouseUp
        Set_Tlacitka()

    End Sub

    Private Sub mn_Export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mn_Export.Click
        Exporting.DataExporter.ExportGrid(Grd, "", Enums.ExportVyber.Vse)

    End Sub

    ''' <summary>
    ''' Has no read-only check, since it only reloads.
    ''' </summary>
    Private Sub mn_Refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mn_Refresh.Click
        Nacist()
    End Sub

    Private Sub mn_Upravit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mn_Edit.Click
        Edit()
    End Sub

    Private Sub mn_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mn_Add.Click
        Add()
    End Sub

    Private Sub mn_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mn_Delete.Click
        Delete()
    End Sub


    ''' <summary>
    ''' Exposes iReadOnly to the host. Setting it neither reloads nor changes the buttons; it takes
    ''' effect on the next Add, Edit or Delete attempt.
    ''' </summary>
    Public Property ReadOnlyList() As Boolean
        Get
            Return iReadOnly
        End Get
        Set(value As Boolean)
            iReadOnly = value
        End Set
    End Property

End Class
