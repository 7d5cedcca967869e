' Shows the rate records (ID, name, value) from the GLOBAL_DPH_Sazby table in a grid sorted by
' name, with the value shown as a percentage to two decimals. Toolbar clicks are routed to add,
' edit, delete, refresh and export. Each successful dialog or delete calls Nacist to reload the
' grid. Nacist then recomputes which toolbar buttons are enabled. Edit and Delete read the ID of
' the first selected row, so they depend on Set_Tlacitka keeping those buttons disabled when no
' row is selected.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports System.Data.SqlClient
Imports Core.CurrentConnection

Public Class DPHSazby

    ''' <summary>
    ''' Each call fills a fresh DataSet and rebinds the grid to it, replacing the previous data,
    ''' then refreshes the toolbar state to match the rebound grid.
    ''' </summary>
    Sub Nacist()
        Try
            Dim StrSql As String
            Dim ds As DataSet
            Dim da As SqlDataAdapter
            StrSql = "" & _
            "SELECT      ID," & _
            "            Nazev," & _
            "            Hodnota " & _
            "FROM       GLOBAL_DPH_Sazby " & _
            "ORDER BY   Nazev "
            ds = New DataSet
            da = New SqlDataAdapter(StrSql, NETCore.Database.Connection)
            da.Fill(ds, "Tbl")
            Me.Grd.SetDataBinding(ds, "Tbl")
            NETCore.Database.Close(da)

            Set_Tlacitka()

        Catch ex As Exception
            ' The Events interface gets the error as an event instead of a message box.
            If mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Column 0 is ID because of the SELECT column order. The widths split the grid 2:1; for
    ''' example, a 300-pixel grid gives Nazev 200 and Hodnota 100.
    ''' </summary>
    Private Sub Grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd.InitializeLayout
        ' Clicking any cell selects its whole row, which fills Selected.Rows for Set_Tlacitka,
        ' Edit and Delete.
        e.Layout.Override.CellClickAction = UltraWinGrid.CellClickAction.RowSelect
        e.Layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns

        Grd.DisplayLayout.Bands(0).Columns(0).Hidden = True ' skrytí sloupce ID
        Grd.DisplayLayout.Bands(0).Columns("Nazev").Header.Caption = "Název sazby"
        Grd.DisplayLayout.Bands(0).Columns("Hodnota").Header.Caption = "Hodnota (%)"
        Grd.DisplayLayout.Bands(0).Columns("Nazev").Width = CInt(Grd.Width / 3 * 2) ' šířka sloupce Nazev
        Grd.DisplayLayout.Bands(0).Columns("Hodnota").Width = CInt(Grd.Width / 3 * 1) ' šířka sloupce Hodnota
        Grd.DisplayLayout.Bands(0).Columns("Hodnota").Format = "#0.00" ' 2 desetinná místa
        Grd.DisplayLayout.Bands(0).Columns("Hodnota").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right

    End Sub

    ''' <summary>
    ''' Edit and Delete use Selected.Rows(0), so their buttons are enabled only while at least one
    ''' row is selected.
    ''' </summary>
    Private Sub Set_Tlacitka()

        If Grd.Selected.Rows.Count > 0 Then
            UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = True
            UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = True
        Else
            UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = False
            UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Keyboard navigation can change the selection, so the button state is re-evaluated.
    ''' </summary>
    Private Sub Grd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grd.KeyDown
        Set_Tlacitka()
    End Sub

    Private Sub Grd_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grd.MouseUp
        Set_Tlacitka()
    End Sub

    Private Sub Grd_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd.DoubleClick
        Dim objGrid As UltraGrid = CType(sender, UltraGrid)
        ' The element under the mouse is walked up to its row. A double-click on a header or an
        ' empty area finds no row and exits without editing.
        Dim el As UIElement = objGrid.DisplayLayout.UIElement.LastElementEntered
        Dim rowEl As RowUIElement
        If TypeOf el Is RowUIElement Then
            rowEl = CType(el, RowUIElement)
        Else
            rowEl = CType(el.GetAncestor(GetType(RowUIElement)), RowUIElement)
            If rowEl Is Nothing Then
                Exit Sub
            End If
        End If
        Try
            Edit()
        Catch
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, False)
        End Try
    End Sub

    Public Sub Add()
        ' A new ID is obtained before the dialog opens. Add passes True as the second argument,
        ' and Edit passes False with the selected row's ID.
        Dim frm As New AddDPHSazba(NETCore.Database.NewID("GLOBAL_DPH_Sazby"), True)

        ' The grid reloads only when the dialog returns OK, so a cancelled dialog leaves it
        ' unchanged.
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Nacist()
        End If
    End Sub

    Public Sub Edit()
        Dim frm As New AddDPHSazba(CInt(Grd.Selected.Rows(0).Cells("ID").Value), False)
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Nacist()
        End If
    End Sub

    Public Sub Delete()

        ' Non-supervisors get a message, and no delete is attempted.
        If Not mdCurrent.User.IsSupervisor Then
            MsgBox("Oprávnění k odstranění má jen SUPERVISOR.", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Nacist runs only when DeleteRecord returns True.
        If Core.Database.RecordControl.DefaultInstance.DeleteRecord("GLOBAL_DPH_Sazby", CInt(Grd.Selected.Rows(0).Cells("ID").Value), True, "Opravdu odstranit vybraný sklad?") Then
            Nacist()
        End If
    End Sub

    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        ' Each case must match a tool key defined on the toolbar; any other key does nothing.
        Select Case e.Tool.Key
            Case "Add"
                Add()
            Case "Edit"
                Edit()
            Case "Delete"
                Delete()
            Case "Aktualizovat"
                Nacist()
            Case "Export"
                NETCore.Exporting.DataExporter.ExportGrid(Grd, "", Enums.ExportVyber.Vse)

        End Select

    End Sub

End Class
