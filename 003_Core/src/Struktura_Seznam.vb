' Lists one level of the stock catalogue in a grid and lets the user add, edit, delete, export and
' search its entries. The level is set by p_DruhSeznamu: product groups (level 1), subgroups
' (level 2, same table) or assortments. That value decides the query Nacist builds, the dialog Add
' and Edit open and the statements Delete runs, so set it before the first Nacist. Toolbar clicks
' and find-bar searches all end in Nacist, which rebinds the grid and then re-evaluates which
' toolbar buttons are enabled.
Imports Core.NETCore.Produkty

Public Class Struktura_Seznam
    ''' <summary>
    ''' Defaults to product groups. Any other value must be assigned before Nacist runs, or the grid
    ''' shows groups.
    ''' </summary>
    Private iDruhSeznamu As NETCore.Produkty.Enums.UrovenSkladu = NETCore.Produkty.Enums.UrovenSkladu.ProduktovaSkupina

    Public Property p_DruhSeznamu() As NETCore.Produkty.Enums.UrovenSkladu
        Get
            Return iDruhSeznamu
        End Get
        Set(ByVal value As NETCore.Produkty.Enums.UrovenSkladu)
            iDruhSeznamu = value
        End Set
    End Property
    ''' <summary>
    ''' Only shows or hides the find bar. Nacist reads the find bar's text whether or not the bar is
    ''' visible.
    ''' </summary>
    Public Property p_PanelHledani() As Boolean
        Get
            Return AxFindBar1.Visible
        End Get
        Set(ByVal value As Boolean)
            AxFindBar1.Visible = value
        End Set
    End Property

    ''' <summary>
    ''' Reloads the grid by building a query for the current level, optionally filtering it by the
    ''' find-bar text, sorting by Nazev and binding the result. Add, Edit, Delete, the refresh tool
    ''' and the find bar all call it.
    ''' </summary>
    Public Sub Nacist()
        Try
            Dim dtbla As String
            dtbla = ""
            Select Case iDruhSeznamu
                ' Groups and subgroups live in one table and differ only by ID_Level. Each query
                ' selects ID first, because Grd_InitializeLayout hides column 0 as the ID column.
                Case NETCore.Produkty.Enums.UrovenSkladu.ProduktovaSkupina
                    dtbla = "SELECT      ID,            Nazev " &
                            "FROM       SKLAD_CIS_Produktoveskupiny  " &
                            "WHERE      ID_Level=1  "

                Case NETCore.Produkty.Enums.UrovenSkladu.ProduktovaPodskupina
                    dtbla = "SELECT          ID,                Nazev " &
                            "FROM           SKLAD_CIS_Produktoveskupiny  " &
                            "WHERE          ID_Level=2  "

                Case NETCore.Produkty.Enums.UrovenSkladu.Sortiment
                    dtbla = "SELECT    ID,           Nazev " &
                            "FROM     SKLAD_CIS_Sortimenty         "
            End Select

            Dim Hodnota As String

            Hodnota = AxFindBar1.FindedText
            ' A non-empty search becomes a contains match: "lak" turns into "%lak%" and matches
            ' any Nazev with "lak" anywhere in it. Wrapping the base query as a derived table
            ' applies this filter the same way to all three levels.
            If Hodnota <> "" Then
                Hodnota = "%" + Hodnota + "%"
                dtbla = "SELECT * from (" + dtbla + ") DTBLNZ where Nazev Like @Hodnota "
            End If


            ' Sorting happens in an outer query because SQL Server rejects ORDER BY inside a
            ' derived table without TOP. This wrapper works for both the filtered and the
            ' unfiltered query.
            dtbla = "SELECT * from(" & dtbla & ")DTBLX ORDER BY Nazev"

            Dim DS As New DataSet


            Dim Adap As New SqlClient.SqlDataAdapter(dtbla, NETCore.Database.Connection)
            ' This uses the same condition as the filter step, so the parameter is added exactly
            ' when the query text contains @Hodnota.
            If Hodnota <> "" Then
                Adap.SelectCommand.Parameters.AddWithValue("@Hodnota", Hodnota)
            End If


            ' The table name "Nazvy" must match the data member passed to SetDataBinding on the
            ' next line.
            Adap.Fill(DS, "Nazvy")

            Grd.SetDataBinding(DS, "Nazvy")
            NETCore.Database.Close(Adap)

            ' Rebinding replaces the rows, so the selection can change, and the button state is
            ' recomputed here.
            Set_Tlacitka()

        Catch ex As Exception
            ' Users of the Events interface get the error logged as an event instead of a
            ' message box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Makes a click select one whole row and hides the ID column. It also gives the Nazev column a
    ''' localized header and left-aligned text.
    ''' </summary>
    Private Sub Grd_InitializeLayout(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd.InitializeLayout
        e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        e.Layout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn

        e.Layout.Bands(0).ColHeaderLines = 2
        e.Layout.Bands(0).ColHeadersVisible = True
        Grd.DisplayLayout.Bands(0).Columns(0).Hidden = True
        Grd.DisplayLayout.Bands(0).Override.CellAppearance.BorderColor = Color.WhiteSmoke
        Grd.DisplayLayout.Bands(0).Override.RowAppearance.BorderColor = Color.WhiteSmoke

        Grd.DisplayLayout.Bands(0).Columns("Nazev").Header.Caption = Translator.LocalizedStringByKey("<LS:2876#>")
        Grd.DisplayLayout.Bands(0).Columns("Nazev").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left

    End Sub

    Private Sub Grd_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles Grd.InitializeRow
        Try

        Catch : End Try
    End Sub


#Region "Menu"


    ''' <summary>
    ''' Edit and Delete read the selected rows. Enabling those tools only while a row is selected
    ''' keeps them from running against an empty selection.
    ''' </summary>
    Private Sub Set_Tlacitka()

        If Grd.Selected.Rows.Count > 0 Then
            UltraToolbarsManager1.Tools("Upravit").SharedProps.Enabled = True
            UltraToolbarsManager1.Tools("Odstranit").SharedProps.Enabled = True
            UltraToolbarsManager1.Tools("Ukazat").SharedProps.Enabled = True
        Else
            UltraToolbarsManager1.Tools("Upravit").SharedProps.Enabled = False
            UltraToolbarsManager1.Tools("Odstranit").SharedProps.Enabled = False
            UltraToolbarsManager1.Tools("Ukazat").SharedProps.Enabled = False
        End If


    End Sub

    ''' <summary>
    ''' Keyboard navigation can change the selected row, so the toolbar state follows it.
    ''' </summary>
    Private Sub Grd_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grd.KeyDown
        Set_Tlacitka()
    End Sub

    ''' <summary>
    ''' A mouse click can select or deselect a row, so the toolbar state follows it.
    ''' </summary>
    Private Sub Grd_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grd.MouseUp
        Set_Tlacitka()
    End Sub

    ''' <summary>
    ''' Opens the editor only when the double-click lands on a row or on something inside one.
    ''' Headers and empty grid space have no row ancestor, so those clicks do nothing. Edit then
    ''' acts on the selected row, which the RowSelect click action has just made the clicked row.
    ''' </summary>
    Private Sub Grd_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd.DoubleClick
        Dim UG As Infragistics.Win.UltraWinGrid.UltraGrid = sender
        Dim Element As Infragistics.Win.UIElement
        Dim eRow As Infragistics.Win.UltraWinGrid.RowUIElement

        Element = UG.DisplayLayout.UIElement.LastElementEntered

        If TypeOf Element Is Infragistics.Win.UltraWinGrid.RowUIElement Then
            eRow = CType(Element, Infragistics.Win.UltraWinGrid.RowUIElement)
        Else
            eRow = CType(Element.GetAncestor(GetType(Infragistics.Win.UltraWinGrid.RowUIElement)),  _
                                                  Infragistics.Win.UltraWinGrid.RowUIElement)
            If eRow Is Nothing Then
                Exit Sub
            End If
        End If
        Edit()
    End Sub

    ''' <summary>
    ''' Draws a fresh ID from the level's table and opens that level's dialog with True, where Edit
    ''' passes False. Subgroups share the groups table, so they draw IDs from it. The -1 passed for
    ''' subgroups and assortments is the same value Delete writes into references left without a
    ''' parent. The grid reloads only when the dialog returns OK.
    ''' </summary>
    Private Sub Add()

        Select Case p_DruhSeznamu
            Case NETCore.Produkty.Enums.UrovenSkladu.ProduktovaSkupina
                Dim Formular As New Add_ProduktovaSkupina(NETCore.Database.NewID("SKLAD_CIS_Produktoveskupiny"), True)
                If Formular.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Nacist()
                End If
            Case NETCore.Produkty.Enums.UrovenSkladu.ProduktovaPodskupina
                Dim Formular As New Add_ProduktovaPodskupina(NETCore.Database.NewID("SKLAD_CIS_Produktoveskupiny"), -1, True)
                If Formular.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Nacist()
                End If
            Case NETCore.Produkty.Enums.UrovenSkladu.Sortiment
                Dim Formular As New Add_Sortiment(NETCore.Database.NewID("SKLAD_CIS_Sortimenty"), -1, True)
                If Formular.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Nacist()
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Opens the level's dialog for the ID of the first selected row. Single-row selection means
    ''' there is at most one such row. The grid reloads only when the dialog returns OK.
    ''' </summary>
    Private Sub Edit()

        Select Case p_DruhSeznamu
            Case NETCore.Produkty.Enums.UrovenSkladu.ProduktovaSkupina
                Dim Formular As New Add_ProduktovaSkupina(Grd.Selected.Rows(0).Cells("ID").Value, False)
                If Formular.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Nacist()
                End If
            Case NETCore.Produkty.Enums.UrovenSkladu.ProduktovaPodskupina
                Dim Formular As New Add_ProduktovaPodskupina(Grd.Selected.Rows(0).Cells("ID").Value, -1, False)
                If Formular.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Nacist()
                End If
            Case NETCore.Produkty.Enums.UrovenSkladu.Sortiment
                Dim Formular As New Add_Sortiment(Grd.Selected.Rows(0).Cells("ID").Value, -1, False)
                If Formular.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Nacist()
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Deletes each selected row after a yes/no confirmation. Dependent rows are kept but set to -1
    ''' rather than deleted. Deleting a group sets ID_Parent to -1 on level-2 rows that pointed to
    ''' it. Deleting a subgroup sets ID_Skupina to -1 on assortments. Deleting an assortment sets
    ''' ID_Sortiment to -1 in SKLAD_CIS_Nazvy. The grid reloads once after all rows are processed.
    ''' </summary>
    Private Sub Delete()

        If MsgBox(Translator.LocalizedStringByKey("<LS:2877#>"), vbYesNo) <> MsgBoxResult.Yes Then Exit Sub

        Dim rst As New ADODB.Recordset

        Select Case p_DruhSeznamu
            Case NETCore.Produkty.Enums.UrovenSkladu.ProduktovaSkupina
                For i As Integer = 0 To Grd.Selected.Rows.Count - 1
                    rst.Open("DELETE SKLAD_CIS_Produktoveskupiny WHERE ID=" & Grd.Selected.Rows(i).Cells("ID").Value, Core.CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    rst.Open("UPDATE SKLAD_CIS_Produktoveskupiny SET ID_Parent=-1 WHERE ID_Level=2 AND ID_Parent=" & Grd.Selected.Rows(i).Cells("ID").Value, Core.CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                Next i

            Case NETCore.Produkty.Enums.UrovenSkladu.ProduktovaPodskupina
                For i As Integer = 0 To Grd.Selected.Rows.Count - 1
                    rst.Open("DELETE SKLAD_CIS_Produktoveskupiny WHERE ID=" & Grd.Selected.Rows(i).Cells("ID").Value, Core.CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    rst.Open("UPDATE SKLAD_CIS_Sortimenty SET ID_Skupina=-1 WHERE ID_Skupina=" & Grd.Selected.Rows(i).Cells("ID").Value, Core.CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                Next i

            Case NETCore.Produkty.Enums.UrovenSkladu.Sortiment
                For i As Integer = 0 To Grd.Selected.Rows.Count - 1
                    rst.Open("DELETE SKLAD_CIS_Sortimenty WHERE ID=" & Grd.Selected.Rows(i).Cells("ID").Value, Core.CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    rst.Open("UPDATE SKLAD_CIS_Nazvy SET ID_Sortiment=-1 WHERE ID_Sortiment=" & Grd.Selected.Rows(i).Cells("ID").Value, Core.CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                Next i
        End Select


        Nacist()
    End Sub
    ''' <summary>
    ''' Dispatches on the tool key. Any error from the chosen action goes to RaiseErr with the error
    ''' description and this method, instead of propagating.
    ''' </summary>
    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Try
            Select Case e.Tool.Key
                Case "Nový"
                    Add()
                Case "Upravit"
                    Edit()
                Case "Odstranit"
                    Delete()
                Case "Export"
                    ' Exports the grid with the ExportVyber.Vse option.
                    NETCore.Exporting.DataExporter.ExportGrid(Grd, "", Enums.ExportVyber.Vse)
                Case "Aktualizovat"
                    Call Nacist()
            End Select
        Catch
            Call NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, False)
        End Try
    End Sub

#End Region

#Region "Hledani"
    ''' <summary>
    ''' Each find request reloads from the database, so the search runs in SQL through Nacist rather
    ''' than over rows already in the grid.
    ''' </summary>
    Private Sub AxFindBar1_Find(ByVal e As AXFindBar.FindEventRaiseBy) Handles AxFindBar1.Find
        Call Nacist()
    End Sub
#End Region


End Class
