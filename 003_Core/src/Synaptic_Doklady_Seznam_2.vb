' Shows a filterable grid of DOKLADY records with their amounts, payment totals, remaining balance
' and ANO/NE flags, and lets the user edit, delete, view payments of or export them. The
' constructor and Load handler set the find bar's date range. Nacist, run by the find bar's Find
' event or the Aktualizovat tool, calls Nacist_Doklady. Nacist_Doklady builds the SQL, wraps it in
' the find-bar, amount and contact filters, and binds the result to Grd. Binding drives
' Grd_InitializeLayout and Grd_InitializeRow, which both rely on the column names the query
' produces. Set_Tlacitka enables the row tools only while a row is selected, because Edit, Delete
' and Uhrady all read the first selected row.
Imports Core.DateTime
Imports Core.Enums


Public Class Synaptic_Doklady_Seznam_2

    Public Enum ViewMode
        View_Doklady = 1
        View_Pohledavky = 2
    End Enum

#Region "Promenne"


    ' Promenne pro znovunacteni a pozice
    Public Loaded As Boolean = False
    Public iIDKontakt As Integer = -1

#End Region

    ''' <summary>
    ''' Prepares the find bar before any data is loaded: date filtering is switched on, and the
    ''' range runs from 1 January of the server's current year to the server's current time, so the
    ''' client clock plays no part. Init_FindBar gets semicolon-separated column:caption pairs for
    ''' text search and for the selectable date columns, with Datum as the default date column;
    ''' these column names must exist in the query Nacist_Doklady builds.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        AxFindBar1.FilterDate = True
        AxFindBar1.FilterDateFrom = DateSerial(ServerDateTime.DefaultInstance.GetServerDateTime.Year, 1, 1)
        AxFindBar1.FilterDateTo = ServerDateTime.DefaultInstance.GetServerDateTime
        AxFindBar1.Init_FindBar("Cislo_Dokladu:Číslo dokladu;NazevFirmy:Odběratel/Dodavatel", "<ALL>", "Datum:Datum vystavení;Datum_Vytvoreni:Datum zavedení;Datum_ZdanPlneni:Datum zdan.plnění;Datum_Splatnost:Datum splatnosti", "Datum")
    End Sub

#Region "Formular uvnitr zalozky"
    ''' <summary>
    ''' Entry point for every reload (Find event, Aktualizovat tool); it marks the list as loaded
    ''' and then requeries.
    ''' </summary>
    Public Sub Nacist()
        If Loaded = False Then Loaded = True
        Nacist_Doklady()
    End Sub

#End Region

#Region "Initialize"
    ''' <summary>
    ''' Requeries the list and rebinds Grd, showing a wait cursor on this control and on the main
    ''' form meanwhile. DoEvents before and after each cursor change lets the UI repaint so the
    ''' cursor actually changes. The cursors are restored after the Try block, so they are reset on
    ''' failure too, because the Catch reports the error without rethrowing.
    ''' </summary>
    Public Sub Nacist_Doklady()
        System.Windows.Forms.Application.DoEvents()
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        NETCore.UserInterface.MainForm.GetNew.SetCursor(System.Windows.Forms.Cursors.WaitCursor)
        System.Windows.Forms.Application.DoEvents()

        Try
            Dim strSQL As String
            Dim StrSQLcastka As String
            Dim StrSQLkontakt As String


            Dim da As System.Data.SqlClient.SqlDataAdapter

            Dim ds As DataSet
            Dim dv As DataView

            strSQL = "SELECT      ID,  " & _
                  "         ID_Kontakt,  " & _
                  "         ID_Sklad,  " & _
                  "         ID_Stredisko,   " & _
                  "         ID_TypDokladu,  " & _
                  "         ID_DruhDokladu,    " & _
                  "         Castka_Fakturovano as Castka, " & _
                  "         Kurz,  " & _
                  "         Je_Uhrazeno,  " & _
                  "         Format,  " & _
                  "         Cislo_Dokladu,  " & _
                  "         Nazev_Firmy,  " & _
                  "         Datum,  " & _
            "         Datum_Vytvoreni, " & _
            "         0.0 as Zbyva_Uhradit, " & _
                                 "     Datum_ZdanPlneni,  " & _
                  "         Datum_Splatnost,  " & _
                  "         Castka_Fakturovano,   " & _
                  "   " & _
                  "         Mena,   " & _
                  "         DruhDokladu,   " & _
                  "         Castka_Uhrazena,  " & _
                  "        Typ_Dokladu , " & _
                  "         ID_FormaUhrady, " & _
                  "         Poznamka," & _
                  "         Uhrazeno," & _
                  "         Stat,  " & _
                  "         Lokace  " & _
                  "FROM       std_Doklady "

            ' The query actually used. Payments are summed per ID_Doklad in a derived table before
            ' joining, so each document gets one Uhrazeno total instead of one row per payment.
            ' Zbyva treats missing values as 0: Castka 1000 with payments 400 and 350 gives
            ' Uhrazeno 750, Zbyva 250, JeUhrazeno 'Neuhrazeno'. The paid test allows a difference
            ' under 0.01, so Castka 1000 with payments of 999.995 counts as 'Uhrazeno'.
            ' DruhDokladu gets '-STORNO' appended when Je_Storno is neither null nor 0. The
            ' Zapocet, Factoring and BalikPohledavek flags are 'ANO' when a matching row or ID
            ' exists.
            strSQL = "SELECT      DOKLADY.ID , " & _
    "           DOKLADY.ID_Kontakt , " & _
    "            DOKLADY.ID_Sklad , " & _
    "            DOKLADY.ID_Stredisko , " & _
    "            DOKLADY.ID_TypDokladu , " & _
    "            DOKLADY.ID_DruhDokladu , " & _
    "            DOKLADY.Je_Storno , " & _
    "            DOKLADY.Datum , " & _
"            DOKLADY.Datum_Vytvoreni," & _
    "            DOKLADY.Datum_ZdanPlneni," & _
    "            DOKLADY.Datum_Splatnost," & _
    "            DOKLADY.Cislo_Dokladu," & _
    "            DOKLADY_CIS_Typy.Nazev as TypDokladu ," & _
"                  " & _
    "                 CASE WHEN isnull(DOKLADY.Je_Storno,0)=0 THEN DOKLADY_CIS_Druhy.Nazev ELSE DOKLADY_CIS_Druhy.Nazev + '-STORNO' END as DruhDokladu, " & _
    "                                     " & _
    "                  DOKLADY.Castka ," & _
    "                  DOKLADY_Uhrady.Castka as Uhrazeno ," & _
    "                   isnull(DOKLADY.Castka,0) - isnull(DOKLADY_Uhrady.Castka,0) as Zbyva ," & _
"                 Mena_Nase.Val_2 as Mena" & _
    "    ,             DOKLADY.Castka_Cizi ," & _
    "                   DOKLADY_Uhrady.Castka_Cizi as Uhrazeno_Cizi ," & _
    "                   isnull(DOKLADY.Castka_Cizi,0) - isnull(DOKLADY_Uhrady.Castka_Cizi,0) as Zbyva_Cizi ," & _
"                 Mena_Cizi.Val_2 as Mena_Cizi ," & _
"                                    " & _
    "                  DOKLADY_CIS_FormyUhrady.FormaUhrady, " & _
"                                     " & _
    "                v_KONTAKTY_Nazev.Nazev as NazevFirmy       , " & _
    "           CASE WHEN abs(isnull(DOKLADY.Castka,0) - isnull(DOKLADY_Uhrady.Castka,0))<0.01 THEN 'Uhrazeno' ELSE 'Neuhrazeno' END as JeUhrazeno, " & _
    "                   		CASE WHEN isnull(DOKLADY_Zapocty.ID,-1) = -1 THEN 'NE' ELSE 'ANO' END as Zapocet, " & _
    "                                                    " & _
    "                   		CASE WHEN isnull(DOKLADY_Factoring.ID,-1) = -1 THEN 'NE' ELSE 'ANO' END as Factoring, " & _
    "                                                    " & _
    "                   		CASE WHEN isnull(DOKLADY.ID_Pohledavka,-1) = -1 THEN 'NE' ELSE 'ANO' END as BalikPohledavek " & _
    "                            " & _
    "                   " & _
    "FROM       DOKLADY " & _
     "           LEFT OUTER JOIN " & _
    "           DOKLADY_CIS_Typy ON DOKLADY.ID_TypDokladu = DOKLADY_CIS_Typy.ID " & _
    "           LEFT OUTER JOIN " & _
    "           DOKLADY_CIS_Druhy ON DOKLADY.ID_DruhDokladu = DOKLADY_CIS_Druhy.ID " & _
    "           LEFT OUTER JOIN " & _
    "           v_KONTAKTY_Nazev ON DOKLADY.ID_Kontakt = v_KONTAKTY_Nazev.ID " & _
    "           LEFT OUTER JOIN " & _
    "           a_Ciselnik Mena_Nase ON DOKLADY.ID_Mena = Mena_Nase.ID " & _
    "           LEFT OUTER JOIN " & _
    "           a_Ciselnik Mena_Cizi ON DOKLADY.ID_Mena_Cizi = Mena_Cizi.ID " & _
    "           LEFT OUTER JOIN " & _
    "           DOKLADY_CIS_FormyUhrady ON DOKLADY.ID_FormaUhrady = DOKLADY_CIS_FormyUhrady.ID " & _
"                  " & _
    "                LEFT OUTER JOIN " & _
    " 			(SELECT ID_Doklad, SUM(Castka) as Castka, SUM(Castka_Cizi) as Castka_Cizi FROM DOKLADY_Uhrady Group by ID_Doklad) DOKLADY_Uhrady " & _
    " 			ON DOKLADY_Uhrady.ID_Doklad=DOKLADY.ID " & _
    "         	LEFT OUTER JOIN " & _
    "         	DOKLADY_Zapocty ON DOKLADY_Zapocty.ID_Doklad=DOKLADY.ID " & _
    "                 " & _
    "         	LEFT OUTER JOIN " & _
    "         	DOKLADY_Factoring ON DOKLADY_Factoring.ID_Doklad=DOKLADY.ID " & _
    "                 " & _
    "                 " & _
    "                 " & _
    "                 "

            ' The find bar receives the query, first for its date filter and then for its text
            ' filter, and each returned string replaces strSQL. This happens before the wrapping
            ' below, so those filters act on the inner query.
            strSQL = AxFindBar1.SQL_GetDateQry(strSQL)
            strSQL = AxFindBar1.SQL_GetTextQry(strSQL)


            ' FILTR podle castek
            If AxFindBar1.FilterValue = True Then
                ' The amount filter is applied by wrapping the query as a derived table, which
                ' lets the outer WHERE use the Castka column of the inner select; the bounds
                ' travel as parameters rather than as text.
                StrSQLcastka = " WHERE Castka>=@CastkaOd  " & _
                                             "AND Castka <=@CastkaDo "

                strSQL = "SELECT * from (" & strSQL & ") DTBLCASTKA " & StrSQLcastka
            End If


            ' FILTR KONTAKTu
            If iIDKontakt <> -1 Then
                ' The same wrapping technique is used for the contact filter. When both filters
                ' are active, this layer wraps the amount-filtered query.
                StrSQLkontakt = " WHERE ID_Kontakt=@IDKontakt   "
                strSQL = "SELECT * from (" & strSQL & ") DTBLKONTAKT " & StrSQLkontakt
            End If


            ' Appended after all wrapping so it sorts the outermost select, newest IDs first; the
            ' wrapped SELECT * keeps the ID column available.
            strSQL += "  ORDER BY ID Desc"

            da = New System.Data.SqlClient.SqlDataAdapter(strSQL, NETCore.Database.Connection)
            ' Parameters are added under exactly the conditions that inserted their placeholders
            ' above; the two checks must stay in step, or the query would reference undeclared
            ' variables.
            If AxFindBar1.FilterValue = True Then
                da.SelectCommand.Parameters.AddWithValue("@CastkaOd", AxFindBar1.FilterValueFrom)
                da.SelectCommand.Parameters.AddWithValue("@CastkaDo", AxFindBar1.FilterValueTo)
            End If
            If iIDKontakt <> -1 Then
                da.SelectCommand.Parameters.AddWithValue("@IDKontakt", iIDKontakt)
            End If
            ds = New DataSet
            dv = New DataView


            ' The DataSet is new, so Tables(0) is the "Tbl" table just filled. The four date
            ' columns are made read-only so they cannot be edited in the grid.
            da.Fill(ds, "Tbl")
            ds.Tables(0).Columns("Datum").ReadOnly = True
            ds.Tables(0).Columns("Datum_ZdanPlneni").ReadOnly = True
            ds.Tables(0).Columns("Datum_Splatnost").ReadOnly = True
            ds.Tables(0).Columns("Datum_Vytvoreni").ReadOnly = True
            dv.Table = ds.Tables(0)
            Grd.DataSource = dv.Table

            ' NETCore.Database.Close receives the adapter once the data is in memory; the grid
            ' keeps working on the filled table.
            NETCore.Database.Close(da)

            ' A reload can change or clear the selection, so the tool states are recomputed here.
            Set_Tlacitka()


        Catch ex As Exception
            ' On the Events interface the error is logged as an event. Otherwise it is shown to the
            ' user.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try


        System.Windows.Forms.Application.DoEvents()
        Me.Cursor = System.Windows.Forms.Cursors.Default
        NETCore.UserInterface.MainForm.GetNew.SetCursor(System.Windows.Forms.Cursors.Default)
        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Sets the grid's look whenever a data source is bound. Clicking selects whole rows, rows can
    ''' be filtered, and headers may wrap to two lines.
    ''' </summary>
    Private Sub Grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd.InitializeLayout
        Try
            e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            e.Layout.Bands(0).Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.None
            e.Layout.Bands(0).ColHeaderLines = 2

            ' Hidden by position, not name: in the query's column order, positions 0–6 are ID,
            ' ID_Kontakt, ID_Sklad, ID_Stredisko, ID_TypDokladu, ID_DruhDokladu and Je_Storno.
            ' Reordering the SELECT list changes which columns these lines hide.
            Grd.DisplayLayout.Bands(0).Columns(0).Hidden = True
            Grd.DisplayLayout.Bands(0).Columns(1).Hidden = True
            Grd.DisplayLayout.Bands(0).Columns(2).Hidden = True
            Grd.DisplayLayout.Bands(0).Columns(3).Hidden = True
            Grd.DisplayLayout.Bands(0).Columns(4).Hidden = True
            Grd.DisplayLayout.Bands(0).Columns(5).Hidden = True
            Grd.DisplayLayout.Bands(0).Columns(6).Hidden = True

            ' Captions come from the translator by key. Every Columns.Item lookup below throws if
            ' the query stops producing that column name, and the Catch then reports the error and
            ' skips the rest of the layout.
            e.Layout.Bands(0).Columns.Item("Datum").Header.Caption = Translator.LocalizedStringByKey("<LS:2271#>")
            e.Layout.Bands(0).Columns.Item("Datum_Vytvoreni").Header.Caption = Translator.LocalizedStringByKey("<LS:2272#>")
            e.Layout.Bands(0).Columns.Item("Datum_ZdanPlneni").Header.Caption = Translator.LocalizedStringByKey("<LS:2273#>")
            e.Layout.Bands(0).Columns.Item("Datum_Splatnost").Header.Caption = Translator.LocalizedStringByKey("<LS:2274#>")
            e.Layout.Bands(0).Columns.Item("Cislo_Dokladu").Header.Caption = Translator.LocalizedStringByKey("<LS:2275#>")
            e.Layout.Bands(0).Columns.Item("TypDokladu").Header.Caption = Translator.LocalizedStringByKey("<LS:2276#>")
            e.Layout.Bands(0).Columns.Item("DruhDokladu").Header.Caption = Translator.LocalizedStringByKey("<LS:2277#>")
            e.Layout.Bands(0).Columns.Item("Castka").Header.Caption = Translator.LocalizedStringByKey("<LS:2278#>")
            e.Layout.Bands(0).Columns.Item("Uhrazeno").Header.Caption = Translator.LocalizedStringByKey("<LS:2279#>")
            e.Layout.Bands(0).Columns.Item("Zbyva").Header.Caption = Translator.LocalizedStringByKey("<LS:2280#>")
            e.Layout.Bands(0).Columns.Item("Mena").Header.Caption = Translator.LocalizedStringByKey("<LS:2281#>")
            e.Layout.Bands(0).Columns.Item("Castka_Cizi").Header.Caption = Translator.LocalizedStringByKey("<LS:2282#>")
            e.Layout.Bands(0).Columns.Item("Uhrazeno_Cizi").Header.Caption = Translator.LocalizedStringByKey("<LS:2283#>")
            e.Layout.Bands(0).Columns.Item("Zbyva_Cizi").Header.Caption = Translator.LocalizedStringByKey("<LS:2284#>")
            e.Layout.Bands(0).Columns.Item("Mena_Cizi").Header.Caption = Translator.LocalizedStringByKey("<LS:2285#>")
            e.Layout.Bands(0).Columns.Item("FormaUhrady").Header.Caption = Translator.LocalizedStringByKey("<LS:2286#>")
            e.Layout.Bands(0).Columns.Item("NazevFirmy").Header.Caption = Translator.LocalizedStringByKey("<LS:2287#>")
            e.Layout.Bands(0).Columns.Item("JeUhrazeno").Header.Caption = Translator.LocalizedStringByKey("<LS:2288#>")
            e.Layout.Bands(0).Columns.Item("Zapocet").Header.Caption = Translator.LocalizedStringByKey("<LS:2289#>")
            e.Layout.Bands(0).Columns.Item("Factoring").Header.Caption = Translator.LocalizedStringByKey("<LS:2290#>")
            e.Layout.Bands(0).Columns.Item("BalikPohledavek").Header.Caption = Translator.LocalizedStringByKey("<LS:2291#>")

            ' Domestic amounts show two decimals and foreign-currency amounts three; the format
            ' strings group digits with spaces, so 1234567.5 shows as 1 234 567.50.
            e.Layout.Bands(0).Columns.Item("Datum").Format = "dd.MM.yyyy"
            e.Layout.Bands(0).Columns.Item("Datum_Vytvoreni").Format = "dd.MM.yyyy"
            e.Layout.Bands(0).Columns.Item("Datum_ZdanPlneni").Format = "dd.MM.yyyy"
            e.Layout.Bands(0).Columns.Item("Datum_Splatnost").Format = "dd.MM.yyyy"
            e.Layout.Bands(0).Columns.Item("Cislo_Dokladu").Format = ""
            e.Layout.Bands(0).Columns.Item("TypDokladu").Format = ""
            e.Layout.Bands(0).Columns.Item("DruhDokladu").Format = ""
            e.Layout.Bands(0).Columns.Item("Castka").Format = "# ### ##0.00"
            e.Layout.Bands(0).Columns.Item("Uhrazeno").Format = "# ### ##0.00"
            e.Layout.Bands(0).Columns.Item("Zbyva").Format = "# ### ##0.00"
            e.Layout.Bands(0).Columns.Item("Mena").Format = ""
            e.Layout.Bands(0).Columns.Item("Castka_Cizi").Format = "# ### ##0.000"
            e.Layout.Bands(0).Columns.Item("Uhrazeno_Cizi").Format = "# ### ##0.000"
            e.Layout.Bands(0).Columns.Item("Zbyva_Cizi").Format = "# ### ##0.000"
            e.Layout.Bands(0).Columns.Item("Mena_Cizi").Format = ""
            e.Layout.Bands(0).Columns.Item("FormaUhrady").Format = ""
            e.Layout.Bands(0).Columns.Item("NazevFirmy").Format = ""
            e.Layout.Bands(0).Columns.Item("JeUhrazeno").Format = ""

            e.Layout.Bands(0).Columns.Item("Datum").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
            e.Layout.Bands(0).Columns.Item("Datum_Vytvoreni").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
            e.Layout.Bands(0).Columns.Item("Datum_ZdanPlneni").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
            e.Layout.Bands(0).Columns.Item("Datum_Splatnost").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
            e.Layout.Bands(0).Columns.Item("Cislo_Dokladu").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
            e.Layout.Bands(0).Columns.Item("TypDokladu").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
            e.Layout.Bands(0).Columns.Item("DruhDokladu").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
            e.Layout.Bands(0).Columns.Item("Castka").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            e.Layout.Bands(0).Columns.Item("Uhrazeno").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            e.Layout.Bands(0).Columns.Item("Zbyva").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            e.Layout.Bands(0).Columns.Item("Mena").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
            e.Layout.Bands(0).Columns.Item("Castka_Cizi").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            e.Layout.Bands(0).Columns.Item("Uhrazeno_Cizi").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            e.Layout.Bands(0).Columns.Item("Zbyva_Cizi").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            e.Layout.Bands(0).Columns.Item("Mena_Cizi").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
            e.Layout.Bands(0).Columns.Item("FormaUhrady").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
            e.Layout.Bands(0).Columns.Item("NazevFirmy").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
            e.Layout.Bands(0).Columns.Item("JeUhrazeno").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
            e.Layout.Bands(0).Columns.Item("Zapocet").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
            e.Layout.Bands(0).Columns.Item("Factoring").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
            e.Layout.Bands(0).Columns.Item("BalikPohledavek").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center


            ' Sets the left-to-right display order, independent of the query's column order.
            e.Layout.Bands(0).Columns.Item("Cislo_Dokladu").Header.VisiblePosition = 1
            e.Layout.Bands(0).Columns.Item("NazevFirmy").Header.VisiblePosition = 2
            e.Layout.Bands(0).Columns.Item("Datum").Header.VisiblePosition = 3
            e.Layout.Bands(0).Columns.Item("Datum_Vytvoreni").Header.VisiblePosition = 4
            e.Layout.Bands(0).Columns.Item("Datum_ZdanPlneni").Header.VisiblePosition = 5
            e.Layout.Bands(0).Columns.Item("Datum_Splatnost").Header.VisiblePosition = 6
            e.Layout.Bands(0).Columns.Item("TypDokladu").Header.VisiblePosition = 7
            e.Layout.Bands(0).Columns.Item("DruhDokladu").Header.VisiblePosition = 8
            e.Layout.Bands(0).Columns.Item("FormaUhrady").Header.VisiblePosition = 9
            e.Layout.Bands(0).Columns.Item("Castka").Header.VisiblePosition = 10
            e.Layout.Bands(0).Columns.Item("Uhrazeno").Header.VisiblePosition = 11
            e.Layout.Bands(0).Columns.Item("Zbyva").Header.VisiblePosition = 12
            e.Layout.Bands(0).Columns.Item("Mena").Header.VisiblePosition = 13
            e.Layout.Bands(0).Columns.Item("Castka_Cizi").Header.VisiblePosition = 14
            e.Layout.Bands(0).Columns.Item("Uhrazeno_Cizi").Header.VisiblePosition = 15
            e.Layout.Bands(0).Columns.Item("Zbyva_Cizi").Header.VisiblePosition = 16
            e.Layout.Bands(0).Columns.Item("Mena_Cizi").Header.VisiblePosition = 17
            e.Layout.Bands(0).Columns.Item("JeUhrazeno").Header.VisiblePosition = 18
            e.Layout.Bands(0).Columns.Item("Zapocet").Header.VisiblePosition = 19
            e.Layout.Bands(0).Columns.Item("Factoring").Header.VisiblePosition = 20
            e.Layout.Bands(0).Columns.Item("BalikPohledavek").Header.VisiblePosition = 21


            ' Domestic amount columns and foreign amount columns get different background colours
            ' so the two currencies are easy to tell apart.
            e.Layout.Bands(0).Columns.Item("Castka").CellAppearance.BackColor = Color.PeachPuff
            e.Layout.Bands(0).Columns.Item("Uhrazeno").CellAppearance.BackColor = Color.PeachPuff
            e.Layout.Bands(0).Columns.Item("Zbyva").CellAppearance.BackColor = Color.PeachPuff
            e.Layout.Bands(0).Columns.Item("Mena").CellAppearance.BackColor = Color.SandyBrown
            e.Layout.Bands(0).Columns.Item("Castka_Cizi").CellAppearance.BackColor = Color.Gainsboro
            e.Layout.Bands(0).Columns.Item("Uhrazeno_Cizi").CellAppearance.BackColor = Color.Gainsboro
            e.Layout.Bands(0).Columns.Item("Zbyva_Cizi").CellAppearance.BackColor = Color.Gainsboro
            e.Layout.Bands(0).Columns.Item("Mena_Cizi").CellAppearance.BackColor = Color.LightGray


            e.Layout.Bands(0).Columns.Item("Mena").Width = 45
            e.Layout.Bands(0).Columns.Item("Mena_Cizi").Width = 45

            ' Cleared first so that a repeated layout initialisation does not stack duplicate
            ' summaries. It also keeps the three added below at indices 0, 1 and 2, which the
            ' alignment and format lines address by position.
            Grd.DisplayLayout.Bands(0).Summaries.Clear()
            Grd.DisplayLayout.Bands(0).Summaries.Add("Fakturovaná částka", Infragistics.Win.UltraWinGrid.SummaryType.Sum, Grd.DisplayLayout.Bands(0).Columns.Item("Castka"), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
            Grd.DisplayLayout.Bands(0).Summaries.Add("Uhrazená částka", Infragistics.Win.UltraWinGrid.SummaryType.Sum, Grd.DisplayLayout.Bands(0).Columns.Item("Uhrazeno"), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
            Grd.DisplayLayout.Bands(0).Summaries.Add("Zbývá uhradit", Infragistics.Win.UltraWinGrid.SummaryType.Sum, Grd.DisplayLayout.Bands(0).Columns.Item("Zbyva"), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
            Grd.DisplayLayout.Bands(0).Summaries(0).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            Grd.DisplayLayout.Bands(0).Summaries(1).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            Grd.DisplayLayout.Bands(0).Summaries(2).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            Grd.DisplayLayout.Bands(0).Summaries(0).DisplayFormat = "{0:# ### ##0.00}"
            Grd.DisplayLayout.Bands(0).Summaries(1).DisplayFormat = "{0:# ### ##0.00}"
            Grd.DisplayLayout.Bands(0).Summaries(2).DisplayFormat = "{0:# ### ##0.00}"
            Grd.DisplayLayout.Bands(0).Override.BorderStyleSummaryFooter = Infragistics.Win.UIElementBorderStyle.Solid
            Grd.DisplayLayout.Bands(0).Override.BorderStyleSummaryValue = Infragistics.Win.UIElementBorderStyle.Inset
            Grd.DisplayLayout.Bands(0).Override.BorderStyleSummaryFooterCaption = Infragistics.Win.UIElementBorderStyle.Solid

            ' Called after every default above is set, with a fixed key under which the find bar
            ' handles this grid's layout.
            AxFindBar1.LoadVzhled(Grd, "OBECNY_SEZNAM_DOKLADU_65456456456_489789_1231")

        Catch
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, True)
        End Try
    End Sub


    ''' <summary>
    ''' Marks cancelled documents in red italic strikeout. Concatenating "" turns a null Je_Storno
    ''' into an empty string, and Val("") is 0, so rows with no storno value are left unmarked; only
    ''' a value of 1 triggers the style. The empty Catch leaves a row unstyled instead of raising an
    ''' error.
    ''' </summary>
    Private Sub Grd_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles Grd.InitializeRow
        Try
            If Val(e.Row.Cells.Item("Je_Storno").Value & "") = 1 Then
                e.Row.CellAppearance.FontData.Strikeout = Infragistics.Win.DefaultableBoolean.True
                e.Row.CellAppearance.FontData.Italic = Infragistics.Win.DefaultableBoolean.True
                e.Row.CellAppearance.ForeColor = Color.Crimson
            End If

        Catch
        End Try


    End Sub

    Private Sub Doklady_Vydane_Seznam_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The date range runs from 1 January of the server's current year to the current
        ' server time, matching the constructor.
        AxFindBar1.FilterDateFrom = DateSerial(ServerDateTime.DefaultInstance.GetServerDateTime.Year, 1, 1)
        AxFindBar1.FilterDateTo = ServerDateTime.DefaultInstance.GetServerDateTime
        ' Nothing is selected yet at load, so this starts with Edit, Delete and Uhrady disabled.
        Set_Tlacitka()
    End Sub


    ''' <summary>
    ''' Enables Edit, Delete and Uhrady only while at least one row is selected; each of them reads
    ''' Grd.Selected.Rows(0) and would fail on an empty selection.
    ''' </summary>
    Private Sub Set_Tlacitka()
        'Tlačítka

        If Grd.Selected.Rows.Count > 0 Then
            UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = True
            UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = True
            UltraToolbarsManager1.Tools("Uhrady").SharedProps.Enabled = True
        Else
            UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = False
            UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = False
            UltraToolbarsManager1.Tools("Uhrady").SharedProps.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Keyboard navigation can change the selection, so the tool states are refreshed.
    ''' </summary>
    Private Sub Grd_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grd.KeyDown
        Set_Tlacitka()
    End Sub

    ''' <summary>
    ''' Mouse clicks can change the selection, so the tool states are refreshed.
    ''' </summary>
    Private Sub Grd_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grd.MouseUp
        Set_Tlacitka()
    End Sub

    ''' <summary>
    ''' Dispatches toolbar clicks by tool key; keys not listed do nothing. Errors from any branch,
    ''' including those Delete lets through, are reported by RaiseErr.
    ''' </summary>
    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Try
            Select Case e.Tool.Key
                Case "Edit"
                    Edit()
                Case "Delete"
                    Delete()
                Case "Uhrady"
                    ' Opens the payments view for the ID of the first selected row.
                    Uhrady.Uhrada.UHRADY_Show(CInt(Grd.Selected.Rows(0).Cells("ID").Value))
                Case "Export"
                    NETCore.Exporting.DataExporter.ExportGrid(Grd, "", ExportVyber.Vse)
                Case "Aktualizovat"
                    Nacist()
            End Select

        Catch
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, True)
        End Try

    End Sub


    ''' <summary>
    ''' Every search from the find bar runs a full reload with the current filter settings.
    ''' </summary>
    Private Sub AxFindBar1_Find(ByVal e As Core.AXFindBar.FindEventRaiseBy) Handles AxFindBar1.Find
        Nacist()
    End Sub

    ''' <summary>
    ''' Opens the document only when the double-click lands on a row or on an element inside one.
    ''' The last UI element under the pointer is checked, and if no RowUIElement is found among its
    ''' ancestors (for example a header), the method returns without opening anything.
    ''' </summary>
    Private Sub Grd_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd.DoubleClick
        Dim grid As Infragistics.Win.UltraWinGrid.UltraGrid = DirectCast(sender, Infragistics.Win.UltraWinGrid.UltraGrid)

        Dim e1 As Infragistics.Win.UIElement = grid.DisplayLayout.UIElement.LastElementEntered
        Dim rowElement As Infragistics.Win.UltraWinGrid.RowUIElement
        If TypeOf e1 Is Infragistics.Win.UltraWinGrid.RowUIElement Then
            rowElement = CType(e1, Infragistics.Win.UltraWinGrid.RowUIElement)
        Else
            rowElement = DirectCast(e1.GetAncestor(GetType(Infragistics.Win.UltraWinGrid.RowUIElement)), Infragistics.Win.UltraWinGrid.RowUIElement)
            If rowElement Is Nothing Then Return
        End If

        Try
            Edit()
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Opens the first selected row's document by its ID; Val and then CInt turn the cell value
    ''' into an integer.
    ''' </summary>
    Private Sub Edit()
        Try
            NETCore.Doklady.UniversalController.Open(CInt(Val(Grd.Selected.Rows(0).Cells("ID").Value)))
        Catch
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, True)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the first selected row's document by its ID. There is no local error handling, so
    ''' exceptions reach the ToolClick handler, which reports them.
    ''' </summary>
    Private Sub Delete()
        NETCore.Doklady.Vydane.Doklad.Delete(CInt(Val(Grd.Selected.Rows(0).Cells("ID").Value)))
    End Sub

#End Region

End Class
