' Lists the automatic-item rules stored in the AUTOMAT table for one contact, optionally narrowed
' to one product, and lets the user add, edit, delete, export and refresh them. Nacist builds and
' runs the query, binds the result to Grd and then calls Set_Tlacitka, which keeps Edit and Delete
' enabled only while a row is selected; grid mouse, key and layout events call it again. Add and
' Edit open the same edit form, passing the contact and the record ID through Tag, and reload the
' grid only when that dialog returns OK. Callers set i_ID_Kontakt (and optionally i_ID_Produkt)
' before loading, because the query filters on them.
Namespace Setting.ActiveXControls
Public Class sctlAutomatickePolozky
    ''' <summary>
    ''' Left at -1, the query matches only AUTOMAT rows whose ID_Kontakt is -1.
    ''' </summary>
    Public i_ID_Kontakt As Integer = -1
    ''' <summary>
    ''' -1 means no product filter; any other value adds an ID_Produkt condition to the query.
    ''' </summary>
    Public i_ID_Produkt As Integer = -1
    Public ReadOnly Property AllowSave() As Boolean
        Get
            Return False
        End Get
    End Property
    Public Event SettingChange()
    Dim iSettingChange As Boolean = False
    Public ReadOnly Property SettingChanged() As Boolean
        Get
            Return iSettingChange
        End Get
    End Property
    ''' <summary>
    ''' Reloads the grid through Nacist.
    ''' </summary>
    Public Sub LoadSetting(ByVal test As String)
        Nacist()
    End Sub
    Public Sub Nacist()
        ' DoEvents on both sides of the cursor change lets the wait cursor paint before the
        ' blocking query runs.
        Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        NETCore.UserInterface.MainForm.GetNew.SetCursor(Cursors.WaitCursor)
        Application.DoEvents()
        Try
            Dim sSQL As String
            ' The CASE turns ID_Akce into display text. For code 2 the fixed price is cut to a
            ' whole number, so an RS_PevnaCena of 149.90 shows as "(149)". Unlisted codes show
            ' '<neznámá akce>'. The inner join on std_Produkty drops rules without a matching
            ' product row, while the left joins keep rules with no matching transport or state.
            sSQL = "SELECT        AUTOMAT.ID, " _
            & "            AUTOMAT.ID_Produkt, " _
            & "            AUTOMAT.Pod_ID_Doprava, " _
            & "            AUTOMAT.Pod_ID_Stat, " _
            & "            AUTOMAT.ID_Akce,  " _
            & "          std_Produkty.Kod_Zbozi, " _
            & "            std_Produkty.Nazev_Polozky, " _
            & "            DOPRAVA_CIS_SeznamDoprav.NazevDopravy AS Doprava, " _
            & "            a_Ciselnik.Val_1 AS Stat, " _
            & "            AUTOMAT.Pod_CastkaOd, " _
            & "            AUTOMAT.Pod_CastkaDo, " _
            & "           CASE WHEN ID_Akce = 1 THEN 'Zaúčtovat v ceně z karty' WHEN ID_Akce = 2 THEN 'Zaúčtovat v pevné ceně (' + convert(nvarchar(8), convert(int,RS_PevnaCena)) + ')' WHEN ID_Akce = 3 THEN 'Přidat dodatečnou slevu' WHEN ID_Akce = 9 THEN 'Nezaúčtovat' ELSE '<neznámá akce>' END as Akce " _
            & "FROM       AUTOMAT   " _
            & "         JOIN   " _
            & "         std_Produkty ON AUTOMAT.ID_Produkt = std_Produkty.ID LEFT OUTER JOIN   " _
            & "         a_Ciselnik ON AUTOMAT.Pod_ID_Stat = a_Ciselnik.ID LEFT OUTER JOIN   " _
            & "         DOPRAVA_CIS_SeznamDoprav ON AUTOMAT.Pod_ID_Doprava = DOPRAVA_CIS_SeznamDoprav.ID " _
            & "WHERE      ID_Kontakt=" & i_ID_Kontakt
            ' Both filter values are integers concatenated straight into the SQL text.
            If Not i_ID_Produkt = -1 Then sSQL = sSQL & " AND ID_Produkt=" & i_ID_Produkt
            Dim dt As New DataSet
            Dim da As New SqlClient.SqlDataAdapter(sSQL, NETCore.Database.Connection)
            ' The table name "tbl" must match the member name used in SetDataBinding below.
            da.Fill(dt, "tbl")
            Grd.SetDataBinding(dt, "tbl")
            NETCore.Database.Close(da)
            ' Rebinding can change the selection, so the button state is recomputed after every
            ' load.
            Set_Tlacitka()
        Catch ex As Exception
            ' In the Events interface the error is logged as an event instead of opening a
            ' message box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
        ' This runs after the Try block, so the cursor is restored whether or not the load failed.
        Application.DoEvents()
        Me.Cursor = Cursors.Default
        NETCore.UserInterface.MainForm.GetNew.SetCursor(Cursors.Default)
        Application.DoEvents()
    End Sub

    Private Sub Grd_InitializeLayout(ByVal sender As Object, _
ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd.InitializeLayout
        e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        e.Layout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended
        ' Columns are hidden by position, matching the SELECT order: ID, ID_Produkt,
        ' Pod_ID_Doprava, Pod_ID_Stat and ID_Akce. Reordering the select list changes which
        ' columns are hidden.
        e.Layout.Bands(0).Columns(0).Hidden = True
        e.Layout.Bands(0).Columns(1).Hidden = True
        e.Layout.Bands(0).Columns(2).Hidden = True
        e.Layout.Bands(0).Columns(3).Hidden = True
        e.Layout.Bands(0).Columns(4).Hidden = True
        e.Layout.Bands(0).Columns("Kod_Zbozi").Header.Caption = Translator.LocalizedStringByKey("<LS:1254#>")
        e.Layout.Bands(0).Columns("Nazev_Polozky").Header.Caption = Translator.LocalizedStringByKey("<LS:1255#>")
        e.Layout.Bands(0).Columns("Doprava").Header.Caption = Translator.LocalizedStringByKey("<LS:1256#>")
        e.Layout.Bands(0).Columns("Stat").Header.Caption = Translator.LocalizedStringByKey("<LS:1257#>")
        e.Layout.Bands(0).Columns("Pod_CastkaOd").Header.Caption = Translator.LocalizedStringByKey("<LS:1258#>")
        e.Layout.Bands(0).Columns("Pod_CastkaDo").Header.Caption = Translator.LocalizedStringByKey("<LS:1259#>")
        e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Set_Tlacitka()
    End Sub
    Private Sub Grd_InitializeRow(ByVal sender As System.Object, _
                                ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) _
                                Handles Grd.InitializeRow
        ' A -1 ID finds no row in the left join, so the joined name would be empty; a localized
        ' text is shown in its place. The same applies to the state column below.
        If e.Row.Cells("Pod_ID_Doprava").Value = -1 Then
            e.Row.Cells("Doprava").Value = Translator.LocalizedStringByKey("<LS:1260#>")
        End If
        If e.Row.Cells("Pod_ID_Stat").Value = -1 Then
            e.Row.Cells("Stat").Value = Translator.LocalizedStringByKey("<LS:1261#>")
        End If
    End Sub

    Private Sub grd_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grd.MouseUp
        Set_Tlacitka()
    End Sub
    Private Sub grd_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grd.KeyUp
        Set_Tlacitka()
    End Sub
    Private Sub Set_Tlacitka()
        ' Edit and Delete read Selected.Rows(0), so they stay disabled until at least one row is
        ' selected.
        If Grd.Selected.Rows.Count = 0 Then
            Me.UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = False
            Me.UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = False
        Else
            Me.UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = True
            Me.UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = True
        End If
    End Sub
    Private Sub Grd_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd.DoubleClick
        ' The double-click acts only when the pointer is over a row element or one of its
        ' children, so clicks on headers or empty grid space are ignored.
        Dim igr As Infragistics.Win.UltraWinGrid.UltraGrid = DirectCast(sender, Infragistics.Win.UltraWinGrid.UltraGrid)
        Dim uiElement As Infragistics.Win.UIElement = _
        igr.DisplayLayout.UIElement.LastElementEntered
        Dim rowElement As Infragistics.Win.UltraWinGrid.RowUIElement
        If TypeOf uiElement Is Infragistics.Win.UltraWinGrid.RowUIElement Then
            rowElement = DirectCast(uiElement, Infragistics.Win.UltraWinGrid.RowUIElement)
        Else
            rowElement = DirectCast(uiElement.GetAncestor( _
                       GetType(Infragistics.Win.UltraWinGrid.RowUIElement)), Infragistics.Win.UltraWinGrid.RowUIElement)
            If rowElement Is Nothing Then
                ' Cursor is not over a row.
                Exit Sub
            End If
        End If
        Try
            ' Edit opens only when exactly one row is selected. Any exception it throws is reported
            ' here.
            If Grd.Selected.Rows.Count = 1 Then
                Edit()
            End If
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Dispatches by button name to the same actions as the toolbar manager. Test opens a Tester
    ''' form without blocking this control.
    ''' </summary>
    Private Sub Tool_Vlastnosti_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs)
        Select Case e.Button.Name
            Case "Add"
                Add()
            Case "Edit"
                Edit()
            Case "Delete"
                Delete()
            Case "Test"
                Dim Tester As New EditForms.Tester
                Tester.Nacist()
                Tester.Show()
        End Select
    End Sub
    Public Sub Add()
        Dim rs As New ADODB.Recordset
        Dim fAdd As New EditForms.Add_AutomatickaPolozka
        ' In add mode the form receives a freshly generated AUTOMAT ID in Tag, so the new record's
        ' key exists before the user saves.
        fAdd.AddNewMode = True
        fAdd.i_ID_Kontakt = Me.i_ID_Kontakt
        fAdd.Tag = NETCore.Database.NewID("AUTOMAT")
        fAdd.Nacist()
        If fAdd.ShowDialog = Windows.Forms.DialogResult.OK Then Nacist()
    End Sub
    Public Sub Edit()
        Dim fEdit As New EditForms.Add_AutomatickaPolozka
        fEdit.i_ID_Kontakt = Me.i_ID_Kontakt
        ' With extended row selection only the first selected row is edited, using its hidden ID
        ' column.
        fEdit.Tag = Grd.Selected.Rows(0).Cells("ID").Value
        fEdit.Nacist()
        If fEdit.ShowDialog = Windows.Forms.DialogResult.OK Then Nacist()
    End Sub
    Public Sub Delete()
        ' DeleteRecord asks for confirmation with the given text, and the grid is reloaded only
        ' when it returns True.
        If Database.RecordControl.DefaultInstance.DeleteRecord("AUTOMAT", CInt(Grd.Selected.Rows(0).Cells("ID").Value), True, "Opravdu odstranit vybranou dopravu?") Then
            Nacist()
        End If
    End Sub

    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Select Case e.Tool.Key
            Case "Add"
                Add()
            Case "Edit"
                Edit()
            Case "Delete"
                Delete()
            Case "Export"
                ' Exports the whole grid with the Vse selection mode.
                NETCore.Exporting.DataExporter.ExportGrid(Grd, "", Core.Enums.ExportVyber.Vse)
            Case "Aktualizovat"
                Nacist()
        End Select
    End Sub
End Class
End Namespace
