' Shows, adds, edits and deletes per-currency buy and sell coefficients stored in
' GLOBAL_KurzyMen_Koeficienty, each paired with the currency name and abbreviation from
' a_Ciselnik. Nacist fills the grid through a SqlDataAdapter and then recomputes the toolbar
' state. Add and Edit open the Add_KurzOchranny dialog and reload when it returns OK, while Delete
' removes the selected rows through an ADODB recordset and then reloads. Toolbar clicks are routed
' to these actions by tool key, and grid key and mouse events keep Edit and Delete enabled only
' while rows are selected.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports ADODB
Imports System.Data.SqlClient
Imports System.Reflection
Imports Infragistics.Win.UltraWinToolbars
Imports Core.NETCore
Imports Core.NETCore.EventsPrivate

Public Class Synaptic_Kurzy_Ochranne

    Public Sub Nacist()

        Try
            ' The RIGHT OUTER JOIN keeps every coefficient row even when its ID_Mena has no
            ' a_Ciselnik entry, in which case Mena_Nazev and Mena_Zkratka come back null.
            Dim SQL As String = _
           "SELECT      GLOBAL_KurzyMen_Koeficienty.ID,  " & _
           "          GLOBAL_KurzyMen_Koeficienty.ID_Mena,  " & _
           "           a_Ciselnik.Val_1  as Mena_Nazev ,  " & _
           "           GLOBAL_KurzyMen_Koeficienty.Koef_Nakup,  " & _
           "           GLOBAL_KurzyMen_Koeficienty.Koef_Prodej ,  " & _
           "           a_Ciselnik.Val_2 AS Mena_Zkratka   " & _
           "FROM       a_Ciselnik RIGHT OUTER JOIN  " & _
           "          GLOBAL_KurzyMen_Koeficienty ON a_Ciselnik.ID = GLOBAL_KurzyMen_Koeficienty.ID_Mena  "

            Dim tbl As New DataSet
            Dim adapter As SqlDataAdapter = New SqlDataAdapter(SQL, NETCore.Database.Connection)
            adapter.Fill(tbl, "Tbl")
            ' Grd_InitializeLayout depends on this query's result shape: it hides columns 0 and 1
            ' (ID, ID_Mena) by index and addresses the rest by name.
            Me.Grd.SetDataBinding(tbl, "Tbl")

            NETCore.Database.Close(adapter)

            ' Reloading rebinds the grid, so the Edit and Delete buttons are re-evaluated against
            ' the new selection.
            Set_Tlacitka()

        Catch ex As Exception
            ' The Events interface logs the error instead of showing a message box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                ' The logged text holds the current method signature plus the full exception,
                ' including its stack trace.
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub

    Private Sub Grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd.InitializeLayout

        e.Layout.Override.SelectTypeRow = SelectType.Extended
        e.Layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns
        e.Layout.Bands(0).ColHeadersVisible = True
        e.Layout.Bands(0).ColHeaderLines = 1

        ' Hiding by index assumes ID and ID_Mena are the first two selected columns; reordering
        ' the SELECT would hide different columns.
        Grd.DisplayLayout.Bands(0).Columns(0).Hidden = True
        Grd.DisplayLayout.Bands(0).Columns(1).Hidden = True

        e.Layout.Bands(0).Columns("Mena_Nazev").Header.Caption = ls(LSCore.KurzyOchran_Mena_Nazev)
        e.Layout.Bands(0).Columns("Koef_Nakup").Header.Caption = ls(LSCore.KurzyOchran_Koef_Nakup)
        e.Layout.Bands(0).Columns("Koef_Prodej").Header.Caption = ls(LSCore.KurzyOchran_Koef_Prodej)
        e.Layout.Bands(0).Columns("Mena_Zkratka").Header.Caption = ls(LSCore.KurzyOchran_Mena_Zkratka)


        e.Layout.Bands(0).Columns("Mena_Zkratka").Header.VisiblePosition = 1
        e.Layout.Bands(0).Columns("Mena_Nazev").Header.VisiblePosition = 2
        e.Layout.Bands(0).Columns("Koef_Nakup").Header.VisiblePosition = 3
        e.Layout.Bands(0).Columns("Koef_Prodej").Header.VisiblePosition = 4

        Grd.DisplayLayout.Bands(0).Columns("Koef_Nakup").Width = 90
        Grd.DisplayLayout.Bands(0).Columns("Koef_Prodej").Width = 90
        Grd.DisplayLayout.Bands(0).Columns("Mena_Zkratka").Width = 80
        Grd.DisplayLayout.Bands(0).Columns("Mena_Nazev").Width = Grd.Width - 190

        Grd.DisplayLayout.Bands(0).Columns("Koef_Nakup").CellAppearance.TextHAlign = HAlign.Right
        Grd.DisplayLayout.Bands(0).Columns("Koef_Prodej").CellAppearance.TextHAlign = HAlign.Right

        ' Shows four decimals with at least one integer digit, so 1.5 displays as 1.5000 and 0.25
        ' as 0.2500.
        Grd.DisplayLayout.Bands(0).Columns("Koef_Nakup").Format = "#0.0000"
        Grd.DisplayLayout.Bands(0).Columns("Koef_Prodej").Format = "#0.0000"

        e.Layout.Bands(0).Columns("Mena_Nazev").CellAppearance.FontData.Bold = DefaultableBoolean.True
        e.Layout.Bands(0).Columns("Mena_Nazev").CellAppearance.FontData.Name = "Arial"

    End Sub

    Private Sub Grd_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles Grd.InitializeRow
        Try

        Catch
        End Try
    End Sub
    Private Sub Set_Tlacitka()

        ' Edit reads only Selected.Rows(0) and Delete walks all selected rows, so both need at
        ' least one selected row.
        If Me.Grd.Selected.Rows.Count > 0 Then

            UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = True
            UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = True

        Else

            UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = False
            UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = False
        End If


    End Sub
    ''' <summary>
    ''' Keyboard and mouse actions are where the selection changes, so both handlers refresh the
    ''' buttons.
    ''' </summary>
    Private Sub Grd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grd.KeyDown
        Set_Tlacitka()

    End Sub


    Private Sub Grd_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grd.MouseUp
        Set_Tlacitka()
    End Sub
    Private Sub Grd_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd.DoubleClick

        Dim g As UltraGrid = CType(sender, UltraGrid)
        ' A double click on a header or empty space has no RowUIElement ancestor and exits, so
        ' only a row opens the editor.
        Dim el As UIElement = g.DisplayLayout.UIElement.LastElementEntered
        Dim rowElement As RowUIElement
        If TypeOf (el) Is RowUIElement Then
            rowElement = CType(el, RowUIElement)
        Else
            rowElement = CType(el.GetAncestor(GetType(RowUIElement)), RowUIElement)
            If rowElement Is Nothing Then
                Exit Sub
            End If
        End If
        ' Any exception raised by Edit is discarded here.
        Try : Edit() : Catch : End Try

    End Sub

    Private Sub Add()

        ' The new record's ID is reserved before the dialog opens and is passed with True, where
        ' Edit passes an existing ID with False.
        Dim F As Add_KurzOchranny = New Add_KurzOchranny(NETCore.Database.NewID("GLOBAL_KurzyMen_Koeficienty"), True)
        If F.ShowDialog() = Windows.Forms.DialogResult.OK Then Nacist()

    End Sub
    Private Sub Edit()

        ' Under extended selection only the first selected row is edited.
        Dim F As Add_KurzOchranny = New Add_KurzOchranny(Grd.Selected.Rows(0).Cells("ID").Value, False)
        If F.ShowDialog() = Windows.Forms.DialogResult.OK Then Nacist()

    End Sub
    Private Sub Delete()

        ' One confirmation covers every selected row.
        If MsgBox(ls(LSCore.DeleteThisPCSBAG001), MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub

        Dim rs As New Recordset

        For i As Integer = 0 To Grd.Selected.Rows.Count - 1

            ' Each selected row is deleted by its own statement, with the ID converted by CInt
            ' before it is embedded in the SQL text; the grid is reloaded once after the loop.
            rs.Open("DELETE FROM GLOBAL_KurzyMen_Koeficienty WHERE ID=" & CInt(Grd.Selected.Rows(i).Cells("ID").Value), CurrentConnection.mdCurrent.ADO, 2, 3)

        Next i

        Nacist()
    End Sub

    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick

        ' Keys must match the toolbar's tool keys exactly; any other key does nothing.
        Select Case e.Tool.Key
            Case "Add" : Add()
            Case "Edit" : Edit()
            Case "Delete" : Delete()
            Case "mn_Refresh" : Nacist()

            ' Exports the grid using the Enums.ExportVyber.Vse option.
            Case "Export" : NETCore.Exporting.DataExporter.ExportGrid(Grd, "", Enums.ExportVyber.Vse)
        End Select


    End Sub

    ''' <summary>
    ''' Reloads with the same unfiltered query; the event argument is not used.
    ''' </summary>
    Private Sub AxFindBar1_Find(ByVal e As AXFindBar.FindEventRaiseBy)
        Nacist()
    End Sub


End Class
