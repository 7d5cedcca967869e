' Lists account records in an editable grid, loaded by a query that joins each account to its
' type, kind, subkind and report-line tables and is filtered by the find bar. Every change path
' (add or edit through the FrmUcet dialog, delete, and bulk updates of type, kind, flags or
' inventory on the selected rows) writes to the database and then calls Nacist. Nacist rebinds the
' grid and tries to restore the previous selection. Set_Tlacitka keeps the toolbar and
' context-menu Edit/Delete items in step with how many rows are selected, and it runs after each
' reload and each selection, key or mouse change.
Imports Infragistics.Win.UltraWinGrid
Imports System.Data.SqlClient
Imports Infragistics.Win

Public Class Ucto_Predkontace_Editor
    Inherits System.Windows.Forms.UserControl

#Region "Windows Form Designer generated code"

    ''' <summary>
    ''' InitializeComponent must run first because it creates AxFindBar1. The find bar is then given
    ''' the searchable query columns Cislo, Nazev and Vykaz and a date field.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        AxFindBar1.Init_FindBar("Cislo:Účet;Nazev:Název;Vykaz:Řádek výkazu", "<ALL>", "Datum:Datum", "Datum")
    End Sub

#End Region

    ''' <summary>
    ''' Raised after every reload with the number of grid rows, including 0 when nothing matches.
    ''' </summary>
    Public Event OnLoadItems(ByVal Items As Integer)
    Dim iHledat As String = ""


    ''' <summary>
    ''' Rebuilds the full query, fills a fresh DataSet, rebinds the grid, updates the buttons and
    ''' then reselects a row. Every add, edit, delete, bulk update, refresh and search ends here.
    ''' </summary>
    Sub Nacist()
        Dim Qry As String
        Dim Da As SqlDataAdapter
        Dim Ds As DataSet

        Try
            ' The selection is remembered by position, not by ID, so after rows are added or
            ' removed the row now at that position is the one reselected.
            Dim SelectedRowIndex As Integer = 0
            If Grd.Selected.Rows.Count > 0 Then
                SelectedRowIndex = Grd.Selected.Rows(0).Index
            End If

            ' LEFT OUTER JOINs keep accounts that have no type, kind, subkind or report line, and
            ' isnull turns those gaps into ''. Vykaz uses the Rozvaha row when ID_TypUctu is 1 and
            ' the Vysledovka row when it is 2, and is empty otherwise. For example, Radek ' 12 ',
            ' S_1 'A', S_2 'B', S_3 'C' and Nazev 'X' give 'Rozvaha : 12 - (A_B_C) - X'.
            ' Inventarizovat has no isnull, so NULL shows as 'NE'.
            Qry = "SELECT " & _
                        "     UCTO_Predkontace.ID, " & _
                        "     UCTO_Predkontace.Cislo, " & _
                        "     UCTO_Predkontace.Nazev, " & _
                        "     isnull(UCTO_Predkontace_CIS_Typy.Nazev,'') as TypUctu, " & _
                        "     isnull(UCTO_Predkontace_CIS_Druhy.Nazev,'') as DruhUctu, " & _
                        "     isnull(UCTO_Predkontace_CIS_Poddruhy.Nazev,'') as PoddruhUctu, " & _
                        "     CASE WHEN isnull(JeOpravkovy,0)=1 THEN 'ANO' ELSE 'NE' END as JeOpravkovy, " & _
                        "     CASE WHEN isnull(JeVnitropodnikovy,0)=1 THEN 'ANO' ELSE 'NE' END as JeVnitropodnikovy, " & _
                        "     CASE WHEN isnull(JeTechnicky,0)=1 THEN 'ANO' ELSE 'NE' END as JeTechnicky, " & _
                        "     CASE WHEN isnull(ID_TypUctu,0)=1 THEN 'Rozvaha : ' + rtrim(ltrim(isnull(UCTO_SBL_Rozvaha.Radek,''))) + ' - (' + rtrim(ltrim(isnull(UCTO_SBL_Rozvaha.S_1,''))) + '_' + rtrim(ltrim(isnull(UCTO_SBL_Rozvaha.S_2,''))) + '_' + rtrim(ltrim(isnull(UCTO_SBL_Rozvaha.S_3,''))) + ') - ' + rtrim(ltrim(isnull(UCTO_SBL_Rozvaha.Nazev,''))) WHEN isnull(ID_TypUctu,0)=2 THEN 'Výsledovka : ' + rtrim(ltrim(isnull(UCTO_SBL_Vysledovka.Radek,''))) + ' - (' + rtrim(ltrim(isnull(UCTO_SBL_Vysledovka.S_1,''))) + '_' + rtrim(ltrim(isnull(UCTO_SBL_Vysledovka.S_2,''))) + '_' + rtrim(ltrim(isnull(UCTO_SBL_Vysledovka.S_3,''))) + ') - ' + rtrim(ltrim(isnull(UCTO_SBL_Vysledovka.Nazev,''))) ELSE '' END  as Vykaz, " & _
                        "     CASE WHEN Inventarizovat=1 THEN 'ANO' ELSE 'NE' END as Inventarizace " & _
                        "FROM  " & _
                        "     UCTO_Predkontace  " & _
                        "     LEFT OUTER JOIN " & _
                        "     UCTO_Predkontace_CIS_Typy " & _
                        "     ON UCTO_Predkontace.ID_TypUctu=UCTO_Predkontace_CIS_Typy.ID " & _
                        "     LEFT OUTER JOIN " & _
                        "     UCTO_Predkontace_CIS_Druhy " & _
                        "     ON UCTO_Predkontace.ID_DruhUctu=UCTO_Predkontace_CIS_Druhy.ID " & _
                        "     LEFT OUTER JOIN " & _
                        "     UCTO_Predkontace_CIS_Poddruhy " & _
                        "     ON UCTO_Predkontace.ID_PoddruhUctu=UCTO_Predkontace_CIS_Poddruhy.ID " & _
                        "     LEFT OUTER JOIN " & _
                        "     UCTO_SBL_Rozvaha ON UCTO_Predkontace.IDRadek_Rozvaha=UCTO_SBL_Rozvaha.ID " & _
                        "     LEFT OUTER JOIN " & _
                        "     UCTO_SBL_Vysledovka ON UCTO_Predkontace.IDRadek_Vysledovka=UCTO_SBL_Vysledovka.ID " & _
                        "    "
            ' The base query is passed through the find bar, which returns the text to run. ORDER
            ' BY is appended afterwards so that it stays the last clause.
            Qry = AxFindBar1.SQL_GetTextQry(Qry)
            Qry = Qry & "  ORDER BY Cislo "

            Da = New SqlDataAdapter(Qry, NETCore.Database.Connection)
            Ds = New DataSet
            Da.Fill(Ds, "Tbl")

            ' Binding replaces all grid rows, which is why the selection index was saved
            ' beforehand.
            Grd.SetDataBinding(Ds, "Tbl")

            NETCore.Database.Close(Da)
            ' Button state is recomputed here because rebinding discards the previous selection.
            Set_Tlacitka()

            ' Row 0 becomes the default selection whenever there is at least one row.
            If Grd.Rows.Count > 0 Then
                Grd.Rows(0).Selected = True
            End If

            RaiseEvent OnLoadItems(Grd.Rows.Count)

            ' If the saved index is beyond the new row count, Rows(index) throws and the empty
            ' Catch leaves row 0 selected. For example, a saved index of 5 with 3 rows keeps row
            ' 0. With a valid non-zero index, row 0 is deselected so that only one row stays
            ' selected.
            Try
                Grd.Rows(SelectedRowIndex).Selected = True
                If SelectedRowIndex <> 0 Then Grd.Rows(0).Selected = False
            Catch
            End Try

        Catch ex As Exception
            ' The Events interface logs the error as an event instead of showing a message box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                ' The message carries the method signature and the full exception text.
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub


    ''' <summary>
    ''' Column names used below must match the aliases in Nacist's SELECT. A missing name throws,
    ''' the Catch reports it, and the settings after that line are skipped.
    ''' </summary>
    Private Sub Grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd.InitializeLayout
        Try
            e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            e.Layout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            e.Layout.Override.DefaultRowHeight = 4
            e.Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Free

            e.Layout.Grid.Height = 0

            e.Layout.Override.CellSpacing = 0
            e.Layout.Override.CellPadding = 0

            e.Layout.Bands(0).Override.CellAppearance.BorderColor = Color.WhiteSmoke
            e.Layout.Bands(0).Override.RowAppearance.BorderColor = Color.WhiteSmoke

            e.Layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns
            e.Layout.Bands(0).ColHeadersVisible = True
            e.Layout.Bands(0).ColHeaderLines = 1

            ' The band-level override on the next line takes precedence for band 0, so its headers
            ' allow multi-column sorting.
            e.Layout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
            e.Layout.Bands(0).Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti

            ' Column 0 is ID, the first SELECT item. It stays hidden but remains bound, because
            ' Edit and Delete read it.
            e.Layout.Bands(0).Columns(0).Hidden = True
            e.Layout.Bands(0).Columns("Cislo").Header.Caption = Translator.LocalizedStringByKey("<LS:704#>")
            e.Layout.Bands(0).Columns("Nazev").Header.Caption = Translator.LocalizedStringByKey("<LS:705#>")
            e.Layout.Bands(0).Columns("JeOpravkovy").Header.Caption = Translator.LocalizedStringByKey("<LS:706#>")
            e.Layout.Bands(0).Columns("JeVnitropodnikovy").Header.Caption = Translator.LocalizedStringByKey("<LS:707#>")
            e.Layout.Bands(0).Columns("JeTechnicky").Header.Caption = Translator.LocalizedStringByKey("<LS:708#>")
            e.Layout.Bands(0).Columns("Vykaz").Header.Caption = Translator.LocalizedStringByKey("<LS:709#>")

            e.Layout.Bands(0).Columns("Cislo").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
            e.Layout.Bands(0).Columns("Nazev").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left

            ' For numeric values this pads to six digits; for example, 311 shows as 000311.
            e.Layout.Bands(0).Columns("Cislo").Format = "#000000"
            e.Layout.Bands(0).Columns("Nazev").Format = ""
            e.Layout.Bands(0).Columns("Cislo").Width = 60
            e.Layout.Bands(0).Columns("JeOpravkovy").Width = 80
            e.Layout.Bands(0).Columns("JeVnitropodnikovy").Width = 80
            e.Layout.Bands(0).Columns("JeTechnicky").Width = 80
            e.Layout.Bands(0).Columns("Nazev").Width = 300
            e.Layout.Bands(0).Columns("Vykaz").Width = 300
            e.Layout.Bands(0).Columns("Inventarizace").Width = 80

            e.Layout.Bands(0).Columns("Cislo").CellAppearance.ForeColor = Color.Crimson
            e.Layout.Bands(0).Columns("Nazev").CellAppearance.ForeColor = Color.Black

            e.Layout.Bands(0).Columns("Cislo").CellAppearance.FontData.Bold = DefaultableBoolean.True
            e.Layout.Bands(0).Columns("Nazev").CellAppearance.FontData.Bold = DefaultableBoolean.True

            e.Layout.Bands(0).Columns("Cislo").CellAppearance.FontData.Name = "Arial"
            e.Layout.Bands(0).Columns("Nazev").CellAppearance.FontData.Name = "Arial"

            e.Layout.Bands(0).Columns("Cislo").CellAppearance.FontData.SizeInPoints = 10
        Catch : NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod, True)
        End Try

        ' This sits outside the Try, so the stored appearance is still loaded when a column
        ' setting above failed. It also runs after the defaults have been applied.
        AxFindBar1.LoadVzhled(Grd, "EDITOR_UCETNI_OSNOVY_56786798178971894_ASDFAS554_54")
    End Sub

    ''' <summary>
    ''' With no rows selected, Edit and Delete are disabled. With exactly one, both are enabled.
    ''' With several, only Delete is enabled because Edit opens a single row. The toolbar and the
    ''' context menu are always set alike.
    ''' </summary>
    Private Sub Set_Tlacitka()
        Select Case Grd.Selected.Rows.Count
            Case 0
                UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = False
                UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = False
                mn_Edit.Enabled = False
                mn_Delete.Enabled = False
            Case 1
                UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = True
                UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = True
                mn_Edit.Enabled = True
                mn_Delete.Enabled = True
            Case Else
                UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = False
                UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = True
                mn_Edit.Enabled = False
                mn_Delete.Enabled = True
        End Select
    End Sub

    Sub Add()
        Dim frm As FrmUcet

        ' The new record's ID is obtained before the dialog opens. The grid reloads only when the
        ' dialog returns OK.
        frm = New FrmUcet(NETCore.Database.NewID("UCTO_Predkontace"), True)
        If frm.ShowDialog = DialogResult.OK Then Nacist()
    End Sub


    Private Sub Edit()
        Dim frm As FrmUcet

        ' Reads the first selected row, so at least one row must be selected or Rows(0) throws.
        ' The toolbar state and the double-click check both limit this to exactly one row.
        frm = New FrmUcet(CInt(Grd.Selected.Rows(0).Cells("ID").Value), False)
        If frm.ShowDialog = DialogResult.OK Then Nacist()
    End Sub

    Private Sub Delete()
        ' Any answer other than Yes cancels without touching the database.
        If MsgBox(Translator.LocalizedStringByKey("<LS:710#>"), MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Return

        Dim i As Integer
        Dim Rst As New ADODB.Recordset

        ' One DELETE runs per selected row, each executed immediately. If one fails, the rows
        ' already deleted stay deleted and the reload is not reached.
        For i = 0 To Grd.Selected.Rows.Count - 1
            Rst.Open("DELETE UCTO_Predkontace WHERE ID=" & CInt(Grd.Selected.Rows(i).Cells("ID").Value), CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Next

        Nacist()
    End Sub

    ''' <summary>
    ''' The Catch reports errors from every action below, so a failed update or delete shows
    ''' a message to the user.
    ''' </summary>
    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Try
            ' Keys not listed here are ignored. The kind codes do not follow the tool order:
            ' Aktivni is 1, Pasivni 2, Nakladovy 3 and Vynosovy 4. Because Vykaz only resolves
            ' types 1 and 2, accounts marked with type 3 or 4 show an empty Vykaz.
            Select Case e.Tool.Key
                Case "Add" : Add()
                Case "Edit" : Edit()
                Case "Delete" : Delete()
                Case "Export" : NETCore.Exporting.DataExporter.ExportGrid(Grd, "", Enums.ExportVyber.Vse)
                Case "Aktualizovat" : Nacist()
                Case "JakoRozvaha" : SetTypUctu(1)
                Case "JakoVysledovkovy" : SetTypUctu(2)
                Case "JakoZaverkovy" : SetTypUctu(3)
                Case "JakoPodrozvahovy" : SetTypUctu(4)

                Case "DruhNakladovy" : SetDruhUctu(3)
                Case "DruhVynosovy" : SetDruhUctu(4)
                Case "DruhAktivni" : SetDruhUctu(1)
                Case "DruhPasivni" : SetDruhUctu(2)

                ' Each of these three tools writes 1 to its flag on every selected row.
                Case "JeOpravkovy" : SetJeOpravkovy()
                Case "JeVnitropodnikovy" : SetJeVnitropodnikovy()
                Case "JeTechnicky" : SetJeTechnicky()

                Case "Inventarizovat" : SetInventarizace(True)
                Case "Neinventarizovat" : SetInventarizace(False)
            End Select
        Catch : NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod, True)
        End Try

    End Sub

    ''' <summary>
    ''' Writes the given code to ID_TypUctu for every selected row, one UPDATE per row, then
    ''' reloads. SetDruhUctu and the flag setters below follow the same loop-then-Nacist pattern.
    ''' </summary>
    Private Sub SetTypUctu(ByVal Typ As Integer)
        Dim i As Integer
        Dim Rst As New ADODB.Recordset

        For i = 0 To Grd.Selected.Rows.Count - 1
            Rst.Open("UPDATE UCTO_Predkontace SET ID_TypUctu=" & Typ & " WHERE ID=" & CInt(Grd.Selected.Rows(i).Cells("ID").Value), CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Next
        Rst = Nothing

        Nacist()
    End Sub

    Private Sub SetDruhUctu(ByVal Druh As Integer)
        Dim i As Integer
        Dim Rst As New ADODB.Recordset

        For i = 0 To Grd.Selected.Rows.Count - 1
            Rst.Open("UPDATE UCTO_Predkontace SET ID_DruhUctu=" & Druh & " WHERE ID=" & CInt(Grd.Selected.Rows(i).Cells("ID").Value), CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Next
        Rst = Nothing

        Nacist()
    End Sub

    Private Sub SetJeOpravkovy()
        Dim i As Integer
        Dim Rst As New ADODB.Recordset

        For i = 0 To Grd.Selected.Rows.Count - 1
            Rst.Open("UPDATE UCTO_Predkontace SET JeOpravkovy=1 WHERE ID=" & CInt(Grd.Selected.Rows(i).Cells("ID").Value), CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Next
        Rst = Nothing

        Nacist()
    End Sub

    Private Sub SetJeVnitropodnikovy()
        Dim i As Integer
        Dim Rst As New ADODB.Recordset

        For i = 0 To Grd.Selected.Rows.Count - 1
            Rst.Open("UPDATE UCTO_Predkontace SET JeVnitropodnikovy=1 WHERE ID=" & CInt(Grd.Selected.Rows(i).Cells("ID").Value), CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Next
        Rst = Nothing

        Nacist()
    End Sub

    Private Sub SetJeTechnicky()
        Dim i As Integer
        Dim Rst As New ADODB.Recordset

        For i = 0 To Grd.Selected.Rows.Count - 1
            Rst.Open("UPDATE UCTO_Predkontace SET JeTechnicky=1 WHERE ID=" & CInt(Grd.Selected.Rows(i).Cells("ID").Value), CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Next
        Rst = Nothing

        Nacist()
    End Sub

    ''' <summary>
    ''' The Boolean picks whether 1 or 0 is written, so this one method serves both the
    ''' Inventarizovat and Neinventarizovat tools.
    ''' </summary>
    Private Sub SetInventarizace(ByVal Inventarizovat As Boolean)
        Dim i As Integer
        Dim Rst As New ADODB.Recordset

        For i = 0 To Grd.Selected.Rows.Count - 1
            If Inventarizovat = True Then
                Rst.Open("UPDATE UCTO_Predkontace SET Inventarizovat=1 WHERE ID=" & CInt(Grd.Selected.Rows(i).Cells("ID").Value), CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            Else
                Rst.Open("UPDATE UCTO_Predkontace SET Inventarizovat=0 WHERE ID=" & CInt(Grd.Selected.Rows(i).Cells("ID").Value), CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            End If
        Next
        Rst = Nothing

        Nacist()
    End Sub


    ''' <summary>
    ''' The element last entered by the pointer tells where the double-click landed. The editor
    ''' opens only when that element is a row or lies inside one, so double-clicking a header or
    ''' empty area does nothing.
    ''' </summary>
    Private Sub Grd_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd.DoubleClick
        ' This local Grd hides the field of the same name; it is the same control, obtained from
        ' sender.
        Dim Grd As Infragistics.Win.UltraWinGrid.UltraGrid = CType(sender, Infragistics.Win.UltraWinGrid.UltraGrid)
        Dim UIElementClicked As Infragistics.Win.UIElement = Grd.DisplayLayout.UIElement.LastElementEntered
        Dim RowUIElement As Infragistics.Win.UltraWinGrid.RowUIElement
        If TypeOf UIElementClicked Is Infragistics.Win.UltraWinGrid.RowUIElement Then
            RowUIElement = CType(UIElementClicked, Infragistics.Win.UltraWinGrid.RowUIElement)
        Else
            RowUIElement = CType(UIElementClicked.GetAncestor(GetType(Infragistics.Win.UltraWinGrid.RowUIElement)), Infragistics.Win.UltraWinGrid.RowUIElement)
            If RowUIElement Is Nothing Then
                Return
            End If
        End If

        ' A double-click with several rows selected does not open the editor, matching the rule
        ' that Edit needs exactly one row.
        If Grd.Selected.Rows.Count = 1 Then
            Edit()
        End If
    End Sub


    ''' <summary>
    ''' Selection can also change through keys and mouse clicks, so the handlers below recompute the
    ''' button state after those events as well.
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

    ''' <summary>
    ''' Exports the grid with the same call as the toolbar Export tool.
    ''' </summary>
    Private Sub mn_Export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mn_Export.Click
        NETCore.Exporting.DataExporter.ExportGrid(Grd, "", Enums.ExportVyber.Vse)
    End Sub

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
    ''' A search reruns Nacist, which picks up the find bar's current conditions. The event argument
    ''' is not used.
    ''' </summary>
    Private Sub AxFindBar1_Find(ByVal e As Core.AXFindBar.FindEventRaiseBy) Handles AxFindBar1.Find
        Nacist()
    End Sub

End Class
