' Shows warehouses in a two-level grid and lets the user add, edit, delete and archive them.
' Top-level warehouses (ID_Level=1, with their cost centre) are the parent rows, and
' sub-warehouses (ID_Level=2) are nested under them through a DataSet relation. Nacist builds both
' queries, applies the HideArchiv toolbar toggle, binds the grid and then updates button state
' through Set_Tlacitka. InitializeLayout and InitializeRow format the two bands and draw lock and
' archive icons. Edit, Delete and Archivace act on the first selected row, open a dialog or run
' checks, and after a successful change reload through Nacist and raise the SetChange_Sklady
' event.
Imports Infragistics.Win.UltraWinGrid
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinToolbars
Imports Core.NETCore.EventsPrivate

Public Class Synaptic_Sklady
    Public Sub New()
        MyBase.New()
        '-------------------------------------------------------------------------------------------'
        'P o v i n n é   p r o   W i n d o w s   F o r m   D e s i g n e r   p o d p o r u
        InitializeComponent()
        '-------------------------------------------------------------------------------------------'
    End Sub

#Region " Nastavení Labelu nad mřížkou pro Grid "
    ''' <summary>
    ''' Reads and writes the grid's caption text, which is shown as the label above the rows.
    ''' </summary>
    Public Property p_GridLabelText() As String
        Get
            Return Grd.Text
        End Get
        Set(ByVal value As String)
            Grd.Text = value
        End Set
    End Property
    ''' <summary>
    ''' Background colour of the grid caption. It goes through DisplayLayout.CaptionAppearance, so
    ''' it affects only the caption and not the rows.
    ''' </summary>
    Public Property p_GridLabelBackColor() As Drawing.Color
        Get
            Return Grd.DisplayLayout.CaptionAppearance.BackColor
        End Get
        Set(ByVal value As Drawing.Color)
            Grd.DisplayLayout.CaptionAppearance.BackColor = value
        End Set
    End Property
    Public Property p_GridLabelForeColor() As Drawing.Color
        Get
            Return Grd.DisplayLayout.CaptionAppearance.ForeColor
        End Get
        Set(ByVal value As Drawing.Color)
            Grd.DisplayLayout.CaptionAppearance.ForeColor = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Reloads both levels from the database and rebinds the grid. It runs after every dialog that
    ''' returns OK, after a successful delete, and from the Aktualizovat and HideArchiv tools. Any
    ''' exception is reported, not rethrown.
    ''' </summary>
    Public Sub Nacist()
        Try
            ' ID, Locked and Archivace must stay the first three columns, because
            ' Grd_InitializeLayout hides band 0 columns by position 0 to 2. Iko_Locked and
            ' Iko_Archiv are empty placeholders that Grd_InitializeRow fills with images.
            ' Stredisko is built as "(Number) Nazev": a centre numbered 10 named Praha gives "(10)
            ' Praha", and a warehouse with no centre from the LEFT JOIN gives "() ". EshopView
            ' shows ANO only for 1; 0 and NULL give NE. When HideArchiv is checked, archived rows
            ' are dropped, with a NULL Archivace counted as 0.
            Dim SQL As String = "" & _
                                "SELECT      PROVOZOVNY_CIS_Sklady.ID, " & _
                                "						PROVOZOVNY_CIS_Sklady.Locked, " & _
                                "           PROVOZOVNY_CIS_Sklady.Archivace, " & _
                                "           '' as Iko_Locked , " & _
                                "           '' as Iko_Archiv , " & _
                                "           '(' + isnull(PROVOZOVNY_CIS_Strediska.Number,'') + ') ' + isnull(PROVOZOVNY_CIS_Strediska.Nazev,'') as Stredisko, " & _
                                "           PROVOZOVNY_CIS_Sklady.Number, " & _
                                "           PROVOZOVNY_CIS_Sklady.Name, " & _
                                "           PROVOZOVNY_CIS_Sklady.Popis, " & _
                                "			CASE WHEN isnull(EshopView,0)=1 THEN 'ANO' ELSE 'NE' END as EshopView " & _
                                "FROM           PROVOZOVNY_CIS_Sklady " & _
                                "                   LEFT JOIN " & _
                                "                   PROVOZOVNY_CIS_Strediska ON PROVOZOVNY_CIS_Strediska.ID= PROVOZOVNY_CIS_Sklady.ID_Stredisko " & _
                                "WHERE        PROVOZOVNY_CIS_Sklady.ID_Level=1 " & _
                                "					" & IIf(CType(UltraToolbarsManager1.Tools("HideArchiv"), StateButtonTool).Checked, " AND isnull(PROVOZOVNY_CIS_Sklady.Archivace,0)=0 ", "") & " " & _
                                "ORDER BY   PROVOZOVNY_CIS_Sklady.Number "


            ' Sub-warehouse query. ID, ID_Parent, Locked and Archivace must stay first, because
            ' band 1 hides columns 0 to 3 by position. When HideArchiv is checked, it also drops
            ' children whose level-1 parent is archived. Those parents are missing from Tbl, so
            ' the filter keeps every ID_Parent in Tbl2 matched by a row in Tbl when the relation
            ' is added.
            Dim SQL2 As String = "" & _
                                "SELECT     ID, " & _
                                "           ID_Parent, " & _
                                "           Locked, " & _
                                "           Archivace, " & _
                                "           '' as Iko_Locked , " & _
                                "           '' as Iko_Archiv , " & _
                                "           Number, " & _
                                "           Name, " & _
                                "           Popis, " & _
                                "			CASE WHEN isnull(EshopView,0)=1 THEN 'ANO' ELSE 'NE' END as EshopView " & _
                                "FROM       PROVOZOVNY_CIS_Sklady " & _
                                "WHERE      ID_Level=2 " & _
                                "					" & IIf(CType(UltraToolbarsManager1.Tools("HideArchiv"), StateButtonTool).Checked, " AND isnull(Archivace,0)=0 AND ID_Parent NOT IN (SELECT P.ID FROM PROVOZOVNY_CIS_Sklady P WHERE P.ID_Level=1 AND isnull(P.Archivace,0)=1) ", "") & " " & _
                                "ORDER BY   Number "


            Dim datasetVstupy As New DataSet
            Dim da As SqlDataAdapter
            Dim da_Podsklady As SqlDataAdapter
            da = New SqlClient.SqlDataAdapter(SQL, NETCore.Database.Connection)
            da_Podsklady = New SqlClient.SqlDataAdapter(SQL2, NETCore.Database.Connection)
            ' Tables(0) is Tbl and Tables(1) is Tbl2 only because of this fill order, and the
            ' relation below relies on those indexes.
            da.Fill(datasetVstupy, "Tbl")
            da_Podsklady.Fill(datasetVstupy, "Tbl2")

            ' The parent-child relation is what creates band 1 in the grid. By default,
            ' DataRelationCollection.Add also adds a foreign-key constraint, so a child row
            ' without a matching parent throws and ends up in the Catch block.
            datasetVstupy.Relations.Add(datasetVstupy.Tables(0).Columns("ID"), _
                                         datasetVstupy.Tables(1).Columns("ID_Parent"))
            ' Binding to Tbl raises InitializeLayout once and InitializeRow for each row in both
            ' bands.
            Grd.SetDataBinding(datasetVstupy, "Tbl")
            NETCore.Database.Close(da)
            NETCore.Database.Close(da_Podsklady)
            ' Rebinding replaces the rows, so the button state is checked again against the
            ' current selection.
            Set_Tlacitka()
        Catch ex As Exception
            ' Users with the Events interface type get the error as an event entry. Everyone
            ' else gets a message box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Formats both bands the same way: key and flag columns are hidden by position, the text
    ''' columns get localised captions, and fixed widths are set. ResizeAllColumns stretches columns
    ''' to the grid width. The two icon columns get a locked width of 25 and no auto-sizing, so they
    ''' stay narrow.
    ''' </summary>
    Private Sub Grd_InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) Handles Grd.InitializeLayout
        e.Layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns

        Grd.DisplayLayout.Bands(0).ColHeadersVisible = True
        ' Child rows show no header of their own and line up under the parent band's captions.
        Grd.DisplayLayout.Bands(1).ColHeadersVisible = False

        ' The expansion indicator is shown on each row and is checked against actual child rows
        ' only when the row is expanded.
        e.Layout.Override.ExpansionIndicator = ShowExpansionIndicator.CheckOnExpand

        '1. Level
        Grd.DisplayLayout.Bands(0).Columns(0).Hidden = True
        Grd.DisplayLayout.Bands(0).Columns(1).Hidden = True
        Grd.DisplayLayout.Bands(0).Columns(2).Hidden = True

        Grd.DisplayLayout.Bands(0).Columns("Number").Header.Caption = Translator.LocalizedStringByKey("<LS:1763#>")
        Grd.DisplayLayout.Bands(0).Columns("Name").Header.Caption = Translator.LocalizedStringByKey("<LS:1764#>")
        Grd.DisplayLayout.Bands(0).Columns("Popis").Header.Caption = Translator.LocalizedStringByKey("<LS:1765#>")
        Grd.DisplayLayout.Bands(0).Columns("Iko_Locked").Header.Caption = ""
        Grd.DisplayLayout.Bands(0).Columns("Iko_Archiv").Header.Caption = ""
        Grd.DisplayLayout.Bands(0).Columns("EshopView").Header.Caption = "Eshop"

        Grd.DisplayLayout.Bands(0).Columns("Name").Width = 150
        Grd.DisplayLayout.Bands(0).Columns("Popis").Width = 200
        Grd.DisplayLayout.Bands(0).Columns("Number").Width = 60
        Grd.DisplayLayout.Bands(0).Columns("Iko_Locked").Width = 25
        Grd.DisplayLayout.Bands(0).Columns("Iko_Archiv").Width = 25

        Grd.DisplayLayout.Bands(0).Columns("Iko_Locked").LockedWidth = True
        Grd.DisplayLayout.Bands(0).Columns("Iko_Archiv").LockedWidth = True

        Grd.DisplayLayout.Bands(0).Columns("Iko_Locked").AutoSizeMode = ColumnAutoSizeMode.None
        Grd.DisplayLayout.Bands(0).Columns("Iko_Archiv").AutoSizeMode = ColumnAutoSizeMode.None

        Grd.DisplayLayout.Bands(0).Columns("Iko_Locked").AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
        Grd.DisplayLayout.Bands(0).Columns("Iko_Archiv").AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False

        ' Centres the ANO/NE text and places the icons in the middle of their narrow cells.
        Grd.DisplayLayout.Bands(0).Columns("EshopView").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
        Grd.DisplayLayout.Bands(0).Columns("Iko_Locked").CellAppearance.ImageHAlign = Infragistics.Win.HAlign.Center
        Grd.DisplayLayout.Bands(0).Columns("Iko_Locked").CellAppearance.ImageVAlign = Infragistics.Win.VAlign.Middle
        Grd.DisplayLayout.Bands(0).Columns("Iko_Archiv").CellAppearance.ImageHAlign = Infragistics.Win.HAlign.Center
        Grd.DisplayLayout.Bands(0).Columns("Iko_Archiv").CellAppearance.ImageVAlign = Infragistics.Win.VAlign.Middle

        '2.Level
        Grd.DisplayLayout.Bands(1).Columns(0).Hidden = True
        Grd.DisplayLayout.Bands(1).Columns(1).Hidden = True
        Grd.DisplayLayout.Bands(1).Columns(2).Hidden = True
        Grd.DisplayLayout.Bands(1).Columns(3).Hidden = True

        Grd.DisplayLayout.Bands(1).Columns("Number").Header.Caption = Translator.LocalizedStringByKey("<LS:1763#>")
        Grd.DisplayLayout.Bands(1).Columns("Name").Header.Caption = Translator.LocalizedStringByKey("<LS:1764#>")
        Grd.DisplayLayout.Bands(1).Columns("Popis").Header.Caption = Translator.LocalizedStringByKey("<LS:1765#>")
        Grd.DisplayLayout.Bands(1).Columns("Iko_Locked").Header.Caption = ""
        Grd.DisplayLayout.Bands(1).Columns("Iko_Archiv").Header.Caption = ""
        Grd.DisplayLayout.Bands(1).Columns("EshopView").Header.Caption = "Eshop"

        Grd.DisplayLayout.Bands(1).Columns("Name").Width = 150
        Grd.DisplayLayout.Bands(1).Columns("Popis").Width = 200
        Grd.DisplayLayout.Bands(1).Columns("Number").Width = 60
        Grd.DisplayLayout.Bands(1).Columns("Iko_Locked").Width = 25
        Grd.DisplayLayout.Bands(1).Columns("Iko_Archiv").Width = 25

        Grd.DisplayLayout.Bands(1).Columns("Iko_Locked").LockedWidth = True
        Grd.DisplayLayout.Bands(1).Columns("Iko_Archiv").LockedWidth = True

        Grd.DisplayLayout.Bands(1).Columns("Iko_Locked").AutoSizeMode = ColumnAutoSizeMode.None
        Grd.DisplayLayout.Bands(1).Columns("Iko_Archiv").AutoSizeMode = ColumnAutoSizeMode.None

        Grd.DisplayLayout.Bands(1).Columns("Iko_Locked").AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
        Grd.DisplayLayout.Bands(1).Columns("Iko_Archiv").AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False

        Grd.DisplayLayout.Bands(1).Columns("EshopView").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
        Grd.DisplayLayout.Bands(1).Columns("Iko_Locked").CellAppearance.ImageHAlign = Infragistics.Win.HAlign.Center
        Grd.DisplayLayout.Bands(1).Columns("Iko_Locked").CellAppearance.ImageVAlign = Infragistics.Win.VAlign.Middle
        Grd.DisplayLayout.Bands(1).Columns("Iko_Archiv").CellAppearance.ImageHAlign = Infragistics.Win.HAlign.Center
        Grd.DisplayLayout.Bands(1).Columns("Iko_Archiv").CellAppearance.ImageVAlign = Infragistics.Win.VAlign.Middle
    End Sub

    ''' <summary>
    ''' Runs for rows in both bands, since both queries return Locked and Archivace. Appending ""
    ''' turns DBNull into an empty string, which Val reads as 0, so a NULL flag shows no icon and
    ''' only a value of exactly 1 shows one.
    ''' </summary>
    Private Sub Grd_InitializeRow(ByVal sender As Object, ByVal e As InitializeRowEventArgs) Handles Grd.InitializeRow
        Try
            If Val(e.Row.Cells("Locked").Value & "") = 1 Then
                e.Row.Cells("Iko_Locked").Appearance.Image = My.Resources.Ucto_Lock
            End If
            If Val(e.Row.Cells("Archivace").Value & "") = 1 Then
                e.Row.Cells("Iko_Archiv").Appearance.Image = My.Resources.RecycleBin_16
            End If
        Catch
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, False)
        End Try
    End Sub

    ''' <summary>
    ''' Edit, Delete and Archivace are enabled only while at least one row is selected, because each
    ''' of them reads Selected.Rows(0). Add, Export and the refresh tool are left unchanged.
    ''' </summary>
    Private Sub Set_Tlacitka()
        If Grd.Selected.Rows.Count > 0 Then
            UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = True
            UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = True
            UltraToolbarsManager1.Tools("Archivace").SharedProps.Enabled = True
        Else
            UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = False
            UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = False
            UltraToolbarsManager1.Tools("Archivace").SharedProps.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Keyboard navigation can change the selection, so the buttons are checked again.
    ''' </summary>
    Private Sub Grd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grd.KeyDown
        Call Set_Tlacitka()
    End Sub

    ''' <summary>
    ''' A mouse click can change the selection, so the buttons are checked again.
    ''' </summary>
    Private Sub Grd_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grd.MouseUp
        Call Set_Tlacitka()
    End Sub

    ''' <summary>
    ''' Maps classic ToolBar buttons by name to the same Add, Edit and Delete actions. Unknown names
    ''' are ignored, and errors are reported through RaiseErr.
    ''' </summary>
    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, _
                                     ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs)
        Try
            Select Case e.Button.Name

                Case "Add"
                    Add()

                Case "Edit"
                    Edit()

                Case "Delete"
                    Delete()
            End Select
        Catch
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, False)
        End Try
    End Sub

    Private Sub Grd_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd.DoubleClick
        Dim grid As Infragistics.Win.UltraWinGrid.UltraGrid = DirectCast(sender, Infragistics.Win.UltraWinGrid.UltraGrid)
        ' LastElementEntered is the UI element under the pointer. Double-clicks on headers,
        ' captions or empty space are ignored because no row element is found.
        Dim el As Infragistics.Win.UIElement = grid.DisplayLayout.UIElement.LastElementEntered
        Dim row As Infragistics.Win.UltraWinGrid.RowUIElement
        If (TypeOf el Is Infragistics.Win.UltraWinGrid.RowUIElement) Then
            row = CType(el, Infragistics.Win.UltraWinGrid.RowUIElement)
        Else
            ' Walks up from a cell or other inner element to the row that contains it. Nothing
            ' means the click was outside any row.
            row = CType(el.GetAncestor(GetType(Infragistics.Win.UltraWinGrid.RowUIElement)), Infragistics.Win.UltraWinGrid.RowUIElement)
            If (row Is Nothing) Then Exit Sub
        End If

        Try
            ' Edit works on the selected row, not on the row element found above, so this relies
            ' on the click having already selected that row.
            Edit()
        Catch
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, False)
        End Try
    End Sub

    ''' <summary>
    ''' Reserves a new ID before the dialog opens and passes True, where Edit passes False. The grid
    ''' reloads and the change event is raised only when the dialog returns OK. The Add tool always
    ''' opens the top-level warehouse dialog.
    ''' </summary>
    Sub Add()
        Dim frm As New Add_Sklad(NETCore.Database.NewID("PROVOZOVNY_CIS_Sklady"), True)

        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            Nacist()
            NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent.SetChange_Sklady)
        End If
    End Sub

    Sub Edit()
        ' Chooses the dialog by the band of the first selected row. Band 0 opens Add_Sklad with
        ' the ID. Band 1 opens Add_Podsklad, which also needs ID_Parent, a column that exists only
        ' in the sub-warehouse table.
        Select Case Grd.Selected.Rows(0).Band.Index
            Case 0
                Dim frm As New Add_Sklad(CInt(Grd.Selected.Rows(0).Cells("ID").Value), False)
                If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Nacist()
                    NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent.SetChange_Sklady)
                End If
            Case 1
                Dim frm As New Add_Podsklad(CInt(Grd.Selected.Rows(0).Cells("ID").Value), CInt(Grd.Selected.Rows(0).Cells("ID_Parent").Value), False)
                If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Nacist()
                    NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent.SetChange_Sklady)
                End If
        End Select


    End Sub

    ''' <summary>
    ''' Runs three checks in a fixed order: locked, has sub-warehouses, not empty. The first one
    ''' that fails shows its message and stops, so a locked warehouse that also has children reports
    ''' only the lock. DeleteRecord gets a localised text and True, and the grid reloads only when
    ''' it returns True.
    ''' </summary>
    Sub Delete()
        If NETCore.Sklad.Sklady.JeUzamceny(CInt(Grd.Selected.Rows(0).Cells("ID").Value)) Then
            MsgBox(Translator.LocalizedStringByKey("<LS:1766#>"), MsgBoxStyle.Information)
            Exit Sub
        End If

        If NETCore.Sklad.Sklady.MaPodsklady(CInt(Grd.Selected.Rows(0).Cells("ID").Value)) Then
            MsgBox(Translator.LocalizedStringByKey("<LS:1767#>"), MsgBoxStyle.Information)
            Exit Sub
        End If

        If Not NETCore.Sklad.Sklady.JePrazdny(CInt(Grd.Selected.Rows(0).Cells("ID").Value)) Then
            MsgBox(Translator.LocalizedStringByKey("<LS:1768#>"), MsgBoxStyle.Information)
            Exit Sub
        End If

        If Database.RecordControl.DefaultInstance.DeleteRecord("PROVOZOVNY_CIS_Sklady", CInt(Grd.Selected.Rows(0).Cells("ID").Value), True, Translator.LocalizedStringByKey("<LS:1769#>")) Then
            Nacist()
            NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent.SetChange_Sklady)
        End If
    End Sub

    Private Sub Archivace()
        ' Uses the first selected row's ID. Both bands have an ID column, so this works for
        ' warehouses and sub-warehouses.
        Dim frm As New Frm_Archivace_Sklad(CInt(Grd.Selected.Rows(0).Cells("ID").Value))
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            Nacist()
            NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent.SetChange_Sklady)
        End If

    End Sub

    ''' <summary>
    ''' Dispatches toolbar tools by key, and any key not listed is ignored. HideArchiv is a state
    ''' button, so its Checked value has already toggled when Nacist reads it to rebuild both
    ''' queries.
    ''' </summary>
    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Select Case e.Tool.Key
            Case "Add"
                Add()
            Case "Edit"
                Edit()
            Case "Delete"
                Delete()
            Case "Export"
                ' Exports the whole grid, using the Vse selection option with an empty second
                ' argument.
                NETCore.Exporting.DataExporter.ExportGrid(Grd, "", Enums.ExportVyber.Vse)

            Case "Aktualizovat"
                Nacist()

            Case "Archivace"
                Archivace()

            Case "HideArchiv"
                Nacist()
        End Select
    End Sub

End Class
