' Shows a dialog listing warehouse positions with the name of their warehouse, optionally only
' positions that have no non-deleted card assignment, and lets the user pick one row. The
' constructor sets that filter flag and loads the grid, and each Find event from the find bar
' reloads it through the same routine. Selection changes, key releases and mouse releases in the
' grid call Set_Tlacitka. Confirming sets DialogResult to OK, and FormClosing keeps the form open
' unless exactly one row is selected.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

Public Class frmSkladVyberPozice
    ''' <summary>
    ''' Read by Nacist to decide whether to add the WHERE clause. The constructor overwrites the
    ''' default True before the first load.
    ''' </summary>
    Private iFreePostionOnly As Boolean = True

    Public Sub New(ByVal OnlyFreePostion As Boolean)

        ' Volání požadované konstrukcí návrháře.
        InitializeComponent()

        ' Zde proveďte případnou inicializaci po volání inicializace komponenty.
        AxFindBar1.Init_FindBar("Umisteni:Umístění", "Umisteni", "Datum:Datum", "Datum")


        ' Must be stored before Nacist runs, because Nacist reads it while building the query; in
        ' the other order the first load would use the default True.
        iFreePostionOnly = OnlyFreePostion
        Nacist()
    End Sub


    ''' <summary>
    ''' Builds the position query, lets the find bar add its filter, wraps the result in an outer
    ''' ordered select, fills a new DataSet and rebinds the grid. On any exception the error goes to
    ''' an event or a message box, and the grid keeps whatever it was bound to before.
    ''' </summary>
    Private Sub Nacist()
        Try

            Dim SQLStr As String

            ' Umisteni joins five parts with hyphens and shows X for a missing part, so Patro 1,
            ' Rada A, Regal null, Police 3, Oddil 2 gives "1-A-X-3-2"; Ulice is not part of it.
            ' Deleted rows are filtered out before the left join, so only live assignments count
            ' as occupied, and "ID is null" keeps positions with none. Every column comes from the
            ' position and warehouse tables, so several matching card rows would repeat a
            ' position; DISTINCT collapses those repeats.
            SQLStr = "SELECT DISTINCT " _
                             & "         SKLAD_CIS_Pozice.ID, " _
                             & "         isnull(SKLAD_CIS_Pozice.Patro, 'X') " _
                             & "           + '-' + isnull(SKLAD_CIS_Pozice.Rada, 'X') " _
                             & "           + '-' + isnull(SKLAD_CIS_Pozice.Regal, 'X') " _
                             & "           + '-' + isnull(SKLAD_CIS_Pozice.Police, 'X') " _
                             & "           + '-' + isnull(SKLAD_CIS_Pozice.Oddil, 'X')  as Umisteni, " _
                             & "         PROVOZOVNY_CIS_Sklady.Name as Sklad, " _
                             & "         isnull(SKLAD_CIS_Pozice.Patro, '') as Patro, " _
                             & "         isnull(SKLAD_CIS_Pozice.Ulice, '') as Ulice, " _
                             & "         isnull(SKLAD_CIS_Pozice.Rada, '') as Rada, " _
                             & "         isnull(SKLAD_CIS_Pozice.Regal, '') as Regal, " _
                             & "         isnull(SKLAD_CIS_Pozice.Police, '') as Police, " _
                             & "         isnull(SKLAD_CIS_Pozice.Oddil, '') as OddilPolice, " _
                             & "         isnull(SKLAD_CIS_Pozice.OddilPolice, '') as OddilPolicePoradi " _
                             & "FROM " _
                             & "         SKLAD_CIS_Pozice " _
                             & "         JOIN " _
                             & "         PROVOZOVNY_CIS_Sklady " _
                             & "         ON SKLAD_CIS_Pozice.ID_Sklad = PROVOZOVNY_CIS_Sklady.ID " _
                             & "         LEFT JOIN " _
                             & "         (SELECT * FROM SKLAD_Karty_Pozice WHERE Deleted=0) SKLAD_Karty_Pozice " _
                             & "         ON SKLAD_Karty_Pozice.ID_Pozice=SKLAD_CIS_Pozice.ID  " _
                             & IIf(iFreePostionOnly, "WHERE " _
                              & "      SKLAD_Karty_Pozice.ID is null ", "")

            ' The find bar gets the inner query without ORDER BY. Sorting is done in the outer
            ' select, and it is a text sort, so "10-..." comes before "2-...".
            SQLStr = AxFindBar1.SQL_GetTextQry(SQLStr)

            SQLStr = "SELECT * FROM (" & SQLStr & ") DTBLORDER " _
                & " ORDER BY Umisteni Asc "

            Dim da As System.Data.SqlClient.SqlDataAdapter
            da = New System.Data.SqlClient.SqlDataAdapter(SQLStr, NETCore.Database.Connection)

            Dim ds As New System.Data.DataSet
            ' The table name "Tbl" must match the name passed to SetDataBinding. The column
            ' aliases are the names Grd_InitializeLayout looks up, so renaming an alias breaks
            ' those lookups.
            da.Fill(ds, "Tbl")

            grd.SetDataBinding(ds, "Tbl")

            ' The DataSet is already filled, so the grid does not need the adapter's connection
            ' once this runs.
            NETCore.Database.Close(da)

            ' Preselects the first row so OK works without a click. An empty result leaves nothing
            ' selected, so FormClosing will refuse OK.
            If grd.Rows.Count > 0 Then grd.Rows(0).Selected = True


            Set_Tlacitka()

            Exit Sub
        Catch ex As Exception
            ' Events-interface users get an event instead of a modal message box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, vbExclamation)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Any column name that is missing makes the lookup throw. The Catch then shows the error text
    ''' and skips the remaining settings, including LoadVzhled.
    ''' </summary>
    Private Sub Grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grd.InitializeLayout
        Try

            e.Layout.Override.CellClickAction = CellClickAction.RowSelect
            e.Layout.Override.AllowRowFiltering = DefaultableBoolean.True
            e.Layout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
            e.Layout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
            e.Layout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
            e.Layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns
            e.Layout.Bands(0).ColHeadersVisible = True
            e.Layout.Bands(0).ColHeaderLines = 2

            ' Single row selection fits the check in FormClosing, which needs exactly one selected
            ' row.
            e.Layout.Override.SelectTypeRow = SelectType.Single

            ' Column 0 is the position ID from the query. It is hidden but stays in each row's
            ' data.
            e.Layout.Bands(0).Columns(0).Hidden = True

            e.Layout.Bands(0).Columns("Umisteni").Header.Caption = Translator.LocalizedStringByKey("<LS:353#>") 'Umístění
            e.Layout.Bands(0).Columns("Sklad").Header.Caption = Translator.LocalizedStringByKey("<LS:354#>") 'Sklad
            e.Layout.Bands(0).Columns("Patro").Header.Caption = Translator.LocalizedStringByKey("<LS:355#>") 'Patro
            e.Layout.Bands(0).Columns("Ulice").Header.Caption = Translator.LocalizedStringByKey("<LS:356#>") 'Ulice
            e.Layout.Bands(0).Columns("Rada").Header.Caption = Translator.LocalizedStringByKey("<LS:357#>") 'Řada
            e.Layout.Bands(0).Columns("Regal").Header.Caption = Translator.LocalizedStringByKey("<LS:358#>") 'Regál
            e.Layout.Bands(0).Columns("Police").Header.Caption = Translator.LocalizedStringByKey("<LS:359#>") 'Police
            e.Layout.Bands(0).Columns("OddilPolice").Header.Caption = Translator.LocalizedStringByKey("<LS:360#>") 'Oddíl police
            e.Layout.Bands(0).Columns("OddilPolicePoradi").Header.Caption = Translator.LocalizedStringByKey("<LS:361#>") 'Pořadí v oddílu

            e.Layout.Bands(0).Columns("Umisteni").CellAppearance.TextHAlign = HAlign.Center

            e.Layout.Bands(0).Columns("Sklad").CellAppearance.TextHAlign = HAlign.Left
            e.Layout.Bands(0).Columns("Patro").CellAppearance.TextHAlign = HAlign.Left
            e.Layout.Bands(0).Columns("Ulice").CellAppearance.TextHAlign = HAlign.Left
            e.Layout.Bands(0).Columns("Rada").CellAppearance.TextHAlign = HAlign.Left
            e.Layout.Bands(0).Columns("Regal").CellAppearance.TextHAlign = HAlign.Left
            e.Layout.Bands(0).Columns("Police").CellAppearance.TextHAlign = HAlign.Left
            e.Layout.Bands(0).Columns("OddilPolice").CellAppearance.TextHAlign = HAlign.Left
            e.Layout.Bands(0).Columns("OddilPolicePoradi").CellAppearance.TextHAlign = HAlign.Left

            e.Layout.Bands(0).Columns("Umisteni").CellAppearance.FontData.Bold = DefaultableBoolean.True

            ' Runs after the defaults above, under the key SPRAVCE_UMISTENI_VE_SKLADU.
            AxFindBar1.LoadVzhled(grd, "SPRAVCE_UMISTENI_VE_SKLADU")

        Catch
            MsgBox(Err.Description)
        End Try
    End Sub


    ''' <summary>
    ''' Finds the row under the pointer: the last element entered is either a row element itself or
    ''' has one as its nearest ancestor. A double click outside any row, such as on a header, finds
    ''' no row and exits.
    ''' </summary>
    Private Sub Grd_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grd.DoubleClick

        Dim grdX As UltraGrid = DirectCast(sender, UltraGrid)
        Dim UIEl As Infragistics.Win.UIElement
        UIEl = grdX.DisplayLayout.UIElement.LastElementEntered

        Dim rowElement As Infragistics.Win.UltraWinGrid.RowUIElement
        If (TypeOf UIEl Is Infragistics.Win.UltraWinGrid.RowUIElement) Then

            rowElement = DirectCast(UIEl, Infragistics.Win.UltraWinGrid.RowUIElement)
        Else
            rowElement = DirectCast(UIEl.GetAncestor(GetType(Infragistics.Win.UltraWinGrid.RowUIElement)), Infragistics.Win.UltraWinGrid.RowUIElement)

            If (rowElement Is Nothing) Then
                Exit Sub
            End If
        End If

        Exit Sub

    End Sub

    ''' <summary>
    ''' Called after each load and after every grid selection change, key release and mouse release.
    ''' </summary>
    Private Sub Set_Tlacitka()

    End Sub

    Private Sub Grd_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles grd.AfterSelectChange
        Set_Tlacitka()
    End Sub

    Private Sub Grd_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grd.KeyUp
        Set_Tlacitka()
    End Sub

    Private Sub Grd_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grd.MouseUp
        Set_Tlacitka()
    End Sub


    ''' <summary>
    ''' Exports the grid with the Vse choice and an empty second argument.
    ''' </summary>
    Private Sub mn_Export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        NETCore.Exporting.DataExporter.ExportGrid(grd, "", Enums.ExportVyber.Vse)
    End Sub

    ''' <summary>
    ''' Every Find event rebuilds the query with the current filter state and rebinds the grid. This
    ''' drops the user's selection and selects the first row again.
    ''' </summary>
    Private Sub AxFindBar1_Find(ByVal RaiseEventby As AXFindBar.FindEventRaiseBy) Handles AxFindBar1.Find
        Nacist()
    End Sub

    ''' <summary>
    ''' Close passes through FormClosing, which can cancel it when the selection is not exactly one
    ''' row.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmSkladVyberPozice_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only OK is checked, so Cancel always closes. The test "<> 1" also covers zero rows, both
        ' for an empty list and for a cleared selection.
        If Me.DialogResult = Windows.Forms.DialogResult.OK AndAlso grd.Selected.Rows.Count <> 1 Then
            MsgBox(Translator.LocalizedStringByKey("<LS:362#>"), vbExclamation)
            e.Cancel = True
        End If
    End Sub

End Class
