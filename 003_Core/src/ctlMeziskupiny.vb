' Shows the SKLAD_Produkty_CIS_Meziskupiny table in a grid and lets the user add, edit, delete,
' export and refresh its rows from a toolbar. Nacist loads the rows into a DataSet bound to Grd.
' Add and Edit open addMeziskupina and reload the grid after an OK result. Delete removes the row
' and its linked rows, then reloads. Set_Tlacitka re-checks the Edit and Delete buttons after
' loading, layout, mouse or key release and selection changes, so they are enabled only while a
' row is selected.
Imports Core.NETCore
Imports Core.NETCore.UserInterface
Imports Core.NETCore.EventsPrivate.UI
Imports Core.NETCore.Exporting
Imports Core.CurrentConnection

Public Class ctlMeziskupiny
    Public Sub Nacist()
        ' DoEvents before and after the cursor change lets the wait cursor paint before the
        ' blocking query runs.
        Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        MainForm.GetNew.SetCursor(Cursors.WaitCursor)
        Application.DoEvents()
        Try
            Dim str As String
            str = "SELECT     SKLAD_Produkty_CIS_Meziskupiny.ID, " & _
           "           SKLAD_Produkty_CIS_Meziskupiny.Nazev, " & _
           "           SKLAD_Produkty_CIS_Meziskupiny.Popis , " & _
           "           SKLAD_Produkty_CIS_Meziskupiny.Rabat " & _
           " FROM       SKLAD_Produkty_CIS_Meziskupiny " & _
           "ORDER BY Nazev "
            Dim ds As New DataSet
            Dim da As New SqlClient.SqlDataAdapter(str, Database.Connection)
            ' The table name "tbl" must match the member name passed to SetDataBinding.
            da.Fill(ds, "tbl")
            Grd.SetDataBinding(ds, "tbl")
            Database.Close(da)
            ' The buttons are re-evaluated against the selection of the newly bound data.
            Set_Tlacitka()

        Catch ex As Exception
            ' In the Events interface, errors go to the event list instead of a message box.
            If mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If

        End Try
        ' The Catch does not rethrow, so the cursors are restored whether or not loading failed.
        Application.DoEvents()
        Me.Cursor = Cursors.Default
        MainForm.GetNew.SetCursor(Cursors.Default)
        Application.DoEvents()
    End Sub
    Private Sub Add()
        Try
            ' A new ID is reserved before the dialog opens and is passed with True, while Edit
            ' passes an existing ID with False.
            Dim id As Integer = Database.NewID("SKLAD_Produkty_CIS_Meziskupiny")
            Dim Frm As New addMeziskupina(id, True)
            If Frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                Nacist()
            End If

        Catch ex As Exception
            If mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If

        End Try
    End Sub
    Private Sub Edit()
        Try
            ' The ID comes from the first selected row. With no selection, Rows(0) throws and the
            ' Catch below reports it.
            Dim id As Integer = CInt(Grd.Selected.Rows(0).Cells("ID").Value)
            Dim Frm As New addMeziskupina(id, False)
            If Frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                Nacist()
            End If

        Catch ex As Exception
            If mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If

        End Try
    End Sub
    Private Sub Delete()
        ' Delete has no Try of its own, so a database error propagates to the ToolClick handler's
        ' Catch.
        If MsgBox("Opravdu odstranit označenou položku?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        ' One batch runs two deletes with the same @ID: the group row itself, then every
        ' SKLAD_Produkty_Meziskupiny row whose ID_Meziskupina points to it.
        Dim cmd As New SqlClient.SqlCommand("DELETE " & _
        "        SKLAD_Produkty_CIS_Meziskupiny " & _
        "WHERE          ID=@ID" & _
        " DELETE " & _
        "        SKLAD_Produkty_Meziskupiny " & _
        "WHERE          ID_Meziskupina=@ID" & _
        " ", Database.Connection)
        ' Val turns the cell value into a Double, so an ID of 12 is sent as 12.0.
        cmd.Parameters.AddWithValue("@ID", Val(Grd.Selected.Rows(0).Cells("ID").Value))
        cmd.ExecuteNonQuery()
        Database.Close(cmd)
        Nacist()
    End Sub

    Private Sub Grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd.InitializeLayout
        ' A click selects the whole row, and only one row at a time, so Selected.Rows(0) in Edit
        ' and Delete is the only selected row.
        e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        e.Layout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        ' Columns(0) is ID because ID is the first field in the SELECT, so reordering the query
        ' would hide a different column.
        e.Layout.Bands(0).Columns(0).Hidden = True
        e.Layout.Bands(0).Columns("Nazev").Header.Caption = "Název"
        e.Layout.Bands(0).Columns("Popis").Header.Caption = "Popis"
        e.Layout.Bands(0).Columns("Rabat").Header.Caption = "Rabat (%)"
        e.Layout.Bands(0).Columns("Rabat").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
        ' Rabat always shows two decimals, so 5 displays as 5.00 and 12.5 as 12.50.
        e.Layout.Bands(0).Columns("Rabat").Format = "#0.00"
        e.Layout.Bands(0).Columns("Nazev").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
        e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Set_Tlacitka()
    End Sub
    Private Sub grd_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Grd.MouseUp
        Set_Tlacitka()
    End Sub
    Private Sub grd_KeyUp(sender As Object, e As KeyEventArgs) Handles Grd.KeyUp
        Set_Tlacitka()
    End Sub
    ''' <summary>
    ''' Keeps Edit and Delete from acting on an empty selection. The Add, Export and Refresh buttons
    ''' are not changed here.
    ''' </summary>
    Private Sub Set_Tlacitka()
        If Grd.Selected.Rows.Count = 0 Then
            UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = False
            UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = False
        Else
            UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = True
            UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = True
        End If
    End Sub
    Private Sub Grd_DoubleClick(sender As Object, e As System.EventArgs) Handles Grd.DoubleClick
        Try
            ' Opens the editor only when exactly one row is selected. Any exception is swallowed
            ' silently here.
            If Grd.Selected.Rows.Count = 1 Then
                Edit()
            End If
        Catch
        End Try
    End Sub
    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Try
            ' Each case string must match the Key of a tool defined in UltraToolbarsManager1. A
            ' key with no matching case does nothing.
            Select Case e.Tool.Key
                Case "Add"
                    Add()
                Case "Edit"
                    Edit()
                Case "Delete"
                    Delete()
                Case "Export"
                    ' The whole grid is exported with an empty second argument.
                    DataExporter.ExportGrid(Grd, "", Enums.ExportVyber.Vse)
                Case "Refresh"
                    Nacist()
            End Select
        Catch ex As Exception
            If mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The grid's own OnEdit event opens the same editor as the Edit button.
    ''' </summary>
    Private Sub Grd_OnEdit() Handles Grd.OnEdit
        Edit()
    End Sub

    ''' <summary>
    ''' Selection changes raised by the grid itself refresh the button states as well.
    ''' </summary>
    Private Sub Grd_OnSelectionChange() Handles Grd.OnSelectionChange
        Set_Tlacitka()
    End Sub

End Class
