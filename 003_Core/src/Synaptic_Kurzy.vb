' Shows the exchange rates stored for one calendar day in the grid Grd, each joined to its
' currency name and abbreviation, and lets the user edit a rate, export the grid, open a download
' form, or view the base, buy and sell rates for the selected currency. The public Nacist(Datum)
' stores the day in iDatum and calls the private Nacist, which queries, binds the result and then
' always refreshes the toolbar through Set_Tlacitka. Binding lays out the grid columns by the
' names the query returns. Keyboard and mouse events on the grid re-check the selection so that
' the TestValue tool is enabled only when a row is selected. iDatum is the shared state: the day
' used both for the query and for the TestValue lookup.
Imports System.Data.SqlClient
Imports Core.NETCore.Database
Imports Core.CurrentConnection
Imports Core.NETCore
Imports Core.NETCore.UserInterface
Imports Core.NETCore.WorldRegions

Public Class Synaptic_Kurzy
    ''' <summary>
    ''' The query reads only the year, month and day of this value, so its time part never affects
    ''' which rows load; TestValue passes the whole value to the rate lookup.
    ''' </summary>
    Public iDatum As System.DateTime = Now
    Public iMesic As Integer = -1
    Public iCtvrtleti As Integer = -1
    Public iRok As Integer = -1

    ''' <summary>
    ''' Entry point for callers: it replaces the stored day and reloads, so later reloads from
    ''' double-click or Find reuse this day.
    ''' </summary>
    Public Sub Nacist(ByVal Datum As System.DateTime)
        iDatum = Datum
        Nacist()
    End Sub

    Private Sub Nacist()
        Try
            ' The day is matched by comparing year, month and day separately, so rows stored at
            ' any time on that day match. The RIGHT OUTER JOIN keeps every rate row even when
            ' ID_Mena has no a_Ciselnik entry, in which case Mena_Nazev and Mena_Zkratka come back
            ' null. Rows are sorted by currency name.
            Dim sSQL As String = "SELECT " & _
                                            "     dbo.GLOBAL_KurzyMen.ID, " & _
                                            "     dbo.GLOBAL_KurzyMen.ID_Mena, " & _
                                            "     dbo.a_Ciselnik.Val_1 AS Mena_Nazev, " & _
                                            "     dbo.a_Ciselnik.Val_2 AS Mena_Zkratka, " & _
                                            "      dbo.GLOBAL_KurzyMen.Kurz,  " & _
                                            "     dbo.GLOBAL_KurzyMen.Kurz_Mnozstvi " & _
                                            " FROM " & _
                                            "      dbo.a_Ciselnik RIGHT OUTER JOIN " & _
                                            "     dbo.GLOBAL_KurzyMen ON dbo.a_Ciselnik.ID = dbo.GLOBAL_KurzyMen.ID_Mena " & _
                                            "WHERE " & _
                                            "     year(Datum)=" & iDatum.Year & _
                                            " AND " & _
                                            "      month(Datum)=" & iDatum.Month & _
                                            " AND " & _
                                            "     day(Datum)=" & iDatum.Day & " " & _
                                            "  ORDER BY  " & _
                                            "  dbo.a_Ciselnik.Val_1 "

            Dim _ds = New DataSet()
            Dim stavajici_daneAdapter1 As New SqlDataAdapter(sSQL, NETCore.Database.Connection)
            ' The table name "Tbl" must match the member name passed to SetDataBinding below.
            stavajici_daneAdapter1.Fill(_ds, "Tbl")

            ' Binding raises Grd.InitializeLayout, which looks columns up by the aliases in the
            ' SELECT above, so renaming them there breaks the layout code.
            Grd.SetDataBinding(_ds, "Tbl")
            Close(stavajici_daneAdapter1)

        Catch ex As Exception
            ' Events-interface users get the error written to the event log. Everyone else sees a message
            ' box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            ' Runs even when the query fails, so the TestValue tool always matches the grid's
            ' current selection.
            Set_Tlacitka()
        End Try
    End Sub

    Private Sub Grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd.InitializeLayout

        e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        e.Layout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended
        e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns

        e.Layout.Bands(0).Override.RowSelectors = Infragistics.Win.DefaultableBoolean.False
        e.Layout.Bands(0).ColHeadersVisible = True

        e.Layout.Override.DefaultRowHeight = 4
        e.Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFixed
        e.Layout.Bands(0).ColHeaderLines = 1

        e.Layout.Bands(0).Override.CellAppearance.BorderColor = Color.LightGray
        e.Layout.Bands(0).Override.RowAppearance.BorderColor = Color.LightGray

        ' Columns are hidden by position: 0 and 1 are ID and ID_Mena only because of their order
        ' in the SELECT.
        Grd.DisplayLayout.Bands(0).Columns(0).Hidden = True
        Grd.DisplayLayout.Bands(0).Columns(1).Hidden = True

        e.Layout.Bands(0).Columns("Mena_Nazev").Header.Caption = Translator.LocalizedStringByKey("<LS:683#>")
        e.Layout.Bands(0).Columns("Kurz").Header.Caption = Translator.LocalizedStringByKey("<LS:684#>")
        e.Layout.Bands(0).Columns("Kurz_Mnozstvi").Header.Caption = Translator.LocalizedStringByKey("<LS:685#>")
        e.Layout.Bands(0).Columns("Mena_Zkratka").Header.Caption = Translator.LocalizedStringByKey("<LS:686#>")

        e.Layout.Bands(0).Columns("Mena_Zkratka").Header.VisiblePosition = 1
        e.Layout.Bands(0).Columns("Mena_Nazev").Header.VisiblePosition = 2
        e.Layout.Bands(0).Columns("Kurz_Mnozstvi").Header.VisiblePosition = 3
        e.Layout.Bands(0).Columns("Kurz").Header.VisiblePosition = 4

        Grd.DisplayLayout.Bands(0).Columns("Kurz").Width = 70
        Grd.DisplayLayout.Bands(0).Columns("Kurz_Mnozstvi").Width = 70
        Grd.DisplayLayout.Bands(0).Columns("Mena_Zkratka").Width = 50
        ' 190 is the sum of the other three widths (70 + 70 + 50), so the four visible columns
        ' together fill the grid's width at layout time.
        Grd.DisplayLayout.Bands(0).Columns("Mena_Nazev").Width = Grd.Width - 190

        Grd.DisplayLayout.Bands(0).Columns("Kurz").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
        Grd.DisplayLayout.Bands(0).Columns("Kurz_Mnozstvi").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right

        ' Rates are shown with four decimals, and the amount the rate applies to as a whole
        ' number.
        Grd.DisplayLayout.Bands(0).Columns("Kurz").Format = "#0.0000"
        Grd.DisplayLayout.Bands(0).Columns("Kurz_Mnozstvi").Format = "#0"


        e.Layout.Bands(0).Columns("Mena_Nazev").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
        e.Layout.Bands(0).Columns("Kurz").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True

        e.Layout.Bands(0).Columns("Mena_Nazev").CellAppearance.FontData.Name = "Arial"
        e.Layout.Bands(0).Columns("Kurz").CellAppearance.FontData.Name = "Arial"
    End Sub

    Private Sub Grd_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles Grd.InitializeRow
        Try

        Catch : End Try
    End Sub

    ''' <summary>
    ''' ToolClick reads Selected.Rows(0) for TestValue, so the tool is enabled only when at least
    ''' one row is selected.
    ''' </summary>
    Private Sub Set_Tlacitka()
        If Grd.Selected.Rows.Count > 0 Then
            UltraToolbarsManager1.Tools("TestValue").SharedProps.Enabled = True
        Else
            UltraToolbarsManager1.Tools("TestValue").SharedProps.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Key presses and mouse releases are where the selection can change, so the tool state is
    ''' re-evaluated after each.
    ''' </summary>
    Private Sub Grd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grd.KeyDown
        Set_Tlacitka()
    End Sub

    Private Sub Grd_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grd.MouseUp
        Set_Tlacitka()
    End Sub

    ''' <summary>
    ''' The editor opens only when the double-click lands on a row, either the row element itself or
    ''' something inside it. Headers and empty space are ignored.
    ''' </summary>
    Private Sub Grd_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd.DoubleClick

        Dim grid As Infragistics.Win.UltraWinGrid.UltraGrid = CType(sender, Infragistics.Win.UltraWinGrid.UltraGrid)

        ' get the element last entered by the mouse
        Dim uie As Infragistics.Win.UIElement = grid.DisplayLayout.UIElement.LastElementEntered

        ' try to get a row ui element object from the element
        Dim rowElem As Infragistics.Win.UltraWinGrid.RowUIElement

        If (TypeOf uie Is Infragistics.Win.UltraWinGrid.RowUIElement) Then
            rowElem = DirectCast(uie, Infragistics.Win.UltraWinGrid.RowUIElement)
        Else
            ' GetAncestor returns Nothing when the element is not inside a row, which ends the
            ' handler.
            rowElem = DirectCast(uie.GetAncestor(GetType(Infragistics.Win.UltraWinGrid.RowUIElement)), Infragistics.Win.UltraWinGrid.RowUIElement)

            If (rowElem Is Nothing) Then Return
        End If

        Try
            ' The record edited is the first selected row's ID. If nothing is selected, the index
            ' throws and the Catch reports it. After OK, the grid reloads for the same day.
            Dim Frm = New Add_Kurz(CInt(Grd.Selected.Rows(0).Cells("ID").Value), False)
            If Frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Nacist()
            End If

        Catch
            Call UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, True)
        End Try
    End Sub

    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Try
            Select Case e.Tool.Key
                Case "Export"
                    ' Exports the whole grid, as the Vse option asks.
                    Exporting.DataExporter.ExportGrid(Grd, "", Core.Enums.ExportVyber.Vse)
                Case "Download"
                    ' The download form is shown modelessly, so the grid is not reloaded when it
                    ' closes; Find or another date load does that.
                    Dim Frm = New Download_KurzyCNB
                    Frm.Show()
                Case "TestValue"
                    ' The lookup uses the currency of the first selected row and the loaded day in
                    ' iDatum, not today's date.
                    Dim Kurz = NETCore.WorldRegions.ExchangeRates.GetExchnageRate(CInt(Grd.Selected.Rows(0).Cells("ID_Mena").Value), iDatum)


                    ' Chr(9) inserts a tab so the three values line up after their labels in the
                    ' message box.
                    MsgBox("Kurz základ: " & Chr(9) & Format(Kurz.KurzZaklad, "#0.0000") & vbCrLf & _
                           "Kurz nákup: " & Chr(9) & Format(Kurz.KurzNakup, "#0.0000") & vbCrLf & _
                           "Kurz prodej: " & Chr(9) & Format(Kurz.KurzProdej, "#0.0000") & vbCrLf)
            End Select

        Catch : Call UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, True)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the grid for the day already stored in iDatum.
    ''' </summary>
    Private Sub AxFindBar1_Find(ByVal e As AXFindBar.FindEventRaiseBy)
        Nacist()
    End Sub
End Class
