' Lists the VAT rate records of table UCTO_DPH_CIS_Sazby in an Infragistics grid and drives add,
' edit, delete, refresh and export from a toolbar. Nacist reloads the whole table into a new
' DataSet, binds it to Grd and then re-evaluates the toolbar through Set_Tlacitka. Every
' successful add, edit or delete calls Nacist again. Edit and Delete act on the first selected
' row, so the toolbar keeps them disabled while no row is selected. Grd_InitializeLayout refers to
' the grid columns by the names used in the query.
Imports System.Windows.Forms
Imports System.Reflection
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports Core.Registration.Licensing
Imports Core.NETCore
Imports Core.NETCore.EventsPrivate.Enums
Imports Core.NETCore.EventsPrivate

Public Class DPHCleneni

    Public Sub Nacist()
        Try

            Dim sSql As String


            ' ID must stay first in the select list, because the layout code hides column 0 by
            ' position rather than by name.
            sSql = "SELECT      ID, " & _
                    "           Nazev, " & _
                    "           Radek, " & _
                    "           Sazba " & _
                    "FROM       UCTO_DPH_CIS_Sazby " & _
                            "ORDER BY   Nazev "


            Dim ds As New DataSet
            Dim da As SqlDataAdapter
            da = New System.Data.SqlClient.SqlDataAdapter(sSql, NETCore.Database.Connection)
            da.Fill(ds, "Tbl")
            ' Binding a new DataSet replaces the previous data on every reload, so the grid always
            ' reflects the table as it is now.
            Grd.SetDataBinding(ds, "Tbl")
            NETCore.Database.Close(da)


            ' This runs after binding, so the Edit and Delete buttons match whatever selection
            ' remains after the reload.
            Set_Tlacitka()


        Catch ex As Exception
            ' The Events interface gets an event entry, others a message box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                ' The message carries the method signature and the full exception text, including
                ' the stack trace.
                EventsPrivate.UI.UIPrivate.AddEvent(PrivateEvent._textinfo, "Chyba v : " & MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub

    Private Sub Grd_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd.InitializeLayout

        e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        ' This replaces the designer's SortSingle. The grid reorders rows on a header click; until
        ' then the order stays as the query returned it (by
        ' Nazev).
        e.Layout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Grd.DisplayLayout.Bands(0).Columns(0).Hidden = True
        Grd.DisplayLayout.Bands(0).Columns("Nazev").Header.Caption = "Název sazby"
        Grd.DisplayLayout.Bands(0).Columns("Sazba").Header.Caption = "Hodnota (%)"
        Grd.DisplayLayout.Bands(0).Columns("Radek").Header.Caption = "Řádek přiznání"




        ' Grd.Width / 4 is floating division, and the result is rounded into the integer Width.
        ' For example, a width of 800 gives 400, 200 and 200. With ResizeAllColumns, these widths
        ' act as a 2:1:1 proportion.
        Grd.DisplayLayout.Bands(0).Columns("Nazev").Width = Grd.Width / 4 * 2
        Grd.DisplayLayout.Bands(0).Columns("Sazba").Width = Grd.Width / 4 * 1
        Grd.DisplayLayout.Bands(0).Columns("Radek").Width = Grd.Width / 4 * 1
        ' "#0.00" always shows at least one integer digit and two decimals, so 21 displays as
        ' 21.00.
        Grd.DisplayLayout.Bands(0).Columns("Sazba").Format = "#0.00"
        Grd.DisplayLayout.Bands(0).Columns("Radek").Format = "#0.00"

        Grd.DisplayLayout.Bands(0).Columns("Sazba").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
        Grd.DisplayLayout.Bands(0).Columns("Radek").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right

    End Sub

    Private Sub Set_Tlacitka()

        ' Edit and Delete are enabled only while at least one row is selected. Key and mouse-up
        ' events call this again to keep the buttons in step.
        If Me.Grd.Selected.Rows.Count > 0 Then
            Me.UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = True
            Me.UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = True

        Else
            Me.UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = False
            Me.UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = False
        End If

    End Sub


    Private Sub Grd_KeyDown(sender As Object, e As KeyEventArgs) Handles Grd.KeyDown
        Set_Tlacitka()
    End Sub

    Private Sub Grd_MouseUp(sender As Object, e As MouseEventArgs) Handles Grd.MouseUp
        Set_Tlacitka()
    End Sub

    Private Sub Grd_DoubleClick(sender As System.Object, e As System.EventArgs) Handles Grd.DoubleClick
        Dim G As Infragistics.Win.UltraWinGrid.UltraGrid = DirectCast(sender, Infragistics.Win.UltraWinGrid.UltraGrid)
        ' LastElementEntered is the element under the pointer. A double-click on a header or on
        ' empty space has no RowUIElement ancestor, so Edit is not reached.
        Dim element As Infragistics.Win.UIElement = G.DisplayLayout.UIElement.LastElementEntered
        Dim rowElement As Infragistics.Win.UltraWinGrid.RowUIElement
        If TypeOf element Is Infragistics.Win.UltraWinGrid.RowUIElement Then
            rowElement = CType(element, Infragistics.Win.UltraWinGrid.RowUIElement)
        Else
            rowElement = CType(element.GetAncestor(GetType(Infragistics.Win.UltraWinGrid.RowUIElement)), Infragistics.Win.UltraWinGrid.RowUIElement)
            If rowElement Is Nothing Then
                ' The user didn't click on a row, so there's nothing we can do...
                Return
            End If
        End If
        Try
            Call Edit()
        Catch
            ' Any exception from Edit or its dialog is reported here instead of propagating out of
            ' the event handler.
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod(), False)
        End Try

    End Sub

    Public Sub Add()
        ' A new ID is allocated before the dialog opens. The flag is True here and False in Edit,
        ' and the list reloads only when the dialog returns OK.
        Dim mP As New AddDPHCleneni(NETCore.Database.NewID("UCTO_DPH_CIS_Sazby"), True)
        If mP.ShowDialog() = DialogResult.OK Then
            Call Nacist()
        End If
    End Sub
    Public Sub Edit()

        ' Only the first selected row is used, and any other selected rows are ignored.
        Dim mP As New AddDPHCleneni(CInt(Grd.Selected.Rows(0).Cells("ID").Value), False)
        If mP.ShowDialog() = DialogResult.OK Then
            Call Nacist()
        End If

    End Sub

    
    Public Sub Delete()

        ' Non-supervisors get a message, and no record is touched.
        If CurrentConnection.mdCurrent.User.IsSupervisor = False Then
            MsgBox("Oprávnění k odstranění má jen SUPERVISOR.", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' The list reloads only when DeleteRecord returns True.
        If Database.RecordControl.DefaultInstance.DeleteRecord("UCTO_DPH_CIS_Sazby", CInt(Grd.Selected.Rows(0).Cells("ID").Value), True, "Opravdu odstranit vybraný sklad?") Then
            Call Nacist()
        End If


    End Sub

    Private Sub UltraToolbarsManager1_ToolClick(sender As System.Object, e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        ' Tool keys must match the toolbar's tool keys exactly. Unmatched keys fall through and do
        ' nothing.
        Select Case e.Tool.Key
            Case "Add"
                Call Add()
            Case "Edit"
                Call Edit()
            Case "Delete"
                Call Delete()
            Case "Aktualizovat"
                Call Nacist()
            Case "Export"

                NETCore.Exporting.DataExporter.ExportGrid(Grd, "", Global.Core.Enums.ExportVyber.Vse)
        End Select

    End Sub


End Class
