' Shows the records of SKLAD_CIS_Nazvy in an Infragistics grid, with each name's sortiment,
' subgroup, group and count of level-1 products. Nacist builds a nested SQL query from the list
' kind and the search bar text, binds the result, then refreshes the rows so Grd_InitializeRow
' fills the img cell. Toolbar clicks go to add, edit, delete, export, show and refresh. Add, edit
' and delete reload through Nacist afterwards. The edit, delete and show buttons are enabled from
' the grid selection after each key or mouse action.
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports ADODB
Imports Core.CoreOld.enums_NazvosloviDruhSeznamu

Public Class AX_DF_Nazvy

    Public Sub New()
        MyBase.New()

        'Tato metoda je vyžadována návrhářem formulářů systému Windows.
        InitializeComponent()

        ' The search bar is configured only after InitializeComponent has created it.
        AxFindBar1.Init_FindBar("Nazev:Název", "Nazev", "Datum:Datum", "Datum")
    End Sub


    Public Event event_Find(ByVal Text As String)

    '--- Declaration ---
    Dim iDruhSeznamu As CoreOld.enums_NazvosloviDruhSeznamu = df_NazvyPuvodni

#Region "Properties"

    Public Property p_DruhSeznamu() As CoreOld.enums_NazvosloviDruhSeznamu
        Get
            p_DruhSeznamu = iDruhSeznamu
        End Get
        Set(ByVal Value As CoreOld.enums_NazvosloviDruhSeznamu)
            iDruhSeznamu = Value
        End Set
    End Property

    ''' <summary>
    ''' Maps directly to the search bar's visibility; no state of its own.
    ''' </summary>
    Public Property p_PanelHledani() As Boolean
        Get
            p_PanelHledani = AxFindBar1.Visible
        End Get
        Set(ByVal Value As Boolean)
            AxFindBar1.Visible = Value
        End Set
    End Property

#End Region

    Public Sub Nacist()

        Dim stSQL, stHledej As String
        Dim da As SqlClient.SqlDataAdapter
        Dim ds As DataSet

        ' DoEvents on both sides of the cursor change lets the wait cursor paint before the
        ' blocking query starts.
        System.Windows.Forms.Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        Core.NETCore.UserInterface.MainForm.GetNew.SetCursor(Cursors.WaitCursor)
        System.Windows.Forms.Application.DoEvents()

        Try

            ' One row per name. Level-1 products are counted in a grouped derived table and
            ' left-joined, so a name with no products gets Pocet 0. Missing sortiment or groups
            ' get placeholder text. The group chain runs from sortiment to its level-2 subgroup
            ' and on to that subgroup's level-1 parent. The img column is only a placeholder for
            ' the grid.
            stSQL = "SELECT " & _
            "   dbo.SKLAD_CIS_Nazvy.ID, " & _
            "          isnull(dbo.SKLAD_CIS_Nazvy.ID_Sortiment,0) as ID_Sortiment , " & _
            "           ISNULL(dbo.SKLAD_CIS_Nazvy.Je_Spravny, 0) AS Je_Spravny, " & _
            "           '--' as img , " & _
            "           SKLAD_CIS_Nazvy.Nazev, " & _
            "           isnull(SKLAD_CIS_Sortimenty.Nazev,'<není zařazeno>') as Sortiment, " & _
            "                isnull(Podskupiny.Nazev,'<nezařazeno>') as Podskupina, " & _
            "               isnull(Skupiny.Nazev,'<nezařazeno>') as Skupina , " & _
            "          ISNULL(DTBLC.Pocet, 0) AS Pocet" & _
            " FROM      SKLAD_CIS_Nazvy with (nolock) " & _
            "           LEFT OUTER JOIN " & _
            "           (SELECT     COUNT(ID) AS Pocet, ID_Nazev " & _
            "              FROM       (SELECT ID,ID_Nazev from SKLAD_Produkty with (nolock) where ID_Level=1) DTBLL1 " & _
            "               GROUP BY ID_Nazev" & _
            "                ) DTBLC " & _
            "            ON DTBLC.ID_Nazev = dbo.SKLAD_CIS_Nazvy.ID" & _
            "           LEFT OUTER JOIN " & _
            "           SKLAD_CIS_Sortimenty with (nolock) ON SKLAD_CIS_Nazvy.ID_Sortiment=SKLAD_CIS_Sortimenty.ID " & _
            "               LEFT JOIN " & _
            "                  (SELECT * FROM SKLAD_CIS_ProduktoveSkupiny with (nolock) WHERE ID_Level=2) Podskupiny ON SKLAD_CIS_Sortimenty.ID_Skupina=Podskupiny.ID " & _
            "               LEFT JOIN " & _
            "                  (SELECT * FROM SKLAD_CIS_ProduktoveSkupiny with (nolock) WHERE ID_Level=1) Skupiny ON Podskupiny.ID_Parent=Skupiny.ID "

            ' Each kind wraps the base query in a derived table. df_NazvySpravne keeps only rows
            ' with Je_Spravny = 1. Any other value leaves the base query unwrapped, which still
            ' works with the later wraps.
            Select Case iDruhSeznamu
                Case CoreOld.enums_NazvosloviDruhSeznamu.df_NazvyPuvodni
                    stSQL = "SELECT * from (" & stSQL & ") DTBL "
                Case CoreOld.enums_NazvosloviDruhSeznamu.df_NazvySpravne
                    stSQL = "SELECT * from (" & stSQL & ") DTBL where Je_Spravny=1 "
            End Select

            stHledej = AxFindBar1.FindedText

            ' Typing abc gives the pattern %abc%, which matches anywhere in Nazev. The pattern
            ' goes in as the @Hledej parameter rather than as text in the SQL. Both If blocks test
            ' the same condition, so the placeholder and the parameter always appear together.
            If stHledej <> "" Then
                stHledej = "%" & stHledej & "%"
                stSQL = "SELECT * from (" & stSQL & ") DTBLNZ where Nazev Like @Hledej "
            End If

            ' ORDER BY stays in the outermost query so it applies after every filter.
            stSQL = "SELECT * from(" & stSQL & ")DTBLX ORDER BY Nazev"

            ds = New DataSet
            da = New SqlClient.SqlDataAdapter(stSQL, NETCore.Database.Connection)
            If stHledej <> "" Then
                da.SelectCommand.Parameters.AddWithValue("@Hledej", stHledej)
            End If

            ' The table name Nazvy must match the member name passed to SetDataBinding.
            da.Fill(ds, "Nazvy")

            Grd.SetDataBinding(ds, "Nazvy")

            NETCore.Database.Close(da)
            ' Recomputes the button state against the freshly bound rows.
            Set_Tlacitka()


            '====================================== Obarveni OK nazvu ===================================

            Grd.Rows.Refresh(RefreshRow.FireInitializeRow)

        Catch ex As Exception
            ' With the Events interface (a host without windows) no one can close a message box, so
            ' the error goes to the event list instead.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try

        ' Runs after the Try block, so the cursor is restored on success and on error alike.
        System.Windows.Forms.Application.DoEvents()
        Me.Cursor = Cursors.Default
        Core.NETCore.UserInterface.MainForm.GetNew.SetCursor(Cursors.Default)
        System.Windows.Forms.Application.DoEvents()
    End Sub

#Region "Grid"

    Private Sub Grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd.InitializeLayout

        ' Whole-row clicks with extended selection allow several rows to be selected, which Delete
        ' then walks through.
        e.Layout.Override.CellClickAction = CellClickAction.RowSelect
        e.Layout.Override.SelectTypeRow = SelectType.ExtendedAutoDrag
        e.Layout.AutoFitStyle = AutoFitStyle.None

        e.Layout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True

        e.Layout.Bands(0).ColHeaderLines = 2
        e.Layout.Bands(0).ColHeadersVisible = True

        '--- Skryti sloupcu
        Grd.DisplayLayout.Bands(0).Columns(0).Hidden = True
        ' Columns 0 to 2 are ID, ID_Sortiment and Je_Spravny in the order of the SELECT.
        ' Reordering the query changes which columns are hidden.
        Grd.DisplayLayout.Bands(0).Columns(1).Hidden = True
        Grd.DisplayLayout.Bands(0).Columns(2).Hidden = True

        Grd.DisplayLayout.Bands(0).Override.CellAppearance.BorderColor = Color.WhiteSmoke
        Grd.DisplayLayout.Bands(0).Override.RowAppearance.BorderColor = Color.WhiteSmoke

        '--- Nazvy sloupcu
        Grd.DisplayLayout.Bands(0).Columns("img").Header.Caption = ""
        Grd.DisplayLayout.Bands(0).Columns("Nazev").Header.Caption = Translator.LocalizedString(2629)
        Grd.DisplayLayout.Bands(0).Columns("Pocet").Header.Caption = Translator.LocalizedString(2630)
        e.Layout.Bands(0).Columns("Skupina").Header.Caption = Translator.LocalizedString(2641)
        e.Layout.Bands(0).Columns("Podskupina").Header.Caption = Translator.LocalizedString(2642)
        e.Layout.Bands(0).Columns("Sortiment").Header.Caption = Translator.LocalizedString(2643)

        '--- Sirka sloupcu
        Grd.DisplayLayout.Bands(0).Columns("img").Width = 40
        Grd.DisplayLayout.Bands(0).Columns("Pocet").Width = 60
        Grd.DisplayLayout.Bands(0).Columns("Nazev").Width = 200

        '--- Nastaveni tabulky
        Grd.DisplayLayout.Bands(0).Columns("Pocet").CellAppearance.TextHAlign = HAlign.Center
        Grd.DisplayLayout.Bands(0).Columns("Nazev").CellAppearance.TextHAlign = HAlign.Left

        ' Called after the defaults above. The key includes the enum name, for example
        ' NAZVOSLOVI_SDDF_46_df_NazvySpravne, so each list kind has its own saved layout.
        AxFindBar1.LoadVzhled(Grd, "NAZVOSLOVI_SDDF_46_" & iDruhSeznamu.ToString)

    End Sub

    Private Sub Grd_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles Grd.InitializeRow
        Try
            ' Appending an empty string turns DBNull into text that Val reads as 0, so a null flag
            ' counts as not correct. The cell's value is replaced with localized text, so the
            ' query's placeholder is never shown.
            If Val(e.Row.Cells("Je_Spravny").Value & "") = 1 Then
                e.Row.Cells("img").Appearance.Image = My.Resources.OKBlue_16
                e.Row.Cells("img").Value = Translator.LocalizedStringByKey("<LS:2631#>")
            Else
                e.Row.Cells("img").Appearance.Image = Nothing
                e.Row.Cells("img").Value = Translator.LocalizedStringByKey("<LS:2632#>")
            End If

        Catch
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod, False)
        End Try
    End Sub

    Private Sub Set_Tlacitka()

        ' Only edit, delete and show need a selected row. The other toolbar tools are left as they
        ' are.
        If Grd.Selected.Rows.Count > 0 Then
            Me.UltraToolbarsManager1.Tools("Upravit").SharedProps.Enabled = True
            Me.UltraToolbarsManager1.Tools("Odstranit").SharedProps.Enabled = True
            Me.UltraToolbarsManager1.Tools("Ukazat").SharedProps.Enabled = True
        Else
            Me.UltraToolbarsManager1.Tools("Upravit").SharedProps.Enabled = False
            Me.UltraToolbarsManager1.Tools("Odstranit").SharedProps.Enabled = False
            Me.UltraToolbarsManager1.Tools("Ukazat").SharedProps.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Selection can change by keyboard, so the buttons are re-evaluated after every key.
    ''' </summary>
    Private Sub Grd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grd.KeyDown
        Set_Tlacitka()
    End Sub

    ''' <summary>
    ''' Same for mouse selection.
    ''' </summary>
    Private Sub Grd_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grd.MouseUp
        Set_Tlacitka()
    End Sub

    ''' <summary>
    ''' Matches the trimmed name exactly, with single quotes doubled for the SQL literal. Returns
    ''' the ID of the first row read, or -1 when no row matches.
    ''' </summary>
    Public Function GetIDSpravnyNazev(ByVal Nazev As String) As Integer
        Dim rs As New ADODB.Recordset

        rs.Open("SELECT * from SKLAD_CIS_Nazvy where Nazev = '" & Replace(Trim(Nazev), "'", "''") & "'", CurrentConnection.mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

        If Not rs.EOF Then
            GetIDSpravnyNazev = CInt(rs.Fields("ID").Value)
        Else
            GetIDSpravnyNazev = -1
        End If

        rs.Close()
        rs = Nothing
    End Function

    Private Sub Grd_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd.DoubleClick
        Dim ui As Infragistics.Win.UIElement
        Dim row As Infragistics.Win.UltraWinGrid.RowUIElement

        With CType(sender, Infragistics.Win.UltraWinGrid.UltraGrid)
            ui = .DisplayLayout.UIElement.LastElementEntered
        End With

        ' Only a double click on a row, or on an element inside a row, opens the editor. Headers
        ' and empty space return early.
        If TypeOf ui Is Infragistics.Win.UltraWinGrid.RowUIElement Then
            row = ui
        Else
            row = ui.GetAncestor(GetType(Infragistics.Win.UltraWinGrid.RowUIElement))
            If row Is Nothing Then Return
        End If

        ' Edit takes Selected.Rows(0), which relies on the click having selected the row through
        ' RowSelect.
        Edit()
    End Sub

#End Region

    Private Sub ShowNum()
        If Grd.Selected.Rows.Count = 0 Then Exit Sub
        ' Only the first selected row is shown, even when several are selected.
        Dim frm As New FrmSkupinykNazvu(CInt(Grd.Selected.Rows(0).Cells("ID").Value))
        frm.Show(Me)
    End Sub

    Private Sub Add()
        ' Without the permission the method exits without a message here.
        If Uzivatele.Opravneni.OveritOpravneni(Enums.Opravneni.SKLAD_ProduktoveNazvy_Novy) = False Then Exit Sub
        Dim ID As Integer

        ' The new ID is obtained before the dialog opens and is passed with True. If the dialog is
        ' cancelled, nothing is reloaded.
        ID = NETCore.Database.NewID("SKLAD_CIS_Nazvy")

        Dim frm As New Add_Nazev(ID, True)
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Nacist()
        End If
    End Sub

    Private Sub Edit()
        If Uzivatele.Opravneni.OveritOpravneni(Enums.Opravneni.SKLAD_ProduktoveNazvy_Uprava) = False Then Exit Sub

        ' Assumes at least one selected row. The toolbar path is guarded by Set_Tlacitka and the
        ' double-click path by the row check.
        Dim frm As New Add_Nazev(CInt(Val(Grd.Selected.Rows(0).Cells("ID").Value)), False)
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Nacist()
        End If
    End Sub

    Private Sub Delete()
        If Uzivatele.Opravneni.OveritOpravneni(Enums.Opravneni.SKLAD_ProduktoveNazvy_Smazani) = False Then Exit Sub

        ' One confirmation covers the whole selection.
        If MsgBox(Translator.LocalizedStringByKey("<LS:2633#>"), MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub

        Dim i As Integer

        For i = 0 To Grd.Selected.Rows.Count - 1
            ' Only names with Pocet 0, used by no level-1 product, are deleted. Other selected
            ' rows are skipped without notice.
            If Val(Grd.Selected.Rows(i).Cells("Pocet").Value) = 0 Then
                Core.Database.RecordControl.DefaultInstance.DeleteRecord("SKLAD_CIS_Nazvy", CInt(Val(Grd.Selected.Rows(i).Cells("ID").Value)), False, "Opravdu odstranit vybraný záznam?")
            End If
        Next i

        ' Reloads even if every selected row was skipped.
        Nacist()
    End Sub

#Region "Manager"

    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick

        Try

            ' Keys are matched literally, including the diacritic in Nový, so they must equal the
            ' toolbar tool keys.
            Select Case e.Tool.Key

                Case "Nový"
                    Add()
                Case "Upravit"
                    Edit()
                Case "Odstranit"
                    Delete()
                Case "Export"
                    NETCore.Exporting.DataExporter.ExportGrid(Grd, "", Enums.ExportVyber.Vse)
                Case "Ukazat"
                    ShowNum()
                Case "Aktualizovat"
                    Nacist()

            End Select

        Catch
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod, False)
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' A search runs a full reload, which reads the current FindedText.
    ''' </summary>
    Private Sub AxFindBar1_Find(ByVal e As Core.AXFindBar.FindEventRaiseBy) Handles AxFindBar1.Find
        Nacist()
    End Sub
End Class
