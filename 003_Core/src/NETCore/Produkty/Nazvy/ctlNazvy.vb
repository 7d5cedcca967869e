' Lists product names with their sortiment, subgroup and group, filtered by four search boxes. The
' user can add, edit, delete, export or refresh the list from a toolbar. The public
' Nacist(FindText) is the entry point: it fills the main search box, runs the query once and sets
' Loaded. After that, any change to a search box re-runs the private Nacist. Edit and Delete are
' enabled only while the grid has a selected row, and this is rechecked after each load and after
' each key press or mouse-up in the grid.
Imports Core.Enums
Imports Core.NETCore.UserInterface
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars
Imports System.Data.SqlClient


Namespace NETCore.Produkty.Nazvy
Public Class ctlNazvy
    Dim Loaded As Boolean = False

#Region "General"


    ''' <summary>
    ''' The FindText argument is put into txtFind before the first load, so it becomes the initial
    ''' name filter.
    ''' </summary>
    Public Overloads Sub Nacist(ByVal FindText As String)

        txtFind.Text = FindText

        Me.Nacist()
        Loaded = True

    End Sub

    Private Overloads Sub Nacist()

        ' The DoEvents calls let pending painting and the wait cursor appear before the query
        ' blocks the UI thread.
        Application.DoEvents()

        Me.Cursor = Cursors.WaitCursor
        MainForm.GetNew.SetCursor(Cursors.WaitCursor)
        Application.DoEvents()

        Try
            Dim SqlCmd As SqlCommand

            ' The base query returns at most 1000 names containing @Find anywhere. Missing
            ' sortiment, subgroup or group names become @Nezarazeno through isnull. Subgroups are
            ' level 2 rows of ProduktoveSkupiny, and groups are the level 1 rows reached through
            ' the subgroup's ID_Parent.
            Dim txt As String = "SELECT  TOP 1000       " & _
                  "SKLAD_CIS_Nazvy.ID, " & _
                  "               SKLAD_CIS_Nazvy.Nazev, " & _
                  "               isnull(SKLAD_CIS_Sortimenty.Nazev,@Nezarazeno) as Sortiment , " & _
                  "               isnull(Podskupiny.Nazev,@Nezarazeno) as Podskupina, " & _
                  "               isnull(Skupiny.Nazev,@Nezarazeno) as Skupina " & _
                  " FROM           SKLAD_CIS_Nazvy  with (nolock)                     " & _
                  " LEFT JOIN " & _
                  "                 SKLAD_CIS_Sortimenty with (nolock) ON SKLAD_CIS_Nazvy.ID_Sortiment=SKLAD_CIS_Sortimenty.ID " & _
                  "               LEFT JOIN " & _
                  "                 (SELECT * FROM SKLAD_CIS_ProduktoveSkupiny with (nolock) WHERE ID_Level=2) Podskupiny ON SKLAD_CIS_Sortimenty.ID_Skupina=Podskupiny.ID " & _
                  "               LEFT JOIN " & _
                  "                 (SELECT * FROM SKLAD_CIS_ProduktoveSkupiny with (nolock) WHERE ID_Level=1) Skupiny ON Podskupiny.ID_Parent=Skupiny.ID" & _
                  " WHERE          SKLAD_CIS_Nazvy.Nazev Like '%' + @Find + '%'"
            ' Each non-empty filter wraps the previous text as derived table DTBL, so the filters
            ' combine with AND. For example, Sortiment plus Skupina gives two nested wrappers.
            ' They act on the 1000 rows already chosen, and they match the placeholder text for
            ' unassigned rows.
            If txtFindSortiment.Text.Length > 0 Then txt = "SELECT * FROM (" & txt & ") DTBL WHERE Sortiment Like '%' + @Sortiment + '%'"
            If txtFindPodskupina.Text.Length > 0 Then txt = "SELECT * FROM (" & txt & ") DTBL WHERE Podskupina Like '%' + @Podskupina + '%'"
            If txtFindSkupina.Text.Length > 0 Then txt = "SELECT * FROM (" & txt & ") DTBL WHERE Skupina Like '%' + @Skupina + '%'"

            SqlCmd = New SqlCommand(txt, Database.Connection)
            ' All five parameters are always added, even when the wrapper that uses them was not
            ' built. The If(..., String.Empty) guards keep a Nothing value out of AddWithValue.
            SqlCmd.Parameters.AddWithValue("@Nezarazeno", If(Translator.LocalizedStringByKey("<LS:2640#>"), String.Empty))
            SqlCmd.Parameters.AddWithValue("@Find", If(txtFind.Text, String.Empty))
            SqlCmd.Parameters.AddWithValue("@Sortiment", If(txtFindSortiment.Text, String.Empty))
            SqlCmd.Parameters.AddWithValue("@Podskupina", If(txtFindPodskupina.Text, String.Empty))
            SqlCmd.Parameters.AddWithValue("@Skupina", If(txtFindSkupina.Text, String.Empty))


            Dim Dtbl As New DataTable

            ' Load reads every row into the table before Database.Close runs, so the grid does not
            ' depend on the open reader.
            Dtbl.Load(SqlCmd.ExecuteReader)

            Grd.DataSource = Dtbl
            Database.Close(SqlCmd)

            ' Selecting and activating the first row makes Set_Tlacitka enable Edit and Delete
            ' right after a non-empty load.
            If Grd.Rows.Count > 0 Then
                Grd.Rows(0).Selected = True
                Grd.Rows(0).Activate()
            End If

            Set_Tlacitka()

        Catch ex As Exception
            ' With the Events interface type, errors are logged as events instead of showing a
            ' message box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & (System.Reflection.MethodInfo.GetCurrentMethod.ToString) & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & (System.Reflection.MethodInfo.GetCurrentMethod.ToString) & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try

        ' The cursor is reset after the Try block, so it returns to default even when the query
        ' fails.
        Application.DoEvents()

        Me.Cursor = Cursors.Default
        MainForm.GetNew.SetCursor(Cursors.Default)
        Application.DoEvents()

    End Sub

    Private Sub txtFind_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFind.ValueChanged
        If Loaded Then Nacist()
    End Sub

#End Region

#Region "Toolbars"

    Private Sub txtFindSortiment_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtFindSortiment.ValueChanged
        If Loaded Then Nacist()
    End Sub

    Private Sub txtFindPodskupina_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtFindPodskupina.ValueChanged
        If Loaded Then Nacist()
    End Sub

    Private Sub txtFindSkupina_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtFindSkupina.ValueChanged
        If Loaded Then Nacist()
    End Sub

#End Region

#Region "Grid"

    ''' <summary>
    ''' The column keys here must match the query's aliases. A renamed alias would fail when its
    ''' Columns lookup runs. ID is hidden but is still read by Edit and Delete.
    ''' </summary>
    Private Sub Grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd.InitializeLayout
        e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn

        e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        e.Layout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle

        e.Layout.Bands(0).Columns("ID").Hidden = True
        e.Layout.Bands(0).Columns("Skupina").Header.Caption = Translator.LocalizedStringByKey("<LS:2641#>")
        e.Layout.Bands(0).Columns("Podskupina").Header.Caption = Translator.LocalizedStringByKey("<LS:2642#>")
        e.Layout.Bands(0).Columns("Sortiment").Header.Caption = Translator.LocalizedStringByKey("<LS:2643#>")
        e.Layout.Bands(0).Columns("Nazev").Header.Caption = Translator.LocalizedStringByKey("<LS:2644#>")

        e.Layout.Bands(0).Columns("Nazev").CellAppearance.FontData.Bold = DefaultableBoolean.True
        e.Layout.Bands(0).Columns("Nazev").CellAppearance.FontData.Name = "Tahoma"

    End Sub

    ''' <summary>
    ''' Both tools must exist in UltraToolbarsManager1 under the keys "Edit" and "Delete", or Item
    ''' throws.
    ''' </summary>
    Private Sub Set_Tlacitka()
        If Grd.Selected.Rows.Count > 0 Then
            UltraToolbarsManager1.Tools.Item("Edit").SharedProps.Enabled = True
            UltraToolbarsManager1.Tools.Item("Delete").SharedProps.Enabled = True
        Else
            UltraToolbarsManager1.Tools.Item("Edit").SharedProps.Enabled = False
            UltraToolbarsManager1.Tools.Item("Delete").SharedProps.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Selection can change through the keyboard or the mouse, so both events refresh the button
    ''' state.
    ''' </summary>
    Private Sub Grd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grd.KeyDown
        Set_Tlacitka()
    End Sub

    Private Sub Grd_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grd.MouseUp
        Set_Tlacitka()
    End Sub

#End Region

#Region "Zaznamy"

    Private Sub Add()
        If Not Core.Uzivatele.Opravneni.OveritOpravneni(Core.Enums.Opravneni.SKLAD_ProduktoveNazvy_Novy) Then Exit Sub

        ' A new ID is requested before the dialog opens and passed with True. Edit passes an
        ' existing ID with False. The list reloads only when the dialog returns OK.
        Dim frm As New Add_Nazev(Database.NewID("SKLAD_CIS_Nazvy"), True)

        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            Nacist()
        End If

    End Sub

    Private Sub Edit()
        If Not Core.Uzivatele.Opravneni.OveritOpravneni(Core.Enums.Opravneni.SKLAD_ProduktoveNazvy_Uprava) Then Exit Sub

        ' Only the first selected row is edited. Val then CInt turn the ID cell value into an
        ' Integer.
        Dim frm As New Add_Nazev(CInt(Val(Grd.Selected.Rows(0).Cells("ID").Value)), False)

        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            Nacist()
        End If

    End Sub

    Private Sub Delete()

        If Not Core.Uzivatele.Opravneni.OveritOpravneni(Core.Enums.Opravneni.SKLAD_ProduktoveNazvy_Smazani) Then Exit Sub

        ' The user confirms once, then the loop deletes every selected row by its ID. After that,
        ' a single reload runs.
        If MsgBox(Translator.LocalizedStringByKey("<LS:2645#>"), vbYesNo) <> vbYes Then Exit Sub

        For i As Integer = 0 To Grd.Selected.Rows.Count - 1
            Global.Core.Database.RecordControl.DefaultInstance.DeleteRecord("SKLAD_CIS_Nazvy", CInt(Val(Grd.Selected.Rows(i).Cells("ID").Value)), False, "Opravdu odstranit vybraný záznam?")
        Next

        Nacist()

    End Sub

#End Region

#Region "Podnikani"

    ''' <summary>
    ''' Exceptions from any toolbar action are reported through RaiseErr. The query errors from
    ''' Nacist never reach this handler, because Nacist catches its own.
    ''' </summary>
    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick

        Try
            Select Case e.Tool.Key
                Case "Add" : Add()
                Case "Edit" : Edit()
                Case "Delete" : Delete()
                Case "Export" : NETCore.Exporting.DataExporter.ExportGrid(Grd, "", ExportVyber.Vse)
                Case "Refresh" : Nacist()
            End Select
        Catch
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod, False)
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' InitializeComponent must run first, because every handler refers to the designer's controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
End Namespace
