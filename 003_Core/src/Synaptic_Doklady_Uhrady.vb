' A user control that lists payment allocation rows from DOKLADY_Uhrady in a grid. Rows can be
' shown for one document or for one payment source. Each public Nacist overload sets the shared
' mode and ID fields, then calls the private Nacist, which queries, binds and refreshes the
' toolbar. Toolbar clicks route to add, edit, delete, refresh, export, adjust and open actions,
' and each one that changes data reloads the grid. In document mode, Uhrada.DorovnatSouvisejici
' runs after every add, edit or delete. Set_Tlacitka runs after each load and each mouse or key
' release, and raises event_ZmenaCastky with the grid total.
Imports System.Math
Imports System.Data.SqlClient
Imports Core.NETCore.GUIControls
Imports Core.NETCore.UserInterface
Imports Core.NETCore.EventsDelegates
Imports Core.NETCore.EventsPrivate.UI.UIPrivate
Imports Core.NETCore.EventsPrivate.Enums
Imports Core.NETCore.Exporting
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Shared
Imports Infragistics.Win
Imports Core.NETCore.Database
Imports Core.NETCore.Doklady
Imports Core.NetDoklady
Imports Core.NETCore.WorldRegions
Imports Core.Uhrady
Imports Core.Uzivatele
Imports Core.Login.Enums
Public Class Synaptic_Doklady_Uhrady


#Region "Eventy"


    ''' <summary>
    ''' Raised only by Set_Tlacitka with the sum of the Castka column over all grid rows, so
    ''' listeners get a new total after every reload and every mouse or key release in the grid.
    ''' </summary>
    Public Event event_ZmenaCastky(ByVal Castka As Double)

    ''' <summary>
    ''' Raised by Add after the permission check and before any row is created; because Cancel is
    ''' ByRef, a handler that sets it True stops the insert entirely.
    ''' </summary>
    Public Event OnAdd(ByRef Cancel As Boolean)

#End Region

    ''' <summary>
    ''' Document whose payments are listed in document mode; it is -1 in payment mode so the two
    ''' filters never mix.
    ''' </summary>
    Dim iIDDoklad As Integer = -1
    Dim iIDUhrada As Integer = -1
    Dim iIDUhradaTyp As ZpusobyUhrady = ZpusobyUhrady.neni_
    ''' <summary>
    ''' Currency written to ID_Mena_Cizi when a row is added in payment mode; it falls back to the
    ''' Czech currency ID when the caller gives none.
    ''' </summary>
    Dim iIDUhradaMena As Integer = -1
    ''' <summary>
    ''' Chooses the WHERE filter, which toolbar tools are visible, and whether related adjustments
    ''' run after changes.
    ''' </summary>
    Dim iTypZobrazeni As TypZobrazeni = TypZobrazeni.ZeStranyDokladu

    Enum TypZobrazeni
        ZeStranyDokladu = 1
        ZeStranyUhrady = 2
    End Enum

    ''' <summary>
    ''' Switches to document mode and clears the payment fields; the currency is reset too, though
    ''' only the payment-mode insert reads it.
    ''' </summary>
    Public Sub Nacist(ByVal IDDoklad As Integer)
        iIDDoklad = IDDoklad
        iIDUhrada = -1
        iIDUhradaTyp = ZpusobyUhrady.neni_
        iTypZobrazeni = TypZobrazeni.ZeStranyDokladu
        iIDUhradaMena = Currency.CzechCurrency.ID
        Nacist()
    End Sub

    ''' <summary>
    ''' Switches to payment mode. An IDMena of -1 means no currency was given, so the Czech currency
    ''' ID is stored instead; any other value is kept as passed.
    ''' </summary>
    Public Sub Nacist(ByVal IDUhrada As Integer, ByVal IDUhradaTyp As ZpusobyUhrady, ByVal IDMena As Integer)
        iIDDoklad = -1
        iIDUhrada = IDUhrada
        iIDUhradaTyp = IDUhradaTyp
        iTypZobrazeni = TypZobrazeni.ZeStranyUhrady

        If IDMena = -1 Then
            iIDUhradaMena = Currency.CzechCurrency.ID
        Else
            iIDUhradaMena = IDMena
        End If

        Nacist()
    End Sub

    ''' <summary>
    ''' Only the private Nacist queries and binds; the public overloads must set the fields first.
    ''' DoEvents around each cursor change lets the wait cursor paint before the query blocks. The
    ''' reset below the Try runs even after an error, because the Catch only reports the error.
    ''' </summary>
    Private Sub Nacist()
        Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        MainForm.GetNew.SetCursor(Cursors.WaitCursor)
        Application.DoEvents()


        Try

            Dim SSQL As String

            ' Every join is LEFT OUTER, so a payment row with a missing lookup still appears, with
            ' nulls in those columns. The first six selected columns, ID through ID_Uzivatel, must
            ' stay in this order because InitializeLayout hides them by index.
            SSQL = "SELECT " & _
                     "     DOKLADY_Uhrady.ID, " & _
                     "     DOKLADY_Uhrady.ID_Doklad, " & _
                     "     DOKLADY_Uhrady.ID_Uhrada, " & _
                     "     DOKLADY_Uhrady.ID_Uhrada_Typ, " & _
                     "    DOKLADY_Uhrady.ID_Mena, " & _
                     "     DOKLADY_Uhrady.ID_Uzivatel, " & _
                     "     isnull(DOKLADY.Cislo_Dokladu,'') + ' ' + isnull(DOKLADY_CIS_Typy.Nazev,'') AS Doklad , " & _
                     "     DOKLADY_Uhrady_Typy.Nazev AS ZpusobUhrady, " & _
                     "     DOKLADY_Uhrady.Datum, " & _
                     "     DOKLADY_Uhrady.Castka_Cizi as Castka_Uhrada , " & _
                     "     CisMenaCizi.Val_4 AS Mena_Uhrada, " & _
                     "     DOKLADY_Uhrady.Kurz , " & _
                     "     DOKLADY_Uhrady.Castka , " & _
                     "     CisMena.Val_4 AS Mena, " & _
                     "     DOKLADY_Uhrady.Castka_Cizi , " & _
                     "     CisMenaCizi.Val_4 AS Mena_Cizi, " & _
                     "     std_Uzivatele.Uzivatel,  " & _
                     "                 substring(DOKLADY_Uhrady.UCT_Ucet_MD,9,6) as UCT_MD , " & _
                     "    substring(DOKLADY_Uhrady.UCT_Ucet_DL,9,6) as UCT_DL , " & _
                     "            " & _
                     "    DOKLADY_Uhrady.Poznamka " & _
                     "FROM       DOKLADY_Uhrady " & _
                     "    LEFT OUTER JOIN " & _
                     "    a_Ciselnik CisMena ON DOKLADY_Uhrady.ID_Mena = CisMena.ID " & _
                     "    LEFT OUTER JOIN " & _
                     "    a_Ciselnik CisMenaCizi ON DOKLADY_Uhrady.ID_Mena_Cizi = CisMenaCizi.ID " & _
                     "    LEFT OUTER JOIN " & _
                     "    a_Ciselnik CisMenaUhrada ON DOKLADY_Uhrady.ID_Mena_Uhrady = CisMenaUhrada.ID " & _
                     "    LEFT OUTER JOIN " & _
                     "    std_Uzivatele ON DOKLADY_Uhrady.ID_Uzivatel = std_Uzivatele.ID " & _
                     "LEFT OUTER JOIN " & _
                     "    DOKLADY_Uhrady_Typy ON DOKLADY_Uhrady.ID_Uhrada_Typ = DOKLADY_Uhrady_Typy.ID " & _
                     "    LEFT OUTER JOIN " & _
                     "    DOKLADY ON DOKLADY_Uhrady.ID_Doklad = DOKLADY.ID " & _
                     "    LEFT OUTER JOIN " & _
                     "    DOKLADY_CIS_Typy ON DOKLADY.ID_TypDokladu= DOKLADY_CIS_Typy.ID    "

            ' The base query is wrapped as derived table DTBL so the filter can use its aliased
            ' output columns.
            Select Case iTypZobrazeni

                Case TypZobrazeni.ZeStranyDokladu

                    SSQL = "SELECT * FROM (" & SSQL & ") DTBL WHERE ID_Doklad = " & iIDDoklad


                Case TypZobrazeni.ZeStranyUhrady

                    ' When the type is either PrijmovyDoklad or VydajovyDoklad, the filter accepts
                    ' both fixed type IDs, so a payment of either kind lists rows of both kinds.
                    ' Any other type must match exactly.
                    If iIDUhradaTyp = ZpusobyUhrady.PrijmovyDoklad Or iIDUhradaTyp = ZpusobyUhrady.VydajovyDoklad Then
                        SSQL = "SELECT * FROM (" & SSQL & ") DTBL WHERE ID_Uhrada = " & iIDUhrada & " AND (ID_Uhrada_Typ=" & 2 & " OR ID_Uhrada_Typ=" & 20 & ") "
                    Else
                        SSQL = "SELECT * FROM (" & SSQL & ") DTBL WHERE ID_Uhrada = " & iIDUhrada & " AND ID_Uhrada_Typ=" & CInt(iIDUhradaTyp)
                    End If

            End Select

            ' Ordering is applied in one more outer wrapper, because SQL Server rejects ORDER BY
            ' inside a derived table that has no TOP.
            SSQL = "SELECT * FROM (" & SSQL & ") DTBL Order by Datum "

            Dim SDA As New SqlClient.SqlDataAdapter(SSQL, Connection)
            Dim DST As New DataSet
            DST.Clear()

            SDA.Fill(DST, "tbl")
            ' Binding to the new table fires InitializeLayout and then InitializeRow for each row.
            Me.Grd_Ukoly.SetDataBinding(DST, "tbl")
            Close(SDA)

            ' Marking Datum read-only after the fill stops the date from being edited in the grid.
            DST.Tables(0).Columns("Datum").ReadOnly = True

            ' Called after binding so the tool states and the raised total reflect the new rows;
            ' when the query fails, this call is skipped and the previous total stands.
            Set_Tlacitka()

        Catch ex As System.Exception
            ' With the Events interface the error is logged as an event instead of shown in a
            ' modal box.
            If CurrentConnection.mdCurrent.User.InterfaceType = InterfaceTypes.Events Then
                AddEvent(PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try

        Application.DoEvents()
        Me.Cursor = Cursors.Default
        MainForm.GetNew.SetCursor(Cursors.Default)
        Application.DoEvents()
    End Sub

    Private Sub Grd_Ukoly_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd_Ukoly.InitializeLayout

        e.Layout.Override.CellClickAction = CellClickAction.RowSelect
        e.Layout.Override.SelectTypeRow = SelectType.Single

        e.Layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns
        e.Layout.Appearance.FontData.SizeInPoints = 8
        e.Layout.Override.DefaultRowHeight = 25


        ' These index-based hides depend on the column order of the SELECT in Nacist.
        Grd_Ukoly.DisplayLayout.Bands(0).Columns(0).Hidden = True
        Grd_Ukoly.DisplayLayout.Bands(0).Columns(1).Hidden = True
        Grd_Ukoly.DisplayLayout.Bands(0).Columns(2).Hidden = True
        Grd_Ukoly.DisplayLayout.Bands(0).Columns(3).Hidden = True
        Grd_Ukoly.DisplayLayout.Bands(0).Columns(4).Hidden = True
        Grd_Ukoly.DisplayLayout.Bands(0).Columns(5).Hidden = True
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Poznamka").Hidden = True

        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Doklad").Header.Caption = Translator.LocalizedStringByKey("<LS:90#>")
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("ZpusobUhrady").Header.Caption = Translator.LocalizedStringByKey("<LS:91#>")
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Castka_Uhrada").Header.Caption = Translator.LocalizedStringByKey("<LS:92#>")
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Mena_Uhrada").Header.Caption = Translator.LocalizedStringByKey("<LS:93#>")
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Castka").Header.Caption = Translator.LocalizedStringByKey("<LS:94#>")
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Mena").Header.Caption = Translator.LocalizedStringByKey("<LS:95#>")
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Castka_Cizi").Header.Caption = Translator.LocalizedStringByKey("<LS:96#>")
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Mena_Cizi").Header.Caption = Translator.LocalizedStringByKey("<LS:97#>")
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Uzivatel").Header.Caption = Translator.LocalizedStringByKey("<LS:98#>")
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("UCT_MD").Header.Caption = Translator.LocalizedStringByKey("<LS:99#>")
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("UCT_DL").Header.Caption = Translator.LocalizedStringByKey("<LS:100#>")
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Kurz").Header.Caption = Translator.LocalizedStringByKey("<LS:101#>")
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Datum").Header.Caption = Translator.LocalizedStringByKey("<LS:102#>")

        'POZNÁMKA
        e.Layout.Bands(0).AutoPreviewField = "Poznamka"
        e.Layout.Bands(0).AutoPreviewEnabled = True
        e.Layout.Bands(0).AutoPreviewMaxLines = 1
        e.Layout.Bands(0).AutoPreviewIndentation = 50
        e.Layout.Bands(0).Override.RowPreviewAppearance.ForeColor = Color.SteelBlue
        e.Layout.Bands(0).Override.RowPreviewAppearance.BackColor = Color.White

        e.Layout.Override.AllowRowFiltering = DefaultableBoolean.True

        ' Clearing first keeps summaries from piling up when the layout is initialized again on
        ' rebind, and it makes Summaries(0) below refer to this sum.
        e.Layout.Bands(0).Summaries.Clear()

        ' The footer sums Castka_Cizi, the foreign amount, while the total raised in Set_Tlacitka
        ' sums Castka.
        e.Layout.Bands(0).Summaries.Add("Castka_Cizi", SummaryType.Sum, e.Layout.Bands(0).Columns("Castka_Cizi"), SummaryPosition.UseSummaryPositionColumn)
        e.Layout.Bands(0).Summaries(0).Appearance.TextHAlign = HAlign.Right
        ' Spaces are literal group separators, so 1234567.5 shows as "1 234 567.50" in a culture
        ' that uses a period as the decimal point.
        e.Layout.Bands(0).Summaries(0).DisplayFormat = "{0:# ### ##0.00}"

        e.Layout.Bands(0).Override.BorderStyleSummaryFooter = UIElementBorderStyle.None
        e.Layout.Bands(0).Override.BorderStyleSummaryValue = UIElementBorderStyle.Dotted
        e.Layout.Bands(0).Override.SummaryFooterCaptionVisible = DefaultableBoolean.False

        e.Layout.Override.SummaryValueAppearance.BackColor = System.Drawing.Color.White
        e.Layout.Override.SummaryValueAppearance.ForeColor = System.Drawing.Color.DimGray
        e.Layout.Override.SummaryValueAppearance.FontData.SizeInPoints = 8
        e.Layout.Override.SummaryValueAppearance.FontData.Italic = DefaultableBoolean.True
        ' This overrides the Dotted style set a few lines above, since the last assignment wins;
        ' summary values end up with no border.
        e.Layout.Override.BorderStyleSummaryValue = UIElementBorderStyle.None
        e.Layout.Bands(0).Override.BorderStyleSummaryValue = UIElementBorderStyle.None

    End Sub

    Private Sub Grd_Ukoly_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles Grd_Ukoly.InitializeRow
        Try
            ' Val parses the user ID; a negative value such as -1 marks a row entered by the
            ' system, so the name is replaced with "<system>" and the system icon is used.
            If Val(e.Row.Cells("ID_Uzivatel").Value) < 0 Then
                e.Row.Cells("Uzivatel").Value = "<system>"
                e.Row.Cells("Uzivatel").Appearance.Image = ImgSystem.Image
            Else
                e.Row.Cells("Uzivatel").Appearance.Image = ImgUser.Image
            End If

        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = InterfaceTypes.Events Then
                AddEvent(PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Double-click edits the first selected row. With no selection, Edit throws and the error is
    ''' passed to RaiseErr instead of escaping the handler.
    ''' </summary>
    Private Sub Grd_Ukoly_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_Ukoly.DoubleClick
        Try
            Edit()
        Catch
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod(), False)
        End Try
    End Sub

    ''' <summary>
    ''' Add is never disabled here. Edit and Delete are enabled only while a row is selected,
    ''' because both read Selected.Rows(0).
    ''' </summary>
    Private Sub Set_Tlacitka()

        If iTypZobrazeni = TypZobrazeni.ZeStranyUhrady Then
            Me.UltraToolbarsManager1.Tools("Dorovnat_HalVyrov").SharedProps.Visible = False
            Me.UltraToolbarsManager1.Tools("OpenDoklad").SharedProps.Visible = True
        Else
            Me.UltraToolbarsManager1.Tools("Dorovnat_HalVyrov").SharedProps.Visible = True
            Me.UltraToolbarsManager1.Tools("OpenDoklad").SharedProps.Visible = False
        End If

        If Me.Grd_Ukoly.Selected.Rows.Count = 0 Then
            Me.UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = False
            Me.UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = False
        Else
            Me.UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = True
            Me.UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = True
        End If


        Dim Castka As Double = 0


        For a As Integer = 0 To Grd_Ukoly.Rows.Count - 1
            ' Appending "" turns a null cell into an empty string before cSysnum converts it; for
            ' rows of 100 and 250.5 the event receives 350.5.
            Castka += cSysnum(CStr(Grd_Ukoly.Rows(a).Cells("Castka").Value & ""))
        Next

        RaiseEvent event_ZmenaCastky(Castka)

    End Sub

    Private Sub Grd_Ukoly_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grd_Ukoly.MouseUp
        ' Selection can change on a click or key press, so tool states and the total are refreshed
        ' on release.
        Set_Tlacitka()
    End Sub

    Private Sub Grd_Ukoly_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grd_Ukoly.KeyUp
        Set_Tlacitka()
    End Sub

    ''' <summary>
    ''' The row is created first by NewID, then linked to the current document or payment, and only
    ''' then opened in the editor. The editor's True argument marks it as new.
    ''' </summary>
    Private Sub Add()

        Dim SC As New SqlCommand
        SC.Connection = Connection

        Try

            ' Without permission 461 the method returns before raising OnAdd or creating a row.
            If Opravneni.OveritOpravneni(461) = False Then Exit Sub

            Dim Cancel As Boolean = False
            RaiseEvent OnAdd(Cancel)
            If Cancel = True Then Exit Sub

            Dim IDNew As Integer = NewID("DOKLADY_Uhrady")

            If iTypZobrazeni = TypZobrazeni.ZeStranyDokladu Then
                SC.CommandText = "UPDATE DOKLADY_Uhrady SET ID_Doklad=" & iIDDoklad & " WHERE ID=" & IDNew

            ElseIf iTypZobrazeni = TypZobrazeni.ZeStranyUhrady Then

                ' In payment mode the base currency is fixed to the Czech currency, and the
                ' payment's own currency becomes the foreign currency.
                SC.CommandText = "UPDATE DOKLADY_Uhrady SET ID_Uhrada=" & iIDUhrada & ", ID_Uhrada_Typ=" & CInt(iIDUhradaTyp) & ", ID_Mena=" & Currency.CzechCurrency.ID & ", ID_Mena_Cizi=" & iIDUhradaMena & " WHERE ID=" & IDNew

            End If

            SC.ExecuteNonQuery()

            Dim Editor As New Add_Uhrada(IDNew, True)

            ' The grid reloads only when the editor closes with OK.
            If Editor.ShowDialog = Windows.Forms.DialogResult.OK Then Nacist()
            Editor.Dispose()

            ' Related documents are adjusted after the editor closes, whatever its result, but
            ' only in document mode.
            If iTypZobrazeni = TypZobrazeni.ZeStranyDokladu Then Uhrada.DorovnatSouvisejici(iIDDoklad)

        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = InterfaceTypes.Events Then
                AddEvent(PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            ' The Finally also runs on the early Exit Sub paths, so the command is always closed.
            Close(SC)
        End Try

    End Sub

    Private Sub Edit()
        ' Opens the first selected row in existing-row mode (False); it requires a selection.
        Dim Editor As New Add_Uhrada(CInt(Grd_Ukoly.Selected.Rows(0).Cells("ID").Value), False)
        If Editor.ShowDialog = Windows.Forms.DialogResult.OK Then Nacist()
        Editor.Dispose()
        If iTypZobrazeni = TypZobrazeni.ZeStranyDokladu Then Uhrada.DorovnatSouvisejici(iIDDoklad)
    End Sub

    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick

        Select Case e.Tool.Key
            Case "Add" : Add()
            Case "Edit" : Edit()
            ' Uhrada.Delete receives the selected row's ID; the adjustment and the reload happen
            ' only when it returns True. Adjusting before reloading lets the grid show the
            ' adjusted rows.
            Case "Delete" : If Core.NETCore.Uhrady.Uhrada.Delete(CInt(Grd_Ukoly.Selected.Rows(0).Cells("ID").Value), True) = True Then
                    If iTypZobrazeni = TypZobrazeni.ZeStranyDokladu Then Uhrada.DorovnatSouvisejici(iIDDoklad)
                    Nacist()
                End If
            Case "mn_Refresh" : Nacist()

            ' Exports every grid row.
            Case "Export" : DataExporter.ExportGrid(Grd_Ukoly, "", Enums.ExportVyber.Vse)
            Case "Dorovnat_HalVyrov"
                ' This tool is visible only in document mode, where iIDDoklad holds the current
                ' document.
                Uhrada.Dorovnat(iIDDoklad)
                Nacist()
            Case "OpenDoklad"
                ' Opens the document linked to the selected row; the count check means a click
                ' with nothing selected does nothing.
                If Grd_Ukoly.Selected.Rows.Count > 0 Then Core.NETCore.Doklady.UniversalController.Open(CInt(Grd_Ukoly.Selected.Rows(0).Cells("ID_Doklad").Value))
        End Select

    End Sub


End Class
