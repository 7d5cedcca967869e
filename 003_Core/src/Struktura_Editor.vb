' Shows the product hierarchy as a four- or five-level tree in the grid Grd and lets the user add,
' edit and delete its nodes. The levels are groups, subgroups, assortments and, when no supplier
' is set, names. Each node is flagged when the current supplier and area have price-level settings
' or a margin on it. Nacist runs one query per level into a DataSet, links the tables with
' DataRelations and binds the grid. Binding raises InitializeLayout, which styles the bands, and
' InitializeRow, which highlights flagged rows and restores the previous selection. Selection
' changes raise event_OnIDChange and update the ID and Typ properties; toolbar clicks and
' double-clicks route to Add, Edit or Delete, and each of those reloads through Nacist. The
' supplier field decides whether the fifth band exists, and Nacist and InitializeLayout test it
' the same way.
Imports System.Data.SqlClient
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports ADODB

''' <summary>
''' Band index in Grd equals depth in the hierarchy: 0 is the single root row, 1 groups, 2
''' subgroups, 3 assortments and 4 names. Every switch on Band.Index below relies on this mapping.
''' </summary>
Public Class Struktura_Editor

    ''' <summary>
    ''' Level of the row last handled by Grd_AfterSelectChange, exposed through Typ. It stays
    ''' _unknown for the root row and for any band outside 0 to 4.
    ''' </summary>
    Private mTyp As NETCore.Produkty.Enums.UrovenSkladu = NETCore.Produkty.Enums.UrovenSkladu._unknown
    ''' <summary>
    ''' ID of the row last handled by Grd_AfterSelectChange, exposed through ID. It is -1 for the
    ''' root row, and also for the "&lt;nezařazeno&gt;" rows, whose ID column is -1.
    ''' </summary>
    Private iID As Integer = -1
    ''' <summary>
    ''' Supplier contact used to filter the settings and margin joins. A value below 1, including
    ''' the default -1, also makes Nacist load the names level as a fifth band.
    ''' </summary>
    Private iIDDodavatel As Integer = -1
    ''' <summary>
    ''' Area used by the queries, which compare it against isnull(ID_Area,-1). With the default -1,
    ''' only setting rows whose area is null match.
    ''' </summary>
    Private iIDArea As Integer = -1

    ''' <summary>
    ''' These two fields carry the selected row across a reload: Nacist captures them before
    ''' rebinding, InitializeRow reselects the matching row during binding, and Nacist resets both
    ''' to -1 afterwards.
    ''' </summary>
    Private SelectedID As Integer = -1
    Private SelectedBandID As Integer = -1

    ''' <summary>
    ''' Sets supplier and area together and reloads. Setting them through the properties does not
    ''' reload, so this overload is the one-call way to switch context.
    ''' </summary>
    Public Sub Nacist(ByVal IDDodavatel As Integer, ByVal IDArea As Integer)
        iIDDodavatel = IDDodavatel
        iIDArea = IDArea
        Nacist()
    End Sub
    ''' <summary>
    ''' Rebuilds the whole tree from the database, keeping the selected row where it can still be
    ''' found. It ends by refreshing the toolbar through Set_Tlacitka even if loading failed.
    ''' </summary>
    Public Sub Nacist()
        Try
            Grd.SuspendLayout()


            ' The selection is remembered only when exactly one row is selected. With several rows
            ' or none, both fields keep -1 from the previous reset, and the first root row is
            ' selected after the reload.
            If Grd.Selected.Rows.Count = 1 Then
                SelectedID = CInt(Grd.Selected.Rows(0).Cells("ID").Value)
                SelectedBandID = Grd.Selected.Rows(0).Band.Index
            End If

            ' The five queries share one pattern. A DTBL derived table holds the level's rows. It
            ' is left-joined to margin rows and to a per-node count of price-level rows, both
            ' filtered by supplier and area. Each join is then matched on ID_Skupina = DTBL.ID and
            ' on ID_Skupina_Typ equal to that level's enum value. For example, a count of 3 gives
            ' HasSetting 3 and the "Obsahuje nastavení" text, and a null margin gives an empty
            ' MarzeLabel. This first query produces only the synthetic root row with ID -1,
            ' matched against settings stored with the _unknown type.
            Dim SQL_Group As String = "SELECT        DTBL.*, " _
                           & "           isnull(SYSTEM_Kontakty_Ceny.cid,0) as HasSetting, " _
                           & "           CASE WHEN isnull(SYSTEM_Kontakty_Ceny.cid,0) > 0 THEN '(Obsahuje nastavení cenových hladin)' ELSE '' END as Nastaveni, " _
                           & "           CASE WHEN isnull(SYSTEM_Kontakty_Ceny_Marze.Marze_Procenta,0) <> 0 THEN 'Marže pro výpočet MOC z nákupní ceny: ' ELSE '' END as MarzeLabel, " _
                           & "           SYSTEM_Kontakty_Ceny_Marze.Marze_Procenta as Marze_Procenta " _
                           & "           FROM        (SELECT    -1 as ID , " _
                           & "                  'Všechny skupiny' as  Nazev, " _
                           & "                  '' as Count " _
                           & " ) DTBL " _
                           & "           LEFT JOIN  (SELECT * FROM SYSTEM_Kontakty_Ceny_Marze with (nolock) WHERE ID_Kontakt=" & iIDDodavatel & " AND isnull(ID_Area,-1)=" & iIDArea & ") SYSTEM_Kontakty_Ceny_Marze   ON " _
                           & "           SYSTEM_Kontakty_Ceny_Marze.ID_Skupina=DTBL.ID AND SYSTEM_Kontakty_Ceny_Marze.ID_Skupina_Typ=" & NETCore.Produkty.Enums.UrovenSkladu._unknown _
                           & "                       LEFT JOIN  (SELECT count(ID) as cid, ID_Skupina, ID_Skupina_Typ FROM (SELECT * FROM SYSTEM_Kontakty_Ceny with (nolock) WHERE ID_Kontakt=" & iIDDodavatel & " AND isnull(ID_Area,-1)=" & iIDArea & ") SYSTEM_Kontakty_Ceny GROUP BY ID_Skupina, ID_Skupina_Typ) SYSTEM_Kontakty_Ceny   ON " _
                           & "           SYSTEM_Kontakty_Ceny.ID_Skupina=DTBL.ID AND SYSTEM_Kontakty_Ceny.ID_Skupina_Typ=" & NETCore.Produkty.Enums.UrovenSkladu._unknown & " " _
                           & " ORDER BY   DTBL.Nazev"

            ' Level 1 holds groups with ID_Level=1 plus a "<nezařazeno>" row with ID -1. Every row
            ' gets ID_Parent -1, so every row hangs under the root row through relation RL1.
            Dim SQL_Sub As String = "SELECT        DTBL.*, " _
                          & "           isnull(SYSTEM_Kontakty_Ceny.cid,0) as HasSetting, " _
                          & "           CASE WHEN isnull(SYSTEM_Kontakty_Ceny.cid,0) > 0 THEN '(Obsahuje nastavení cenových hladin)' ELSE '' END as Nastaveni, " _
                          & "           CASE WHEN isnull(SYSTEM_Kontakty_Ceny_Marze.Marze_Procenta,0) <> 0 THEN 'Marže pro výpočet MOC z nákupní ceny: ' ELSE '' END as MarzeLabel, " _
                          & "           SYSTEM_Kontakty_Ceny_Marze.Marze_Procenta as Marze_Procenta " _
                          & "           FROM        (SELECT                   ID,            -1 as ID_Parent ,            Nazev,            '' as Count     FROM       SKLAD_CIS_Produktoveskupiny     WHERE      ID_Level=1     UNION         SELECT  -1 as ID ,            -1 as ID_Parent ,            '<nezařazeno>' as Nazev,            '' as Count        ) DTBL " _
                          & "           LEFT JOIN  (SELECT * FROM SYSTEM_Kontakty_Ceny_Marze with (nolock) WHERE ID_Kontakt=" & iIDDodavatel & " AND isnull(ID_Area,-1)=" & iIDArea & ") SYSTEM_Kontakty_Ceny_Marze   ON " _
                          & "           SYSTEM_Kontakty_Ceny_Marze.ID_Skupina=DTBL.ID AND SYSTEM_Kontakty_Ceny_Marze.ID_Skupina_Typ=" & NETCore.Produkty.Enums.UrovenSkladu.ProduktovaSkupina _
                          & "                       LEFT JOIN  (SELECT count(ID) as cid, ID_Skupina, ID_Skupina_Typ FROM (SELECT * FROM SYSTEM_Kontakty_Ceny with (nolock) WHERE ID_Kontakt=" & iIDDodavatel & " AND isnull(ID_Area,-1)=" & iIDArea & ") SYSTEM_Kontakty_Ceny GROUP BY ID_Skupina, ID_Skupina_Typ) SYSTEM_Kontakty_Ceny   ON " _
                          & "           SYSTEM_Kontakty_Ceny.ID_Skupina=DTBL.ID AND SYSTEM_Kontakty_Ceny.ID_Skupina_Typ=" & NETCore.Produkty.Enums.UrovenSkladu.ProduktovaSkupina & " " _
                          & " ORDER BY   DTBL.Nazev"

            ' Level 2 holds subgroups with ID_Level=2 and keeps their real ID_Parent. Its
            ' "<nezařazeno>" row has ID -1 and ID_Parent -1, so it nests under the level-1
            ' "<nezařazeno>" row, not under the root.
            Dim SQL_SubSub As String = "SELECT        DTBL.*, " _
                           & "           isnull(SYSTEM_Kontakty_Ceny.cid,0) as HasSetting, " _
                           & "           CASE WHEN isnull(SYSTEM_Kontakty_Ceny.cid,0) > 0 THEN '(Obsahuje nastavení cenových hladin)' ELSE '' END as Nastaveni, " _
                           & "           CASE WHEN isnull(SYSTEM_Kontakty_Ceny_Marze.Marze_Procenta,0) <> 0 THEN 'Marže pro výpočet MOC z nákupní ceny: ' ELSE '' END as MarzeLabel, " _
                           & "           SYSTEM_Kontakty_Ceny_Marze.Marze_Procenta as Marze_Procenta " _
                           & "           FROM        (SELECT        ID,            ID_Parent,            Nazev,            '' as Count  FROM       SKLAD_CIS_Produktoveskupiny  WHERE      ID_Level=2    UNION         SELECT  -1 as ID ,            -1 as ID_Parent ,            '<nezařazeno>' as Nazev,            '' as Count        ) DTBL " _
                           & "           LEFT JOIN  (SELECT * FROM SYSTEM_Kontakty_Ceny_Marze with (nolock) WHERE ID_Kontakt=" & iIDDodavatel & " AND isnull(ID_Area,-1)=" & iIDArea & ") SYSTEM_Kontakty_Ceny_Marze   ON " _
                           & "           SYSTEM_Kontakty_Ceny_Marze.ID_Skupina=DTBL.ID AND SYSTEM_Kontakty_Ceny_Marze.ID_Skupina_Typ=" & NETCore.Produkty.Enums.UrovenSkladu.ProduktovaPodskupina _
                           & "                       LEFT JOIN  (SELECT count(ID) as cid, ID_Skupina, ID_Skupina_Typ FROM (SELECT * FROM SYSTEM_Kontakty_Ceny with (nolock) WHERE ID_Kontakt=" & iIDDodavatel & " AND isnull(ID_Area,-1)=" & iIDArea & ") SYSTEM_Kontakty_Ceny GROUP BY ID_Skupina, ID_Skupina_Typ) SYSTEM_Kontakty_Ceny   ON " _
                           & "           SYSTEM_Kontakty_Ceny.ID_Skupina=DTBL.ID AND SYSTEM_Kontakty_Ceny.ID_Skupina_Typ=" & NETCore.Produkty.Enums.UrovenSkladu.ProduktovaPodskupina & " " _
                           & " ORDER BY   DTBL.Nazev"

            ' Level 3 holds every row of SKLAD_CIS_Sortimenty, whose parent column is ID_Skupina,
            ' plus a "<nezařazeno>" row with ID -1 and ID_Skupina -1. That row nests under the
            ' level-2 "<nezařazeno>" row.
            Dim SQL_Assortment As String = "SELECT        DTBL.*, " _
                           & "           isnull(SYSTEM_Kontakty_Ceny.cid,0) as HasSetting, " _
                           & "           CASE WHEN isnull(SYSTEM_Kontakty_Ceny.cid,0) > 0 THEN '(Obsahuje nastavení cenových hladin)' ELSE '' END as Nastaveni, " _
                           & "           CASE WHEN isnull(SYSTEM_Kontakty_Ceny_Marze.Marze_Procenta,0) <> 0 THEN 'Marže pro výpočet MOC z nákupní ceny: ' ELSE '' END as MarzeLabel, " _
                           & "           SYSTEM_Kontakty_Ceny_Marze.Marze_Procenta as Marze_Procenta " _
                           & "           FROM        (SELECT    SKLAD_CIS_Sortimenty.ID, " _
                           & "            SKLAD_CIS_Sortimenty.ID_Skupina , " _
                           & "           SKLAD_CIS_Sortimenty.Nazev, " _
                           & "           '' as Count  FROM       SKLAD_CIS_Sortimenty    UNION         SELECT  -1 as ID , " _
                           & "           -1 as ID_Skupina , " _
                           & "           '<nezařazeno>' as Nazev, " _
                           & "           '' as Count        ) DTBL " _
                           & "           LEFT JOIN  (SELECT * FROM SYSTEM_Kontakty_Ceny_Marze with (nolock) WHERE ID_Kontakt=" & iIDDodavatel & " AND isnull(ID_Area,-1)=" & iIDArea & ") SYSTEM_Kontakty_Ceny_Marze   ON " _
                           & "           SYSTEM_Kontakty_Ceny_Marze.ID_Skupina=DTBL.ID AND SYSTEM_Kontakty_Ceny_Marze.ID_Skupina_Typ=" & NETCore.Produkty.Enums.UrovenSkladu.Sortiment _
                           & "                       LEFT JOIN  (SELECT count(ID) as cid, ID_Skupina, ID_Skupina_Typ FROM (SELECT * FROM SYSTEM_Kontakty_Ceny with (nolock) WHERE ID_Kontakt=" & iIDDodavatel & " AND isnull(ID_Area,-1)=" & iIDArea & ") SYSTEM_Kontakty_Ceny GROUP BY ID_Skupina, ID_Skupina_Typ) SYSTEM_Kontakty_Ceny   ON " _
                           & "           SYSTEM_Kontakty_Ceny.ID_Skupina=DTBL.ID AND SYSTEM_Kontakty_Ceny.ID_Skupina_Typ=" & NETCore.Produkty.Enums.UrovenSkladu.Sortiment & " " _
                           & " ORDER BY   DTBL.Nazev"


            ' Level 4 holds names whose isnull(ID_Sortiment,24) matches an existing assortment,
            ' because the join is INNER. DTBL still returns the raw ID_Sortiment, and that column
            ' drives relation RL4. Count is numeric 0 here, while the other levels use an empty
            ' string.
            Dim SQL_Name As String = "SELECT        DTBL.*, " _
                          & "           isnull(SYSTEM_Kontakty_Ceny.cid,0) as HasSetting, " _
                          & "           CASE WHEN isnull(SYSTEM_Kontakty_Ceny.cid,0) > 0 THEN '(Obsahuje nastavení cenových hladin)' ELSE '' END as Nastaveni, " _
                          & "           CASE WHEN isnull(SYSTEM_Kontakty_Ceny_Marze.Marze_Procenta,0) <> 0 THEN 'Marže pro výpočet MOC z nákupní ceny: ' ELSE '' END as MarzeLabel, " _
                          & "           SYSTEM_Kontakty_Ceny_Marze.Marze_Procenta as Marze_Procenta " _
                          & "           FROM        (SELECT    SKLAD_CIS_Nazvy.ID, " _
                          & "               SKLAD_CIS_Nazvy.ID_Sortiment , " _
                          & "            SKLAD_CIS_Nazvy.Nazev, " _
                          & "            0 as Count " _
                          & "                FROM       SKLAD_CIS_Nazvy INNER JOIN SKLAD_CIS_Sortimenty ON   isnull(SKLAD_CIS_Nazvy.ID_Sortiment,24)=SKLAD_CIS_Sortimenty.ID " _
                          & "                ) DTBL " _
                          & "           LEFT JOIN  (SELECT * FROM SYSTEM_Kontakty_Ceny_Marze with (nolock) WHERE ID_Kontakt=" & iIDDodavatel & " AND isnull(ID_Area,-1)=" & iIDArea & ") SYSTEM_Kontakty_Ceny_Marze   ON " _
                          & "           SYSTEM_Kontakty_Ceny_Marze.ID_Skupina=DTBL.ID AND SYSTEM_Kontakty_Ceny_Marze.ID_Skupina_Typ=" & NETCore.Produkty.Enums.UrovenSkladu.Nazev _
                          & "                       LEFT JOIN  (SELECT count(ID) as cid, ID_Skupina, ID_Skupina_Typ FROM (SELECT * FROM SYSTEM_Kontakty_Ceny with (nolock) WHERE ID_Kontakt=" & iIDDodavatel & " AND isnull(ID_Area,-1)=" & iIDArea & ") SYSTEM_Kontakty_Ceny GROUP BY ID_Skupina, ID_Skupina_Typ) SYSTEM_Kontakty_Ceny   ON " _
                          & "           SYSTEM_Kontakty_Ceny.ID_Skupina=DTBL.ID AND SYSTEM_Kontakty_Ceny.ID_Skupina_Typ=" & NETCore.Produkty.Enums.UrovenSkladu.Nazev & " " _
                          & " ORDER BY   DTBL.Nazev"

            ' Fill order fixes the table indexes: Level0 becomes Tables(0), and so on up to
            ' Level4. The relation lines below address tables by index, so both orders must change
            ' together.
            Dim ds As New DataSet
            Dim Adapter_Group As New SqlDataAdapter(SQL_Group, NETCore.Database.Connection)
            Dim Adapter_Sub As New SqlDataAdapter(SQL_Sub, NETCore.Database.Connection)
            Dim Adapter_SubSub As New SqlDataAdapter(SQL_SubSub, NETCore.Database.Connection)
            Dim Adapter_Assortment As New SqlDataAdapter(SQL_Assortment, NETCore.Database.Connection)
            Dim Adapter_Name As New SqlDataAdapter(SQL_Name, NETCore.Database.Connection)
            ds.Clear()
            Adapter_Group.Fill(ds, "Level0")
            Adapter_Sub.Fill(ds, "Level1")
            Adapter_SubSub.Fill(ds, "Level2")
            Adapter_Assortment.Fill(ds, "Level3")
            ' Names are loaded only when no supplier is set. With a supplier, the tree stops at
            ' assortments and band 4 does not exist.
            If iIDDodavatel < 1 Then Adapter_Name.Fill(ds, "Level4")
            ' DataRelations added this way also create constraints. Each parent column must
            ' therefore be unique, and each non-null child key must find a parent row, or Add
            ' throws and the catch below reports it. The grid builds child bands from these
            ' relations in order RL1 to RL4.
            ds.Relations.Add("RL1", ds.Tables(0).Columns("ID"), ds.Tables(1).Columns("ID_Parent"))
            ds.Relations.Add("RL2", ds.Tables(1).Columns("ID"), ds.Tables(2).Columns("ID_Parent"))
            ds.Relations.Add("RL3", ds.Tables(2).Columns("ID"), ds.Tables(3).Columns("ID_Skupina"))
            If iIDDodavatel < 1 Then ds.Relations.Add("RL4", ds.Tables(3).Columns("ID"), ds.Tables(4).Columns("ID_Sortiment"))
            ' Binding to the Level0 table raises InitializeLayout once and InitializeRow for every
            ' row. Those handlers read SelectedID and SelectedBandID, which is why they are set
            ' before this call.
            Grd.SetDataBinding(ds, "Level0")
            NETCore.Database.Close(Adapter_Group)
            NETCore.Database.Close(Adapter_Sub)
            NETCore.Database.Close(Adapter_SubSub)
            NETCore.Database.Close(Adapter_Assortment)
            NETCore.Database.Close(Adapter_Name)


            ' ExpandAll(False) opens only the root row. CollapseAll(True) then collapses every
            ' level, and the second ExpandAll(False) reopens the root alone. The result is a tree
            ' showing the groups under the root, with all deeper levels collapsed.
            Grd.Rows.ExpandAll(False)
            Grd.Rows.CollapseAll(True)

            Grd.Rows.ExpandAll(False)


            ' If InitializeRow did not reselect the remembered row, for example because it was
            ' deleted or its ID was -1, the root row is selected and activated. This keeps a
            ' selection in place for Set_Tlacitka and the other handlers.
            If Grd.Selected.Rows.Count = 0 Then
                Grd.Rows(0).Selected = True
                Grd.Rows(0).Activate()
            Else
                ' A reselected row may sit inside a branch collapsed by the lines above, so its
                ' ancestors are expanded to make it visible.
                Grd.Selected.Rows(0).ExpandAncestors()
            End If

            ' Reset so that InitializeRow, which also runs for rows added later, does not keep
            ' reselecting the old row.
            SelectedID = -1
            SelectedBandID = -1


            Grd.ResumeLayout()
        Catch ex As Exception
            ' ResumeLayout is repeated here because a failure anywhere after SuspendLayout would
            ' otherwise leave the grid suspended.
            Grd.ResumeLayout()

            ' In the Events interface type the error is only logged, so no modal box is shown.
            If (CurrentConnection.mdCurrent.User.InterfaceType = Login.enums.InterfaceTypes.Events) Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)

            End If

        End Try

        Set_Tlacitka()


    End Sub

    ''' <summary>
    ''' Translates the first selected row into an ID, a level and a name. It raises event_OnIDChange
    ''' with these values and stores them in iID and mTyp. With nothing selected, Selected.Rows(0)
    ''' throws, the empty catch ignores it, and iID and mTyp keep their previous values.
    ''' </summary>
    Private Sub Grd_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles Grd.AfterSelectChange
        Try
            Select Case Grd.Selected.Rows(0).Band.Index
                Case 0
                    ' The root row always reports ID -1 and _unknown, whatever its ID cell holds.
                    RaiseEvent event_OnIDChange(-1, NETCore.Produkty.Enums.UrovenSkladu._unknown, Grd.Selected.Rows(0).Cells("Nazev").Value & "", iIDArea)
                    iID = -1
                    mTyp = NETCore.Produkty.Enums.UrovenSkladu._unknown

                Case 1
                    RaiseEvent event_OnIDChange(CInt(Grd.Selected.Rows(0).Cells("ID").Value), NETCore.Produkty.Enums.UrovenSkladu.ProduktovaSkupina, Grd.Selected.Rows(0).Cells("Nazev").Value & "", iIDArea)
                    ' Bands 1 to 4 raise the event first and then store the cell's ID. A handler
                    ' of the event that reads the ID or Typ property therefore still sees the
                    ' previous selection.
                    iID = Grd.Selected.Rows(0).Cells("ID").Value
                    mTyp = NETCore.Produkty.Enums.UrovenSkladu.ProduktovaSkupina

                Case 2
                    RaiseEvent event_OnIDChange(CInt(Grd.Selected.Rows(0).Cells("ID").Value), NETCore.Produkty.Enums.UrovenSkladu.ProduktovaPodskupina, Grd.Selected.Rows(0).Cells("Nazev").Value & "", iIDArea)

                    iID = Grd.Selected.Rows(0).Cells("ID").Value
                    mTyp = NETCore.Produkty.Enums.UrovenSkladu.ProduktovaPodskupina

                Case 3
                    RaiseEvent event_OnIDChange(CInt(Grd.Selected.Rows(0).Cells("ID").Value), NETCore.Produkty.Enums.UrovenSkladu.Sortiment, Grd.Selected.Rows(0).Cells("Nazev").Value & "", iIDArea)
                    iID = Grd.Selected.Rows(0).Cells("ID").Value
                    mTyp = NETCore.Produkty.Enums.UrovenSkladu.Sortiment

                Case 4
                    RaiseEvent event_OnIDChange(CInt(Grd.Selected.Rows(0).Cells("ID").Value), NETCore.Produkty.Enums.UrovenSkladu.Nazev, Grd.Selected.Rows(0).Cells("Nazev").Value & "", iIDArea)
                    iID = Grd.Selected.Rows(0).Cells("ID").Value
                    mTyp = NETCore.Produkty.Enums.UrovenSkladu.Nazev


                ' Unreachable with the five bands built by Nacist, but it resets both fields if
                ' deeper bands ever appear.
                Case Else
                    iID = -1
                    mTyp = NETCore.Produkty.Enums.UrovenSkladu._unknown
            End Select


        Catch : End Try
    End Sub

    ''' <summary>
    ''' Styles every band once per binding. Each access to Bands(4) is guarded by the same
    ''' iIDDodavatel &lt; 1 test that Nacist used to decide whether a names table exists. If the two
    ''' tests diverge, the first unguarded Bands(4) access throws, and the rest of the layout is
    ''' skipped.
    ''' </summary>
    Private Sub Grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd.InitializeLayout
        Try

            ' Clicking any cell selects the whole row, and Extended allows multi-selection. Delete
            ' relies on this, because it loops over all selected rows.
            e.Layout.Override.CellClickAction = CellClickAction.RowSelect
            e.Layout.Override.SelectTypeRow = SelectType.Extended

            e.Layout.AutoFitStyle = AutoFitStyle.ExtendLastColumn

            e.Layout.Override.ExpansionIndicator = ShowExpansionIndicator.CheckOnExpand
            e.Layout.RowConnectorColor = Color.Gray
            e.Layout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.Dashed

            e.Layout.Bands(0).ColHeadersVisible = False
            e.Layout.Bands(1).ColHeadersVisible = False
            e.Layout.Bands(2).ColHeadersVisible = False
            e.Layout.Bands(3).ColHeadersVisible = False
            If iIDDodavatel < 1 Then e.Layout.Bands(4).ColHeadersVisible = False

            e.Layout.Bands(0).HeaderVisible = False
            e.Layout.Bands(1).HeaderVisible = False
            e.Layout.Bands(2).HeaderVisible = False
            e.Layout.Bands(3).HeaderVisible = False
            If iIDDodavatel < 1 Then e.Layout.Bands(4).HeaderVisible = False


            e.Layout.Bands(0).Header.Caption = ""
            e.Layout.Bands(1).Header.Caption = Translator.LocalizedStringByKey("<LS:2847#>")
            e.Layout.Bands(2).Header.Caption = Translator.LocalizedStringByKey("<LS:2848#>")
            e.Layout.Bands(3).Header.Caption = Translator.LocalizedStringByKey("<LS:2849#>")
            If iIDDodavatel < 1 Then e.Layout.Bands(4).Header.Caption = Translator.LocalizedStringByKey("<LS:2850#>") & " :"

            e.Layout.Bands(0).Override.HeaderAppearance.BackColor = Color.White
            e.Layout.Bands(1).Override.HeaderAppearance.BackColor = Color.White
            e.Layout.Bands(2).Override.HeaderAppearance.BackColor = Color.White
            e.Layout.Bands(3).Override.HeaderAppearance.BackColor = Color.White
            If iIDDodavatel < 1 Then e.Layout.Bands(4).Override.HeaderAppearance.BackColor = Color.White

            e.Layout.Bands(0).Override.HeaderAppearance.BackColor2 = Color.White
            e.Layout.Bands(1).Override.HeaderAppearance.BackColor2 = Color.White
            e.Layout.Bands(2).Override.HeaderAppearance.BackColor2 = Color.White
            e.Layout.Bands(3).Override.HeaderAppearance.BackColor2 = Color.White
            If iIDDodavatel < 1 Then e.Layout.Bands(4).Override.HeaderAppearance.BackColor2 = Color.White

            e.Layout.Bands(0).Override.HeaderAppearance.ForeColor = Color.Black
            e.Layout.Bands(1).Override.HeaderAppearance.ForeColor = Color.Black
            e.Layout.Bands(2).Override.HeaderAppearance.ForeColor = Color.Black
            e.Layout.Bands(3).Override.HeaderAppearance.ForeColor = Color.Black
            If iIDDodavatel < 1 Then e.Layout.Bands(4).Override.HeaderAppearance.ForeColor = Color.Black

            e.Layout.Bands(0).Override.HeaderAppearance.TextHAlign = HAlign.Left
            e.Layout.Bands(1).Override.HeaderAppearance.TextHAlign = HAlign.Left
            e.Layout.Bands(2).Override.HeaderAppearance.TextHAlign = HAlign.Left
            e.Layout.Bands(3).Override.HeaderAppearance.TextHAlign = HAlign.Left
            If iIDDodavatel < 1 Then e.Layout.Bands(4).Override.HeaderAppearance.TextHAlign = HAlign.Left

            e.Layout.Bands(0).Header.Appearance.BackColor = Color.WhiteSmoke
            e.Layout.Bands(1).Header.Appearance.BackColor = Color.Gainsboro
            e.Layout.Bands(2).Header.Appearance.BackColor = Color.LightGray
            e.Layout.Bands(3).Header.Appearance.BackColor = Color.Silver
            If iIDDodavatel < 1 Then e.Layout.Bands(4).Header.Appearance.BackColor = Color.Silver

            e.Layout.Bands(0).Header.Appearance.ForeColor = Color.Black
            e.Layout.Bands(1).Header.Appearance.ForeColor = Color.Black
            e.Layout.Bands(2).Header.Appearance.ForeColor = Color.Black
            e.Layout.Bands(3).Header.Appearance.ForeColor = Color.Black
            If iIDDodavatel < 1 Then e.Layout.Bands(4).Header.Appearance.ForeColor = Color.Black

            e.Layout.Bands(0).Header.Appearance.FontData.Italic = Infragistics.Win.DefaultableBoolean.True
            e.Layout.Bands(1).Header.Appearance.FontData.Italic = Infragistics.Win.DefaultableBoolean.True
            e.Layout.Bands(2).Header.Appearance.FontData.Italic = Infragistics.Win.DefaultableBoolean.True
            e.Layout.Bands(3).Header.Appearance.FontData.Italic = Infragistics.Win.DefaultableBoolean.True
            If iIDDodavatel < 1 Then e.Layout.Bands(4).Header.Appearance.FontData.Italic = Infragistics.Win.DefaultableBoolean.True

            e.Layout.Bands(0).Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            e.Layout.Bands(1).Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            e.Layout.Bands(2).Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            e.Layout.Bands(3).Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            If iIDDodavatel < 1 Then e.Layout.Bands(4).Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True

            e.Layout.Bands(0).Header.Appearance.FontData.SizeInPoints = 10
            e.Layout.Bands(1).Header.Appearance.FontData.SizeInPoints = 10
            e.Layout.Bands(2).Header.Appearance.FontData.SizeInPoints = 10
            e.Layout.Bands(3).Header.Appearance.FontData.SizeInPoints = 10
            If iIDDodavatel < 1 Then e.Layout.Bands(4).Header.Appearance.FontData.SizeInPoints = 10

            e.Layout.Bands(0).Header.Appearance.FontData.Name = "Tahoma"
            e.Layout.Bands(1).Header.Appearance.FontData.Name = "Tahoma"
            e.Layout.Bands(2).Header.Appearance.FontData.Name = "Tahoma"
            e.Layout.Bands(3).Header.Appearance.FontData.Name = "Tahoma"
            If iIDDodavatel < 1 Then e.Layout.Bands(4).Header.Appearance.FontData.Name = "Tahoma"

            e.Layout.Bands(0).Header.Appearance.BackGradientStyle = GradientStyle.Vertical
            e.Layout.Bands(1).Header.Appearance.BackGradientStyle = GradientStyle.Vertical
            e.Layout.Bands(2).Header.Appearance.BackGradientStyle = GradientStyle.Vertical
            e.Layout.Bands(3).Header.Appearance.BackGradientStyle = GradientStyle.Vertical
            If iIDDodavatel < 1 Then e.Layout.Bands(4).Header.Appearance.BackGradientStyle = GradientStyle.Vertical

            e.Layout.Bands(0).Header.Appearance.TextHAlign = HAlign.Left
            e.Layout.Bands(1).Header.Appearance.TextHAlign = HAlign.Left
            e.Layout.Bands(2).Header.Appearance.TextHAlign = HAlign.Left
            e.Layout.Bands(3).Header.Appearance.TextHAlign = HAlign.Left
            If iIDDodavatel < 1 Then e.Layout.Bands(4).Header.Appearance.TextHAlign = HAlign.Left

            e.Layout.Bands(0).Override.BorderStyleHeader = Infragistics.Win.UIElementBorderStyle.Solid
            e.Layout.Bands(1).Override.BorderStyleHeader = Infragistics.Win.UIElementBorderStyle.Solid
            e.Layout.Bands(2).Override.BorderStyleHeader = Infragistics.Win.UIElementBorderStyle.Solid
            e.Layout.Bands(3).Override.BorderStyleHeader = Infragistics.Win.UIElementBorderStyle.Solid
            If iIDDodavatel < 1 Then e.Layout.Bands(4).Override.BorderStyleHeader = Infragistics.Win.UIElementBorderStyle.Solid


            ' Column ordinals follow DTBL.*. Column 0 is ID, and column 1 is the parent key
            ' (ID_Parent, ID_Skupina or ID_Sortiment) in bands 1 to 4. Band 0 has no parent
            ' column, so its column 1 is Nazev and stays visible. Reordering a query's SELECT
            ' would hide different columns.
            Grd.DisplayLayout.Bands(0).Columns(0).Hidden = True
            Grd.DisplayLayout.Bands(1).Columns(0).Hidden = True
            Grd.DisplayLayout.Bands(1).Columns(1).Hidden = True
            Grd.DisplayLayout.Bands(2).Columns(0).Hidden = True
            Grd.DisplayLayout.Bands(2).Columns(1).Hidden = True
            Grd.DisplayLayout.Bands(3).Columns(0).Hidden = True
            Grd.DisplayLayout.Bands(3).Columns(1).Hidden = True
            If iIDDodavatel < 1 Then Grd.DisplayLayout.Bands(4).Columns(0).Hidden = True
            If iIDDodavatel < 1 Then Grd.DisplayLayout.Bands(4).Columns(1).Hidden = True

            ' HasSetting is kept only for the highlighting test in InitializeRow; the visible
            ' "Nastaveni" text carries the same information.
            Grd.DisplayLayout.Bands(0).Columns("HasSetting").Hidden = True
            Grd.DisplayLayout.Bands(1).Columns("HasSetting").Hidden = True
            Grd.DisplayLayout.Bands(2).Columns("HasSetting").Hidden = True
            Grd.DisplayLayout.Bands(3).Columns("HasSetting").Hidden = True
            If iIDDodavatel < 1 Then Grd.DisplayLayout.Bands(4).Columns("HasSetting").Hidden = True

            ' Row borders and row selectors are set for bands 0 to 3 only, so the names band keeps
            ' the grid defaults for these.
            Grd.DisplayLayout.Bands(0).Override.CellAppearance.BorderColor = Color.White
            Grd.DisplayLayout.Bands(0).Override.RowAppearance.BorderColor = Color.White
            Grd.DisplayLayout.Bands(0).Override.RowSelectors = Infragistics.Win.DefaultableBoolean.False

            Grd.DisplayLayout.Bands(1).Override.CellAppearance.BorderColor = Color.White
            Grd.DisplayLayout.Bands(1).Override.RowAppearance.BorderColor = Color.White
            Grd.DisplayLayout.Bands(1).Override.RowSelectors = Infragistics.Win.DefaultableBoolean.False

            Grd.DisplayLayout.Bands(2).Override.CellAppearance.BorderColor = Color.White
            Grd.DisplayLayout.Bands(2).Override.RowAppearance.BorderColor = Color.White
            Grd.DisplayLayout.Bands(2).Override.RowSelectors = Infragistics.Win.DefaultableBoolean.False

            Grd.DisplayLayout.Bands(3).Override.CellAppearance.BorderColor = Color.White
            Grd.DisplayLayout.Bands(3).Override.RowAppearance.BorderColor = Color.White
            Grd.DisplayLayout.Bands(3).Override.RowSelectors = Infragistics.Win.DefaultableBoolean.False


            Grd.DisplayLayout.Bands(0).Columns("Count").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            Grd.DisplayLayout.Bands(1).Columns("Count").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            Grd.DisplayLayout.Bands(2).Columns("Count").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            Grd.DisplayLayout.Bands(3).Columns("Count").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            If iIDDodavatel < 1 Then Grd.DisplayLayout.Bands(4).Columns("Count").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right

            Grd.DisplayLayout.Bands(0).Columns("Nazev").Header.Caption = Translator.LocalizedStringByKey("<LS:2850#>")
            Grd.DisplayLayout.Bands(1).Columns("Nazev").Header.Caption = Translator.LocalizedStringByKey("<LS:2850#>")
            Grd.DisplayLayout.Bands(2).Columns("Nazev").Header.Caption = Translator.LocalizedStringByKey("<LS:2850#>")
            Grd.DisplayLayout.Bands(3).Columns("Nazev").Header.Caption = Translator.LocalizedStringByKey("<LS:2850#>")
            If iIDDodavatel < 1 Then Grd.DisplayLayout.Bands(4).Columns("Nazev").Header.Caption = Translator.LocalizedStringByKey("<LS:2850#>")

            Grd.DisplayLayout.Bands(0).Columns("Count").Header.Caption = Translator.LocalizedStringByKey("<LS:2851#>")
            Grd.DisplayLayout.Bands(1).Columns("Count").Header.Caption = Translator.LocalizedStringByKey("<LS:2851#>")
            Grd.DisplayLayout.Bands(2).Columns("Count").Header.Caption = Translator.LocalizedStringByKey("<LS:2851#>")
            Grd.DisplayLayout.Bands(3).Columns("Count").Header.Caption = Translator.LocalizedStringByKey("<LS:2851#>")
            If iIDDodavatel < 1 Then Grd.DisplayLayout.Bands(4).Columns("Count").Header.Caption = Translator.LocalizedStringByKey("<LS:2851#>")


            Grd.DisplayLayout.Bands(0).Columns("Marze_Procenta").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            Grd.DisplayLayout.Bands(1).Columns("Marze_Procenta").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            Grd.DisplayLayout.Bands(2).Columns("Marze_Procenta").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            Grd.DisplayLayout.Bands(3).Columns("Marze_Procenta").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            If iIDDodavatel < 1 Then Grd.DisplayLayout.Bands(4).Columns("Marze_Procenta").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right

            ' Margin is shown with two decimals; for example, 12.5 is displayed as 12.50. Rows
            ' without a margin row have a null value and show an empty cell.
            Grd.DisplayLayout.Bands(0).Columns("Marze_Procenta").Format = "#0.00"
            Grd.DisplayLayout.Bands(1).Columns("Marze_Procenta").Format = "#0.00"
            Grd.DisplayLayout.Bands(2).Columns("Marze_Procenta").Format = "#0.00"
            Grd.DisplayLayout.Bands(3).Columns("Marze_Procenta").Format = "#0.00"
            If iIDDodavatel < 1 Then Grd.DisplayLayout.Bands(4).Columns("Marze_Procenta").Format = "#0.00"

            ' Widths are set for bands 0 to 3 only, so the names band uses default widths;
            ' AutoFitStyle extends the last visible column to fill.
            Grd.DisplayLayout.Bands(0).Columns("Count").Width = 35
            Grd.DisplayLayout.Bands(1).Columns("Count").Width = 35
            Grd.DisplayLayout.Bands(2).Columns("Count").Width = 35
            Grd.DisplayLayout.Bands(3).Columns("Count").Width = 35

            Grd.DisplayLayout.Bands(0).Columns("Nazev").Width = 100
            Grd.DisplayLayout.Bands(1).Columns("Nazev").Width = 100
            Grd.DisplayLayout.Bands(2).Columns("Nazev").Width = 100
            Grd.DisplayLayout.Bands(3).Columns("Nazev").Width = 100

            Grd.DisplayLayout.Bands(0).Columns("Marze_Procenta").Width = 150
            Grd.DisplayLayout.Bands(1).Columns("Marze_Procenta").Width = 150
            Grd.DisplayLayout.Bands(2).Columns("Marze_Procenta").Width = 150
            Grd.DisplayLayout.Bands(3).Columns("Marze_Procenta").Width = 150

        Catch ex As Exception

            If (CurrentConnection.mdCurrent.User.InterfaceType = Login.enums.InterfaceTypes.Events) Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)

            End If

        End Try
    End Sub

    ''' <summary>
    ''' Runs for each row as it is created or refreshed. It restores the remembered selection and
    ''' highlights rows that carry settings or a margin.
    ''' </summary>
    Private Sub Grd_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles Grd.InitializeRow
        Try
            ' The band index must match as well as the ID, because IDs come from different tables
            ' and can repeat across levels. For example, group 5 and assortment 5 are different
            ' rows. Rows with ID -1 are never restored, because SelectedID must be above 0.
            If SelectedID > 0 Then
                If e.Row.Cells("ID").Value = SelectedID And e.Row.Band.Index = SelectedBandID Then
                    e.Row.Selected = True
                    e.Row.Activate()
                End If
            End If

            ' Appending "" turns a DBNull cell into an empty string, and Val of that gives 0. Rows
            ' with no settings rows and no margin row therefore fail both tests, and so does a
            ' margin stored as 0.
            If Val(e.Row.Cells("HasSetting").Value & "") > 0 _
            Or Val(e.Row.Cells("Marze_Procenta").Value & "") <> 0 Then
                e.Row.Cells("Nazev").Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                e.Row.Cells("Nazev").Appearance.FontData.Name = "Tahoma"
            End If

            If Val(e.Row.Cells("HasSetting").Value & "") > 0 _
          Or Val(e.Row.Cells("Marze_Procenta").Value & "") <> 0 Then
                ' Walks up to the root, marking every ancestor bold with an arrow image, so a
                ' collapsed branch still shows that something below it has settings. For example,
                ' an assortment with margin 15 marks its subgroup, its group and the root row.
                ' Rows without settings are never un-bolded here, so the marks reflect the state
                ' at the last binding.
                Dim p As UltraGridRow = e.Row

                While p.HasParent

                    p = p.ParentRow
                    p.Cells("Nazev").Appearance.Image = My.Resources.ArrowDown_Blue
                    p.Cells("Nazev").Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True

                End While
                e.Row.Cells("Nazev").Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True

            End If

        Catch ex As Exception

            If (CurrentConnection.mdCurrent.User.InterfaceType = Login.enums.InterfaceTypes.Events) Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)

            End If

        End Try
    End Sub

    ''' <summary>
    ''' Raised with the node's ID, its level, its name as text (empty for null) and the current
    ''' area. Grd_AfterSelectChange raises it, and so does Set_Tlacitka for bands 1 to 4, so
    ''' listeners can receive the same selection more than once.
    ''' </summary>
    Public Event event_OnIDChange(ByVal ID As Integer, ByVal Typ As NETCore.Produkty.Enums.UrovenSkladu, ByVal Text As String, ByVal IDArea As Integer)

    ''' <summary>
    ''' Level of the last selection, as stored by Grd_AfterSelectChange.
    ''' </summary>
    Public ReadOnly Property Typ() As NETCore.Produkty.Enums.UrovenSkladu
        Get
            Return mTyp
        End Get
    End Property

    ''' <summary>
    ''' ID of the last selection, as stored by Grd_AfterSelectChange; -1 for the root.
    ''' </summary>
    Public ReadOnly Property ID() As Integer
        Get
            Return iID
        End Get
    End Property

    ''' <summary>
    ''' Setting the supplier does not reload. Call Nacist() afterwards, so that the queries and the
    ''' band-4 decision in InitializeLayout use the new value together.
    ''' </summary>
    Public Property IDDodavatel() As Integer
        Get
            Return iIDDodavatel
        End Get
        Set(ByVal value As Integer)
            iIDDodavatel = value
        End Set
    End Property

    ''' <summary>
    ''' Setting the area does not reload; call Nacist() afterwards for the tree and the event
    ''' argument to reflect it.
    ''' </summary>
    Public Property IDArea() As Integer
        Get
            Return iIDArea
        End Get
        Set(ByVal value As Integer)
            iIDArea = value
        End Set
    End Property

    ''' <summary>
    ''' Edit and Delete are enabled only for bands 0 to 3. The Add menu entries that fit the
    ''' selected level are shown bold and crimson.
    ''' </summary>
    Private Sub Set_Tlacitka()
        Try

            ' Edit and Delete follow the first selected row only; with an empty selection both are
            ' disabled.
            If Grd.Selected.Rows.Count > 0 Then

                If Grd.Selected.Rows(0).Band.Index <= 3 Then
                    UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = True
                    UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = True
                Else
                    UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = False
                    UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = False
                End If

            Else

                UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = False
                UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = False
            End If

            ' With nothing selected, Rows(0) throws, and the catch below resets all three Add
            ' entries to normal. Otherwise this step re-raises event_OnIDChange for bands 1 to 4,
            ' so listeners are refreshed after reloads, key presses and mouse releases. Band 0
            ' does not re-raise here.
            Select Case Grd.Selected.Rows(0).Band.Index

                ' With a group selected, a new group or a subgroup of it both fit, so those two
                ' entries are emphasised. Add_Podskupina takes the selected ID as parent.
                Case 1
                    RaiseEvent event_OnIDChange(CInt(Grd.Selected.Rows(0).Cells("ID").Value), NETCore.Produkty.Enums.UrovenSkladu.ProduktovaSkupina, Grd.Selected.Rows(0).Cells("Nazev").Value & "", iIDArea)
                    UltraToolbarsManager1.Tools("Add_Skupina").SharedProps.AppearancesSmall.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                    UltraToolbarsManager1.Tools("Add_Skupina").SharedProps.AppearancesSmall.Appearance.ForeColor = Color.Crimson
                    UltraToolbarsManager1.Tools("Add_Podskupina").SharedProps.AppearancesSmall.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                    UltraToolbarsManager1.Tools("Add_Podskupina").SharedProps.AppearancesSmall.Appearance.ForeColor = Color.Crimson
                    UltraToolbarsManager1.Tools("Add_Sortiment").SharedProps.AppearancesSmall.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.False
                    UltraToolbarsManager1.Tools("Add_Sortiment").SharedProps.AppearancesSmall.Appearance.ForeColor = Color.Black

                ' With a subgroup selected, only a new assortment under it fits, so Add_Sortiment
                ' alone is emphasised.
                Case 2
                    RaiseEvent event_OnIDChange(CInt(Grd.Selected.Rows(0).Cells("ID").Value), NETCore.Produkty.Enums.UrovenSkladu.ProduktovaPodskupina, Grd.Selected.Rows(0).Cells("Nazev").Value & "", iIDArea)
                    UltraToolbarsManager1.Tools("Add_Skupina").SharedProps.AppearancesSmall.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.False
                    UltraToolbarsManager1.Tools("Add_Skupina").SharedProps.AppearancesSmall.Appearance.ForeColor = Color.Black
                    UltraToolbarsManager1.Tools("Add_Podskupina").SharedProps.AppearancesSmall.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.False
                    UltraToolbarsManager1.Tools("Add_Podskupina").SharedProps.AppearancesSmall.Appearance.ForeColor = Color.Black
                    UltraToolbarsManager1.Tools("Add_Sortiment").SharedProps.AppearancesSmall.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                    UltraToolbarsManager1.Tools("Add_Sortiment").SharedProps.AppearancesSmall.Appearance.ForeColor = Color.Crimson


                ' Assortments and names have no Add entry that takes them as parent, so all Add
                ' entries return to normal.
                Case 3
                    RaiseEvent event_OnIDChange(CInt(Grd.Selected.Rows(0).Cells("ID").Value), NETCore.Produkty.Enums.UrovenSkladu.Sortiment, Grd.Selected.Rows(0).Cells("Nazev").Value & "", iIDArea)
                    UltraToolbarsManager1.Tools("Add_Skupina").SharedProps.AppearancesSmall.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.False
                    UltraToolbarsManager1.Tools("Add_Skupina").SharedProps.AppearancesSmall.Appearance.ForeColor = Color.Black
                    UltraToolbarsManager1.Tools("Add_Podskupina").SharedProps.AppearancesSmall.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.False
                    UltraToolbarsManager1.Tools("Add_Podskupina").SharedProps.AppearancesSmall.Appearance.ForeColor = Color.Black
                    UltraToolbarsManager1.Tools("Add_Sortiment").SharedProps.AppearancesSmall.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.False
                    UltraToolbarsManager1.Tools("Add_Sortiment").SharedProps.AppearancesSmall.Appearance.ForeColor = Color.Black

                Case 4
                    RaiseEvent event_OnIDChange(CInt(Grd.Selected.Rows(0).Cells("ID").Value), NETCore.Produkty.Enums.UrovenSkladu.Nazev, Grd.Selected.Rows(0).Cells("Nazev").Value & "", iIDArea)
                    UltraToolbarsManager1.Tools("Add_Skupina").SharedProps.AppearancesSmall.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.False
                    UltraToolbarsManager1.Tools("Add_Skupina").SharedProps.AppearancesSmall.Appearance.ForeColor = Color.Black
                    UltraToolbarsManager1.Tools("Add_Podskupina").SharedProps.AppearancesSmall.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.False
                    UltraToolbarsManager1.Tools("Add_Podskupina").SharedProps.AppearancesSmall.Appearance.ForeColor = Color.Black
                    UltraToolbarsManager1.Tools("Add_Sortiment").SharedProps.AppearancesSmall.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.False
                    UltraToolbarsManager1.Tools("Add_Sortiment").SharedProps.AppearancesSmall.Appearance.ForeColor = Color.Black


                Case Else
                    UltraToolbarsManager1.Tools("Add_Skupina").SharedProps.AppearancesSmall.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.False
                    UltraToolbarsManager1.Tools("Add_Skupina").SharedProps.AppearancesSmall.Appearance.ForeColor = Color.Black
                    UltraToolbarsManager1.Tools("Add_Podskupina").SharedProps.AppearancesSmall.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.False
                    UltraToolbarsManager1.Tools("Add_Podskupina").SharedProps.AppearancesSmall.Appearance.ForeColor = Color.Black
                    UltraToolbarsManager1.Tools("Add_Sortiment").SharedProps.AppearancesSmall.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.False
                    UltraToolbarsManager1.Tools("Add_Sortiment").SharedProps.AppearancesSmall.Appearance.ForeColor = Color.Black

            End Select
        Catch
            UltraToolbarsManager1.Tools("Add_Skupina").SharedProps.AppearancesSmall.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.False
            UltraToolbarsManager1.Tools("Add_Skupina").SharedProps.AppearancesSmall.Appearance.ForeColor = Color.Black
            UltraToolbarsManager1.Tools("Add_Podskupina").SharedProps.AppearancesSmall.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.False
            UltraToolbarsManager1.Tools("Add_Podskupina").SharedProps.AppearancesSmall.Appearance.ForeColor = Color.Black
            UltraToolbarsManager1.Tools("Add_Sortiment").SharedProps.AppearancesSmall.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.False
            UltraToolbarsManager1.Tools("Add_Sortiment").SharedProps.AppearancesSmall.Appearance.ForeColor = Color.Black
        End Try
    End Sub

    ''' <summary>
    ''' The toolbar is refreshed on key-down and mouse-up. This covers selection changes by keyboard
    ''' and mouse, but it runs before a key's own selection change takes effect.
    ''' </summary>
    Private Sub Grd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grd.KeyDown
        Set_Tlacitka()
    End Sub

    Private Sub Grd_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grd.MouseUp
        Set_Tlacitka()
    End Sub

    ''' <summary>
    ''' Opens the editor for the selected row, but only when the double-click landed on a row.
    ''' Clicks on headers, scrollbars or empty space find no RowUIElement ancestor and return.
    ''' </summary>
    Private Sub Grd_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd.DoubleClick

        Dim grid As UltraGrid = CType(sender, UltraGrid)

        ' Check that we entered a row.

        Dim obj As UIElement = grid.DisplayLayout.UIElement.LastElementEntered
        Dim row As RowUIElement

        If TypeOf obj Is RowUIElement Then
            row = CType(obj, RowUIElement)
        Else
            ' GetAncestor climbs from the cell or text element that was hit to its containing row
            ' element; the result is Nothing when the element is outside any row.
            row = CType(obj.GetAncestor(GetType(RowUIElement)), RowUIElement)
            If row Is Nothing Then Return
        End If

        Try
            ' Edit works on the current selection, not on the row found above; it relies on the
            ' click having already selected that row.
            Edit()
        Catch
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, False)
        End Try


    End Sub

    ''' <summary>
    ''' Dispatches toolbar keys. Any exception, including one thrown from the dialogs or statements
    ''' behind Add, Edit and Delete, is reported through RaiseErr.
    ''' </summary>
    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Try
            Select Case e.Tool.Key
                Case "Add"


                Case "Add_Skupina"
                    Add(NETCore.Produkty.Enums.UrovenSkladu.ProduktovaSkupina)

                Case "Add_Podskupina"
                    Add(NETCore.Produkty.Enums.UrovenSkladu.ProduktovaPodskupina)

                Case "Add_Sortiment"
                    Add(NETCore.Produkty.Enums.UrovenSkladu.Sortiment)

                Case "Edit"
                    Edit()

                Case "Delete"
                    Delete()

                Case "Refresh"
                    Nacist()

                Case "Export"
                    ' Exports the grid contents as displayed, with the Vse selection.
                    NETCore.Exporting.DataExporter.ExportGrid(Grd, "", Enums.ExportVyber.Vse)

                Case "Expand"
                    ' Non-recursive expand and collapse act on the root rows only, so these
                    ' buttons open or close the first level, not the whole tree.
                    Grd.Rows.ExpandAll(False)

                Case "Colapse"
                    Grd.Rows.CollapseAll(False)

                Case "Skupiny"

                Case "Podskupiny"

                Case "Sortimenty"

            End Select


        Catch
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, False)
        End Try

    End Sub

    Private Sub Grd_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd.LocationChanged

    End Sub


    ''' <summary>
    ''' Opens the creation dialog for the requested level, passing a new ID taken from
    ''' NETCore.Database.NewID for the target table and True for a new record. It reloads only when
    ''' the dialog returns OK.
    ''' </summary>
    Private Sub Add(ByVal Typ As NETCore.Produkty.Enums.UrovenSkladu)
        Dim ID_Parent As Integer = -1

        Try
            ' With nothing selected, the failure is reported and ID_Parent stays -1, and the
            ' dialog still opens with that parent.
            ID_Parent = CInt(Grd.Selected.Rows(0).Cells("ID").Value)
        Catch
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, False)
        End Try

        Select Case Typ
            Case NETCore.Produkty.Enums.UrovenSkladu._unknown

            Case NETCore.Produkty.Enums.UrovenSkladu.ProduktovaSkupina
                Dim Dialog As New Add_ProduktovaSkupina(NETCore.Database.NewID("SKLAD_CIS_Produktoveskupiny"), True)
                If Dialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Nacist()
                End If

            Case NETCore.Produkty.Enums.UrovenSkladu.ProduktovaPodskupina
                ' The parent is whatever row is selected, of any band. For example, with group 7
                ' selected, the new subgroup gets parent 7. With the root selected, it gets -1.
                Dim Dialog As New Add_ProduktovaPodskupina(NETCore.Database.NewID("SKLAD_CIS_Produktoveskupiny"), ID_Parent, True)
                If Dialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Nacist()
                End If

            Case NETCore.Produkty.Enums.UrovenSkladu.Sortiment
                ' Assortments take their ID from SKLAD_CIS_Sortimenty, not from the group table,
                ' and receive the selected row's ID as parent.
                Dim Dialog As New Add_Sortiment(NETCore.Database.NewID("SKLAD_CIS_Sortimenty"), ID_Parent, True)
                If Dialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Nacist()
                End If

            Case NETCore.Produkty.Enums.UrovenSkladu.Nazev

        End Select
    End Sub

    ''' <summary>
    ''' Reuses the Add dialogs in edit mode: the row's own ID, False for an existing record, and -1
    ''' as parent. Band 0 only shows a message, and band 4 does nothing. With nothing selected,
    ''' Rows(0) throws to the caller's catch.
    ''' </summary>
    Private Sub Edit()
        Select Case Grd.Selected.Rows(0).Band.Index
            Case 0
                MsgBox(Translator.LocalizedStringByKey("<LS:2852#>"), MsgBoxStyle.Information)
            Case 1
                Dim Dialog As New Add_ProduktovaSkupina(CInt(Grd.Selected.Rows(0).Cells("ID").Value), False)
                If Dialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Nacist()
                End If
            Case 2
                Dim Dialog As New Add_ProduktovaPodskupina(CInt(Grd.Selected.Rows(0).Cells("ID").Value), -1, False)
                If Dialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Nacist()
                End If
            Case 3
                Dim Dialog As New Add_Sortiment(CInt(Grd.Selected.Rows(0).Cells("ID").Value), -1, False)
                If Dialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Nacist()
                End If

            Case 4

        End Select
    End Sub

    ''' <summary>
    ''' Asks once, then deletes every selected row through ADO statements on the current connection,
    ''' and reloads after any choice of band.
    ''' </summary>
    Private Sub Delete()
        Dim R As Recordset = New Recordset
        Dim i As Integer

        If MsgBox(Translator.LocalizedStringByKey("<LS:2854#>"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' The band of the first selected row decides which tables every selected row is
            ' treated against, even if the extended selection spans several bands.
            Select Case Grd.Selected.Rows(0).Band.Index
                Case 0
                    MsgBox(Translator.LocalizedStringByKey("<LS:2853#>"), MsgBoxStyle.Information)

                Case 1
                    ' Rows flagged Locked are skipped by the DELETE's isnull(Locked,0)=0 filter.
                    For i = 0 To Grd.Selected.Rows.Count - 1
                        ' After the group is deleted, subgroups that pointed to it are moved to the
                        ' fixed parent ID in this statement.
                        R.Open("DELETE SKLAD_CIS_Produktoveskupiny WHERE isnull(Locked,0)=0 AND ID=" & Grd.Selected.Rows(i).Cells("ID").Value, CurrentConnection.mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
                        ' The NOT EXISTS test makes the move depend on the delete having
                        ' succeeded. For example, if group 9 is locked, it still exists, the
                        ' condition is false, and its subgroups keep parent 9.
                        R.Open("UPDATE SKLAD_CIS_Produktoveskupiny SET ID_Parent=23 WHERE ID_Level=2 AND ID_Parent=" & Grd.Selected.Rows(i).Cells("ID").Value & " AND NOT EXISTS (SELECT ID FROM SKLAD_CIS_Produktoveskupiny WHERE ID=" & Grd.Selected.Rows(i).Cells("ID").Value & ")", CurrentConnection.mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
                    Next

                Case 2
                    For i = 0 To Grd.Selected.Rows.Count - 1
                        R.Open("DELETE SKLAD_CIS_Produktoveskupiny WHERE isnull(Locked,0)=0 AND ID=" & Grd.Selected.Rows(i).Cells("ID").Value, CurrentConnection.mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
                        ' Assortments of a deleted subgroup get ID_Skupina 24, under the same NOT
                        ' EXISTS guard, so a locked subgroup keeps its assortments.
                        R.Open("UPDATE SKLAD_CIS_Sortimenty SET ID_Skupina=24 WHERE ID_Skupina=" & Grd.Selected.Rows(i).Cells("ID").Value & " AND NOT EXISTS (SELECT ID FROM SKLAD_CIS_Produktoveskupiny WHERE ID=" & Grd.Selected.Rows(i).Cells("ID").Value & ")", CurrentConnection.mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
                    Next

                Case 3
                    For i = 0 To Grd.Selected.Rows.Count - 1
                        R.Open("DELETE SKLAD_CIS_Sortimenty WHERE isnull(Locked,0)=0 AND ID=" & Grd.Selected.Rows(i).Cells("ID").Value, CurrentConnection.mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
                        ' Names of a deleted assortment get ID_Sortiment 22, again only when the
                        ' assortment row is really gone.
                        R.Open("UPDATE SKLAD_CIS_Nazvy SET ID_Sortiment=22 WHERE ID_Sortiment=" & Grd.Selected.Rows(i).Cells("ID").Value & " AND NOT EXISTS (SELECT ID FROM SKLAD_CIS_Sortimenty WHERE ID=" & Grd.Selected.Rows(i).Cells("ID").Value & ")", CurrentConnection.mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
                    Next

                Case 4
                    MsgBox(Translator.LocalizedStringByKey("<LS:2855#>"), MsgBoxStyle.Information)

            End Select
            ' Reloads even when band 0 or 4 only showed a message. Because a deleted row cannot be
            ' reselected, the root row becomes selected afterwards.
            Nacist()
        End If
    End Sub
End Class
