' Shows and maintains the accounting journal rows (UCTO_Denik) tied to one record, selected by an
' ID plus a link type that says whether the ID names a document, a receipt/issue, a payment or an
' offset. Nacist(ID, type) stores both values in the class fields, and the private Nacist builds a
' filtered SQL query, fills a DataSet and binds it to Grd_Ukoly. Binding fires the grid's layout
' and row handlers, which format the columns and draw lock icons. Toolbar clicks, double-click and
' CheckBox1 route to Add, Edit, Delete, Nacist or the exporter, all reusing the stored ID and link
' type. Set_Tlacitka enables or disables the editing tools from a lock check after each load and
' user interaction.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Core.Enums
Imports System.Reflection
Imports Core.Ucto.Enums
Imports Core.NETCore.Database
Imports Core.NETCore.UserInterface
Imports Core.NETCore.Exporting
Imports Core.CurrentConnection
Imports Core.NETCore
Public Class Ucto_Denik_Likvidace
    ''' <summary>
    ''' ID of the record the journal rows hang on; it stays -1 until Nacist(ID, type) is called, so
    ''' an earlier reload filters on -1.
    ''' </summary>
    Dim iIDPrvDoklad As Integer = -1
    ''' <summary>
    ''' Chooses which foreign-key column the query filters on; it is also passed to the lock check
    ''' and to the edit dialog.
    ''' </summary>
    Dim iIDTypVazby As TypVazbyDeniku = TypVazbyDeniku.VazbaNa_Doklad

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Načte data podle vazby
    ''' </summary>
    Public Sub Nacist(ByVal IDPrvDoklad As Integer, ByVal IDTypVazby As TypVazbyDeniku)
        'Původní parametry
        iIDPrvDoklad = IDPrvDoklad
        iIDTypVazby = IDTypVazby
        ' Storing the parameters first lets Refresh, Add, Edit, Delete and CheckBox1 reload
        ' through the parameterless overload with the same link.
        Nacist()
    End Sub

    ''' <summary>
    ''' Načte data podle minimálně nastavené vazby
    ''' </summary>
    Private Sub Nacist()

        ' DoEvents before and after the cursor change lets pending paint messages run, so the wait
        ' cursor appears before the blocking database call.
        System.Windows.Forms.Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        MainForm.GetNew.SetCursor(Cursors.WaitCursor)
        System.Windows.Forms.Application.DoEvents()

        Try
            ' The inner query keeps the six ID/lock columns first because the layout handler hides
            ' columns 0–5 by position. SUBSTRING(x,9,6) takes characters 9 to 14 of the account
            ' string, and the same slice is joined to UCTO_Predkontace.Cislo to fetch the MD and
            ' DAL names. Vazba is built from the receipt's movement type and number for rows whose
            ' ID_Typ equals 6, and from document type, kind and number for all others. The ISNULL
            ' calls keep the concatenation from becoming NULL when a join finds nothing.
            Dim sSQL As String = "SELECT  UCTO_Denik.ID, " & _
                         "       UCTO_Denik.ID_Doklad , " & _
                         "       UCTO_Denik.ID_Prijemka , " & _
                         "       UCTO_Denik.ID_Uhrada , " & _
                         "       UCTO_Denik.ID_Zapocet , " & _
                         "       UCTO_Denik.Uzamceno," & _
                         "       '' as Iko, " & _
                         "       month(UCTO_Denik.Datum) as UCTMesic , " & _
                         "       year(UCTO_Denik.Datum) as UCTRok, " & _
                         "       UCTO_Denik.Datum, " & _
                         "       SUBSTRING(UCTO_Denik.UCT_MD,9,6) as UCT_MD , " & _
                         "       UCTO_PredkontaceMD.Nazev as NazevMD , " & _
                         "       UCTO_Denik.UCT_MD_Castka  , " & _
                         "       SUBSTRING(UCTO_Denik.UCT_DL,9,6) as UCT_DL , " & _
                         "       UCTO_PredkontaceDL.Nazev as NazevDL,  " & _
                         "       UCTO_Denik.UCT_DL_Castka,  " & _
                         "       UCTO_Denik_CIS_TypyPolozek.Nazev as TypVazby , " & _
                         "       CASE WHEN UCTO_Denik.ID_Typ=" & 6 & " THEN isnull(DOKLADY_CIS_DruhPohybu.Nazev,'') + ' : ' + isnull(DOKLADY_Prijemky.Cislo,'') ELSE  isnull(DOKLADY_CIS_Typy.Nazev,'') + ' - ' + isnull(DOKLADY_CIS_Druhy.Nazev,'') + ' : ' + isnull(DOKLADY.Cislo_Dokladu,'---') END as Vazba, " & _
                         "      CASE WHEN PocitatDoZustakuDokladu =1 THEN 'ANO' ELSE 'NE' END as PocitatDoZustakuDokladu, " & _
                         "       CASE WHEN TisknoutvZakladniLikvidaci = 1 THEN 'ANO' ELSE 'NE' END as TisknoutvZakladniLikvidaci" & _
                        " FROM " & _
                        "  UCTO_Denik  with (nolock)  " & _
                        "        LEFT OUTER JOIN " & _
                        "       UCTO_Predkontace UCTO_PredkontaceMD with (nolock) " & _
                        "       ON UCTO_PredkontaceMD.Cislo=SUBSTRING(UCT_MD,9,6) " & _
                        "       LEFT OUTER JOIN " & _
                        "       UCTO_Predkontace UCTO_PredkontaceDL with (nolock) " & _
                        "        ON UCTO_PredkontaceDL.Cislo=SUBSTRING(UCT_DL,9,6)  " & _
                        "                                                                  " & _
                        "                               LEFT OUTER JOIN " & _
                        "                                           DOKLADY with (nolock) ON UCTO_Denik.ID_Doklad=DOKLADY.ID " & _
                        "                    LEFT OUTER JOIN " & _
                        "                                           DOKLADY_CIS_Typy with (nolock) ON DOKLADY.ID_TypDokladu=DOKLADY_CIS_Typy.ID " & _
                        "                    LEFT OUTER JOIN " & _
                        "                                           DOKLADY_CIS_Druhy with (nolock) ON DOKLADY.ID_DruhDokladu=DOKLADY_CIS_Druhy.ID " & _
                        "                                                                               " & _
                        "                               LEFT OUTER JOIN " & _
                        "                                           UCTO_Denik_CIS_TypyPolozek with (nolock) ON UCTO_Denik_CIS_TypyPolozek.ID=UCTO_Denik.ID_Typ " & _
                        "                                                                               " & _
                        "                               LEFT OUTER JOIN " & _
                        "                                           DOKLADY_Prijemky with (nolock) ON UCTO_Denik.ID_Prijemka=DOKLADY_Prijemky.ID " & _
                        "                    LEFT OUTER JOIN " & _
                        "                                           DOKLADY_CIS_DruhPohybu with (nolock) ON DOKLADY_Prijemky.ID_Typ=DOKLADY_CIS_DruhPohybu.ID " & _
                        "                    "


            'Dle zvolené vazby
            sSQL = sSQL
            ' The query is wrapped as derived table DTBL so the WHERE can use the aliased inner
            ' columns. No Case Else exists, so any other link value reaches the adapter unfiltered
            ' and loads every journal row.
            Select Case iIDTypVazby
                Case TypVazbyDeniku.VazbaNa_Doklad
                    sSQL = "SELECT * FROM (" & sSQL & ") DTBL WHERE ID_Doklad=" & iIDPrvDoklad
                Case TypVazbyDeniku.VazbaNa_VydejPrijem
                    sSQL = "SELECT * FROM (" & sSQL & ") DTBL WHERE ID_Prijemka=" & iIDPrvDoklad
                Case TypVazbyDeniku.VazbaNa_Uhradu
                    sSQL = "SELECT * FROM (" & sSQL & ") DTBL WHERE ID_Uhrada=" & iIDPrvDoklad
                Case TypVazbyDeniku.VazbaNa_Zapocet
                    ' An offset matches on either column with the same ID, so rows linked by
                    ' ID_Zapocet and rows linked by ID_Doklad both appear.
                    sSQL = "SELECT * FROM (" & sSQL & ") DTBL WHERE ID_Zapocet=" & iIDPrvDoklad & " OR ID_Doklad=" & iIDPrvDoklad
            End Select
            Dim ds As New DataSet
            Dim da As New SqlClient.SqlDataAdapter(sSQL, Connection)
            ds.Clear()
            da.Fill(ds, "tbl")
            ' Rebinding makes the grid raise InitializeLayout and InitializeRow again, so
            ' formatting and lock icons are reapplied on every load.
            Grd_Ukoly.SetDataBinding(ds, "tbl")
            Close(da)
            ' Datum is made read-only in the bound table after the fill, so grid cells in that
            ' column cannot be edited.
            ds.Tables(0).Columns("Datum").ReadOnly = True
            ' The toolbar state is recomputed only on success; after an error the old enabled
            ' state stays.
            Set_Tlacitka()
        Catch ex As Exception
            ' Events-interface users get the error in the event list instead of a message box.
            ' Either way the exception stops here.
            If mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                ' The message carries the current method's signature and the full exception text,
                ' including the stack trace.
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If

        End Try

        ' The cursor is restored after the Try block, so it runs both after a successful load and
        ' after a handled error.
        System.Windows.Forms.Application.DoEvents()
        Me.Cursor = Cursors.Default
        MainForm.GetNew.SetCursor(Cursors.Default)
        System.Windows.Forms.Application.DoEvents()


    End Sub

#Region " SPRÁVA LAYOUTU "

    ''' <summary>
    ''' Správa formátů a skrytí sloupců.
    ''' </summary>
    Private Sub Grd_Ukoly_InitializeLayout(ByVal sender As Object, _
            ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) _
            Handles Grd_Ukoly.InitializeLayout


        ' Clicking selects whole rows and Extended allows several, but Edit and Delete act only on
        ' Selected.Rows(0).
        e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        e.Layout.Override.SelectTypeRow = UltraWinGrid.SelectType.Extended

        e.Layout.Override.GroupByColumnsHidden = Infragistics.Win.DefaultableBoolean.True
        e.Layout.Bands(0).ColHeaderLines = 2
        e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        e.Layout.Bands(0).ColHeadersVisible = True
        e.Layout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True

        'skrytí sloupců
        Grd_Ukoly.DisplayLayout.Bands(0).Columns(0).Hidden = True
        ' Together with the column 0 line above, ordinals 0–5 hide ID, ID_Doklad, ID_Prijemka,
        ' ID_Uhrada, ID_Zapocet and Uzamceno. This holds only while the SELECT keeps those columns
        ' first; reordering it would hide visible data.
        Grd_Ukoly.DisplayLayout.Bands(0).Columns(1).Hidden = True
        Grd_Ukoly.DisplayLayout.Bands(0).Columns(2).Hidden = True
        Grd_Ukoly.DisplayLayout.Bands(0).Columns(3).Hidden = True
        Grd_Ukoly.DisplayLayout.Bands(0).Columns(4).Hidden = True
        Grd_Ukoly.DisplayLayout.Bands(0).Columns(5).Hidden = True
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("NazevMD").Hidden = True

        Grd_Ukoly.DisplayLayout.Bands(0).Columns("NazevDL").Hidden = True

        ' Nastavení názvů sloupců
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Iko").Header.Caption = ""
        ' Captions come from the localized string table by number. The Iko header stays empty
        ' because that column only carries the lock image set in InitializeRow.
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Datum").Header.Caption = Translator.LocalizedString(547) 'Datum 
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("UCT_MD").Header.Caption = Translator.LocalizedString(548) 'MD
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("UCT_MD_Castka").Header.Caption = Translator.LocalizedString(549) 'Částka MD 
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("UCT_DL").Header.Caption = Translator.LocalizedString(550) 'DAL
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("UCT_DL_Castka").Header.Caption = Translator.LocalizedString(551) 'Částka DAL
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("NazevMD").Header.Caption = Translator.LocalizedString(552) 'Název MD
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("NazevDL").Header.Caption = Translator.LocalizedString(553) 'Název DAL

        Grd_Ukoly.DisplayLayout.Bands(0).Columns("UCTMesic").Header.Caption = Translator.LocalizedString(554) 'Účetní měsíc
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("UCTRok").Header.Caption = Translator.LocalizedString(555) 'Účetní rok
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("TypVazby").Header.Caption = Translator.LocalizedString(556) 'Typ vazby
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Vazba").Header.Caption = Translator.LocalizedString(557) 'Vazba
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("PocitatDoZustakuDokladu").Header.Caption = Translator.LocalizedString(558) 'Počítat do zůstatku
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("TisknoutvZakladniLikvidaci").Header.Caption = Translator.LocalizedString(559) 'Tisk


        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Datum").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("UCT_MD").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("UCT_MD_Castka").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("UCT_DL").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("UCT_DL_Castka").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("PocitatDoZustakuDokladu").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("TisknoutvZakladniLikvidaci").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center


        'Nastavení fontu v MD a DAL
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("UCT_MD").CellAppearance.FontData.SizeInPoints = 10
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("UCT_MD").CellAppearance.FontData.Name = "Arial"
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("UCT_MD").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
        'Nastavení fontu v MD a DAL
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("UCT_DL").CellAppearance.FontData.SizeInPoints = 10
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("UCT_DL").CellAppearance.FontData.Name = "Arial"
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("UCT_DL").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True

        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Vazba").CellAppearance.FontData.Italic = Infragistics.Win.DefaultableBoolean.True
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Vazba").CellAppearance.ForeColor = Drawing.Color.DarkGray

        'Nastavení šířky 
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Iko").Width = 35
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Datum").Width = 80

        Grd_Ukoly.DisplayLayout.Bands(0).Columns("UCT_MD").Width = 80
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("UCT_MD_Castka").Width = 80
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("UCT_DL").Width = 80
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("UCT_DL_Castka").Width = 80
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("NazevMD").Width = 250
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("NazevDL").Width = 250
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("UCTMesic").Width = 40
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("UCTRok").Width = 40
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Vazba").Width = 140

        'Format sloupců
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Datum").Format = "dd.MM.yyyy"
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("UCT_MD").CellAppearance.TextHAlign = HAlign.Center
        ' With every placeholder filled, 1234567.5 shows as "1 234 567.50"; the spaces are literal
        ' characters, and the decimal separator follows the current culture.
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("UCT_MD_Castka").Format = "# ### ##0.00"
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("UCT_DL").CellAppearance.TextHAlign = HAlign.Center
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("UCT_DL_Castka").Format = "# ### ##0.00"


        ' InitializeLayout fires again on each rebind, and the lines below address the summaries
        ' as indexes 0 and 1. Clearing first keeps the MD and DAL sums as the only two entries.
        Grd_Ukoly.DisplayLayout.Bands(0).Summaries.Clear()
        Grd_Ukoly.DisplayLayout.Bands(0).Summaries.Add("1", SummaryType.Sum, Grd_Ukoly.DisplayLayout.Bands(0).Columns("UCT_MD_Castka"), SummaryPosition.UseSummaryPositionColumn)
        Grd_Ukoly.DisplayLayout.Bands(0).Summaries.Add("2", SummaryType.Sum, Grd_Ukoly.DisplayLayout.Bands(0).Columns("UCT_DL_Castka"), SummaryPosition.UseSummaryPositionColumn)
        Grd_Ukoly.DisplayLayout.Bands(0).Summaries(0).Appearance.TextHAlign = HAlign.Right
        Grd_Ukoly.DisplayLayout.Bands(0).Summaries(1).Appearance.TextHAlign = HAlign.Right

        Grd_Ukoly.DisplayLayout.Bands(0).Summaries(0).DisplayFormat = "{0:# ### ##0.00}"
        Grd_Ukoly.DisplayLayout.Bands(0).Summaries(1).DisplayFormat = "{0:# ### ##0.00}"
        Grd_Ukoly.DisplayLayout.Bands(0).Override.BorderStyleSummaryFooter = UIElementBorderStyle.None
        Grd_Ukoly.DisplayLayout.Bands(0).Override.BorderStyleSummaryValue = UIElementBorderStyle.Dotted
        Grd_Ukoly.DisplayLayout.Bands(0).Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.False

        ' layout grid
        AxFindBar2.LoadVzhled(Me.Grd_Ukoly, "LIKVIDACE_DOKLADU_56498495_SDRTZEWR_254524565465")

    End Sub

#End Region

    ''' <summary>
    ''' Formátování buňek dle podmínek
    ''' </summary>
    Private Sub Grd_Ukoly_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles Grd_Ukoly.InitializeRow
        Try
            ' Appending "" turns a DBNull value into an empty string, which Val reads as 0. So a
            ' null Uzamceno counts as unlocked, and only the value 1 shows the Secure image.
            If Val(e.Row.Cells("Uzamceno").Value & "") = 1 Then
                e.Row.Cells("Iko").Appearance.Image = My.Resources.Resources.Secure
            Else
                ' The image is cleared explicitly because a row can be initialised again after its
                ' lock value changes.
                e.Row.Cells("Iko").Appearance.Image = Nothing
            End If
        Catch

        End Try

    End Sub

    ''' <summary>
    ''' Dvojklik na vybranou položku
    ''' </summary>
    Private Sub Grd_Ukoly_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_Ukoly.DoubleClick
        Try
            ' Double-click obeys the same lock state as the Edit button, since it only opens the
            ' editor while that tool is enabled.
            If UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled Then Edit()
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' NOvé tlačítka správa
    ''' </summary>
    Private Sub Set_Tlacitka()

        ' The check receives only the stored ID, not the link type. Add and Delete also re-check
        ' Ucto.Zamek with both values at click time, while Edit relies only on the enabled state
        ' set here.
        If Periody.Overovani.Uzamceno(iIDPrvDoklad) = False Then
            UltraToolbarsManager1.Tools("Add").SharedProps.Enabled = True
            UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = True
            UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = True
        Else
            UltraToolbarsManager1.Tools("Add").SharedProps.Enabled = False
            UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = False
            UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = False
        End If

    End Sub


    Private Sub Grd_Ukoly_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grd_Ukoly.MouseUp
        ' The lock state is re-evaluated on every mouse and key release in the grid.
        Set_Tlacitka()
    End Sub
    Private Sub Grd_Ukoly_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grd_Ukoly.KeyUp
        Set_Tlacitka()
    End Sub

    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick

        ' Tool keys are matched as exact strings; any other key is ignored.
        Select Case e.Tool.Key

            Case "Add"
                Add()

            Case "Edit"
                Edit()

            Case "Delete"
                Delete()

            Case "mn_Refresh"
                ' A refresh reloads with the stored ID and link type.
                Nacist()

            Case "Export"
                ' Exports the grid's whole content, passing an empty string as the second
                ' argument.
                DataExporter.ExportGrid(Grd_Ukoly, "", Enums.ExportVyber.Vse)

        End Select

    End Sub

    Private Sub Add()
        Dim frm As AddUctoLikvidace


        ' Adding is refused with message 560 when the lock for this ID and link type reports
        ' Uzamceno, whatever the toolbar state.
        If Ucto.Zamek.DefaultInstance.Uzamceno(iIDPrvDoklad, iIDTypVazby) = Ucto.Enums.StavZamku.Uzamceno Then
            MsgBox(Translator.LocalizedString(560), MsgBoxStyle.Information)
            Return
        End If

        ' A fresh UCTO_Denik ID is obtained before the dialog opens, and True marks the dialog as
        ' creating a new row. The grid reloads only when the dialog returns OK.
        frm = New AddUctoLikvidace(NewID("UCTO_Denik"), iIDPrvDoklad, iIDTypVazby, True)
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Nacist()
        End If
    End Sub


    Private Sub Edit()
        Dim frm As AddUctoLikvidace

        ' Nothing happens without a selection. Only the first selected row's ID is passed, with
        ' False marking an edit of an existing row.
        If Grd_Ukoly.Selected.Rows.Count = 0 Then Return

        frm = New AddUctoLikvidace(Grd_Ukoly.Selected.Rows(0).Cells("ID").Value, iIDPrvDoklad, iIDTypVazby, False)
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Nacist()
        End If
    End Sub

    Private Sub Delete()

        ' The lock is checked before the selection, so a locked record shows message 560 even when
        ' no row is selected.
        If Ucto.Zamek.DefaultInstance.Uzamceno(iIDPrvDoklad, iIDTypVazby) = Ucto.Enums.StavZamku.Uzamceno Then
            MsgBox(Translator.LocalizedString(560), MsgBoxStyle.Information)
            Return
        End If

        If Grd_Ukoly.Selected.Rows.Count = 0 Then Return

        ' After confirmation, only the first selected row is deleted, by its integer ID, through
        ' the ADO connection. The grid is then reloaded so the sums and buttons match the
        ' database.
        If MsgBox(Translator.LocalizedString(561), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Dim rs As New ADODB.Recordset

            rs.Open("DELETE UCTO_Denik  " & _
                                " WHERE ID=" & CInt(Grd_Ukoly.Selected.Rows(0).Cells("ID").Value), mdCurrent.ADO)

            rs = Nothing
            Nacist()
        End If
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' Nacist does not read CheckBox1, so toggling it only reloads with the stored parameters.
        Nacist()
    End Sub
End Class
