' Shows documents in an Infragistics grid and lets the user open, add, lock and unlock them from a
' toolbar. Callers set the view properties and then call Nacist. Nacist_Doklady then builds one
' SQL query from those properties, the user's středisko rights and the search caption's criteria,
' fills a DataSet and binds its table to Grd. After binding, the grid's InitializeLayout and
' InitializeRow handlers format the columns, add totals and mark locked rows. Selection events
' keep the toolbar buttons in step and raise SelectionChange with the chosen document ID. A
' property change has no effect until the next Nacist, which runs on a caption search, the
' Aktualizovat button or after locking and unlocking.
Imports Core.NETCore
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win

Public Class Seznam_Doklady
    ''' <summary>
    ''' Filtr zobrazení dokladů dle filtru všeho, dodací nebo interní adresy
    ''' </summary>
    ''' <remarks>1=Firma / 2=Zaměstnanec / -1=vše</remarks>
    Public Enum FiltrKontaktu
        Firma = 1
        Zamestnanec = 2
        vsechno_ = -1
    End Enum

    ''' <summary>
    ''' Registers the columns the search caption offers: four text columns and five date columns.
    ''' Only Datum is added without the trailing False argument. Set_Tlacitka runs last so the
    ''' selection-dependent buttons start out disabled while the grid holds no rows.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' Each second argument matches a column alias produced by the query in Nacist_Doklady,
        ' such as Cislo_Dokladu or Nazev_Firmy. Renaming an alias there needs the same change
        ' here.
        IxlezaCaption1.AddSearchColumn("Číslo dokladu", "Cislo_Dokladu")
        IxlezaCaption1.AddSearchColumn("Odběratel/dodavatel", "Nazev_Firmy")
        IxlezaCaption1.AddSearchColumn("Variabilní symbol", "VariabilniSymbol")
        IxlezaCaption1.AddSearchColumn("Interní číslo", "Cislo_Interni")
        IxlezaCaption1.AddDateColumn("Datum vystavení", "Datum")
        IxlezaCaption1.AddDateColumn("Datum zdaň. plnění", "Datum_ZdanPlneni", False)
        IxlezaCaption1.AddDateColumn("Datum splatnosti", "Datum_Splatnost", False)
        IxlezaCaption1.AddDateColumn("Datum zavedení", "Datum_Vytvoreni", False)
        IxlezaCaption1.AddDateColumn("Datum přijetí dobropisu", "Datum_Prijeti", False)
        ' The column names are separated by semicolons and handed to the caption's GridLayout.
        ' Grd_InitializeLayout also hides columns, partly by name and partly by position.
        IxlezaCaption1.GridLayout.HiddenColumns = "ID_Kontakt;ID_Sklad;ID_Stredisko;ID_TypDokladu;ID_DruhDokladu;VariabilniSymbol;Format;JeZauctovano;JePodepsano"
        Set_Tlacitka()
    End Sub

#Region "Vlastnosti"


    ''' <summary>
    ''' Uložení ID aktuálního kontaktu
    ''' </summary>
    Private iIDKontakt As Integer = -1
    ''' <summary>
    ''' Holds the contact whose documents are listed. Nacist_Doklady adds the ID_Kontakt filter only
    ''' for values above zero, so the default -1 and also 0 list documents of every contact.
    ''' </summary>
    Public Property IDKontakt() As Integer
        Get
            Return iIDKontakt
        End Get
        Set(ByVal value As Integer)
            iIDKontakt = value
        End Set
    End Property

    ''' <summary>
    ''' Starts at vsechno_, the enum member with value -1.
    ''' </summary>
    Private iFiltrKontaktu As FiltrKontaktu = FiltrKontaktu.vsechno_
    Public Property TypFiltruKontaktu() As FiltrKontaktu
        Get
            Return iFiltrKontaktu
        End Get
        Set(ByVal value As FiltrKontaktu)
            iFiltrKontaktu = value
        End Set
    End Property

    ''' <summary>
    ''' When set to False, Nacist_Doklady drops rows whose ID_TypDokladu is 1. All five Boolean view
    ''' flags default to True, so a fresh control applies none of their exclusions.
    ''' </summary>
    Private iViewPrijateDoklady As Boolean = True
    ''' <summary>
    ''' Příznak zobrazení přijatých dokladů v seznamu
    ''' </summary>
    Public Property VeiwPrijateDoklady() As Boolean
        Get
            Return Me.iViewPrijateDoklady
        End Get
        Set(value As Boolean)
            Me.iViewPrijateDoklady = value
        End Set
    End Property

    ''' <summary>
    ''' When set to False, rows whose ID_TypDokladu is 2 are dropped in Nacist_Doklady.
    ''' </summary>
    Private iViewVydaneDoklady As Boolean = True
    ''' <summary>
    ''' Příznak zobrazení vydaných dokladů v seznamu
    ''' </summary>
    Public Property ViewVydaneDoklady() As Boolean
        Get
            Return Me.iViewVydaneDoklady
        End Get
        Set(value As Boolean)
            Me.iViewVydaneDoklady = value
        End Set
    End Property

    ''' <summary>
    ''' When set to False, rows whose ID_DruhDokladu equals the fixed value 15551 are dropped in
    ''' Nacist_Doklady.
    ''' </summary>
    Private iViewZapocty As Boolean = True
    ''' <summary>
    ''' Příznak zobrazení zápočtů v seznamu
    ''' </summary>
    Public Property ViewZapocty() As Boolean
        Get
            Return Me.iViewZapocty
        End Get
        Set(value As Boolean)
            Me.iViewZapocty = value
        End Set
    End Property

    ''' <summary>
    ''' When set to False, rows whose ID_DruhDokladu equals the fixed value 15559 are dropped in
    ''' Nacist_Doklady.
    ''' </summary>
    Private iViewFactoring As Boolean = True
    ''' <summary>
    ''' Příznak zobrazení faktoringů v seznamu
    ''' </summary>
    Public Property ViewFactoring() As Boolean
        Get
            Return Me.iViewFactoring
        End Get
        Set(value As Boolean)
            Me.iViewFactoring = value
        End Set
    End Property

    ''' <summary>
    ''' When set to False, rows whose ID_DruhDokladu equals the fixed value 19901 are dropped in
    ''' Nacist_Doklady.
    ''' </summary>
    Private iViewInterniDoklady As Boolean = True
    ''' <summary>
    ''' Příznak zobrazení interních dokladů v seznamu
    ''' </summary>
    Public Property ViewInterniDoklady() As Boolean
        Get
            Return Me.iViewInterniDoklady
        End Get
        Set(value As Boolean)
            Me.iViewInterniDoklady = value
        End Set
    End Property

    ''' <summary>
    ''' Nacist_Doklady handles four values of ZobrazeniDodacichListu, each adding one condition on
    ''' ID_DruhDokladu 15 and, for the two Nesparovane values, on VyuctovaniDL. The default _NA,
    ''' like any other unhandled value, adds no condition.
    ''' </summary>
    Private iViewPrijateDodaciListy As GrmGetDoklady.ZobrazeniDodacichListu = GrmGetDoklady.ZobrazeniDodacichListu._NA
    ''' <summary>
    ''' Způsob zobrazení - přijaté dodací listy do přijatých faktur
    ''' </summary>
    Public Property ViewPrijateDodaciListy() As GrmGetDoklady.ZobrazeniDodacichListu
        Get
            Return Me.iViewPrijateDodaciListy
        End Get
        Set(value As GrmGetDoklady.ZobrazeniDodacichListu)
            Me.iViewPrijateDodaciListy = value
        End Set
    End Property

    ''' <summary>
    ''' With _NA no payment-state layer is added. Any other value is converted with CInt, and only
    ''' rows whose computed IDStavUhrady equals that number are kept.
    ''' </summary>
    Private iViewStavUhrady As Doklady.Enums.StavUhrady = Doklady.Enums.StavUhrady._NA
    ''' <summary>
    ''' Filtrování vypsaných dat podle stavu úhrady dokladu
    ''' </summary>
    Public Property ViewStavUhrady() As Doklady.Enums.StavUhrady
        Get
            Return Me.iViewStavUhrady
        End Get
        Set(value As Doklady.Enums.StavUhrady)
            Me.iViewStavUhrady = value
        End Set
    End Property


#End Region

#Region "Nacist"
    ''' <summary>
    ''' Public entry point for loading and reloading the list. After the query is bound, every row
    ''' is refreshed with FireInitializeRow so Grd_InitializeRow applies the lock icon and colour to
    ''' the fresh rows.
    ''' </summary>
    Public Sub Nacist()
        Nacist_Doklady()
        Grd.Rows.Refresh(RefreshRow.FireInitializeRow)
    End Sub
#End Region

#Region "Nacist_Doklady"
    ''' <summary>
    ''' Builds the whole SELECT as one string, runs it through a SqlDataAdapter and binds the
    ''' resulting table to Grd. If an exception is thrown before the binding line, the grid keeps
    ''' its previous data source, because the Catch only reports the error.
    ''' </summary>
    Private Sub Nacist_Doklady()

        ' The DoEvents calls around the cursor change let pending window messages run. That way
        ' the wait cursor is shown on this control and on the main form before the blocking query
        ' starts.
        Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        UserInterface.MainForm.GetNew.SetCursor(Cursors.WaitCursor)
        Application.DoEvents()

        ' swhere holds the growing query. Each later filter wraps the current text as a derived
        ' table DTBL and adds its own WHERE. This lets conditions use computed aliases such as
        ' IDStavUhrady and VyuctovaniDL, which a WHERE on the base query could not reference, and
        ' no filter has to know whether a WHERE already exists.
        Dim swhere As String

        ' IDStavUhrady below compares Castka with the summed payments, reading NULL as 0. For
        ' ID_TypDokladu 1 it gives 1 when Castka is larger, 2 when the payments are larger and 0
        ' when they are equal, whether or not ID_DruhDokladu is 8. Type 2 compares absolute
        ' values: Castka 1000 with payments 400 gives 2, or 1 when the kind is 8. Any other type,
        ' including NULL, gives -1. The equality is exact, so 1000.00 against 999.999 is not 0,
        ' unlike the 0.01 tolerance of JeUhrazeno.
        Try
            ' Payments are pre-summed per ID_Doklad, so each document joins at most one payment
            ' row. For example, Castka 1000 with payments of 300 and 200 gives Uhrazeno 500 and
            ' Zbyva 500, and the same is done for the _Cizi amounts. Nazev_Firmy is the contact's
            ' company name when ID_Zamestnanec is NULL or below 1, and the employee's Uzivatel
            ' otherwise. Zapocet, Factoring and VyuctovaniDL only flag whether a matching row
            ' exists in their joined table. The last piece adds a WHERE on the current středisko
            ' unless the user may see all of them.
            swhere = "" & _
                    "SELECT      DOKLADY.ID, " & _
                    "           DOKLADY.ID_Kontakt, " & _
                    "           DOKLADY.ID_Sklad, " & _
                    "           DOKLADY.ID_Stredisko, " & _
                    "           DOKLADY.ID_TypDokladu, " & _
                    "           DOKLADY.ID_DruhDokladu, " & _
                    "           DOKLADY.ID_FormaUhrady, " & _
                    "            DOKLADY.UCT_Zamek as Uzamceno, " & _
                    "            DOKLADY.VariabilniSymbol, " & _
                    "           '' as Ikona, " & _
                    "           DOKLADY.Cislo_Dokladu, " & _
                    "           DOKLADY.Cislo_Interni, " & _
                    "            DOKLADY.UCT_Mesic, " & _
                    "           DOKLADY.UCT_Rok, " & _
                    "           CASE WHEN isnull(DOKLADY.ID_Zamestnanec,-1) <1 THEN std_Kontakty.Nazev_Firmy ELSE Zamestnanci.Uzivatel END as Nazev_Firmy , " & _
                    "           DOKLADY.Datum_Vytvoreni, " & _
                    "           DOKLADY.Datum, " & _
                    "           DOKLADY.Datum_ZdanPlneni, " & _
                    "           DOKLADY.Datum_Splatnost, " & _
                    "           DOKLADY.Datum_Prijeti, " & _
                    "                              DOKLADY.Castka , " & _
                    "                  isnull(DOKLADY_Uhrady.Castka,0.0) as Uhrazeno, " & _
                    "                   isnull(DOKLADY.Castka,0.0) - isnull(DOKLADY_Uhrady.Castka,0.0) as Zbyva , " & _
                    "                 Mena_Nase.Val_2 as Mena     , " & _
                    "             DOKLADY.Castka_Cizi , " & _
                    "                   isnull(DOKLADY_Uhrady.Castka_Cizi,0.0) as Uhrazeno_Cizi , " & _
                    "                   isnull(DOKLADY.Castka_Cizi,0) - isnull(DOKLADY_Uhrady.Castka_Cizi,0) as Zbyva_Cizi , " & _
                    "                 Mena_Cizi.Val_2 as Mena_Cizi , " & _
                    "            " & _
                    "            DOKLADY_CIS_Druhy.Nazev as DruhDokladu, " & _
                    "            DOKLADY_CIS_Druhy.Nazev as DruhDokladu_Zkratka, " & _
                    "           DOKLADY_CIS_Typy.Nazev as TypDokladu , " & _
                    "           DOKLADY_CIS_FormyUhrady.FormaUhrady , " & _
                    "           DOKLADY.Poznamka, " & _
                    "           a_Ciselnik_1.Val_1 AS Stat, " & _
                    "           a_Ciselnik_CIS_SkupinyStatu.Nazev AS Lokace, " & _
                    "                      CASE WHEN abs(isnull(DOKLADY.Castka,0) - isnull(DOKLADY_Uhrady.Castka,0))<0.01 THEN 'ANO' ELSE 'NE' END as JeUhrazeno, " & _
                    "      		    CASE WHEN isnull(DOKLADY_Zapocty.ID,-1) = -1 THEN 'NE' ELSE 'ANO' END as Zapocet, " & _
                    "                                                    	  " & _
                    "      		    CASE WHEN isnull(DOKLADY_Factoring.ID,-1) = -1 THEN 'NE' ELSE 'ANO' END as Factoring, " & _
                    "                                                            " & _
                    "      		        CASE " & _
                    "      		        WHEN DOKLADY.ID_TypDokladu=1 AND DOKLADY.ID_DruhDokladu<>8 then " & _
                    "      			        CASE " & _
                    "      			        WHEN (isnull(DOKLADY.Castka,0))>(isnull(DOKLADY_Uhrady.Castka,0)) THEN " & _
                    "      				        " & 1 & " " & _
                    "      			        WHEN (isnull(DOKLADY.Castka,0))<(isnull(DOKLADY_Uhrady.Castka,0)) THEN " & _
                    "      				        " & 2 & " " & _
                    "      			        WHEN (isnull(DOKLADY.Castka,0))=(isnull(DOKLADY_Uhrady.Castka,0)) THEN " & _
                    "      				        " & 0 & " " & _
                    "      			        END " & _
                    "      		        WHEN DOKLADY.ID_TypDokladu=1 AND DOKLADY.ID_DruhDokladu=8 then " & _
                    "      			        CASE " & _
                    "      			        WHEN (isnull(DOKLADY.Castka,0))<(isnull(DOKLADY_Uhrady.Castka,0)) THEN " & _
                    "      				        " & 2 & " " & _
                    "      			        WHEN (isnull(DOKLADY.Castka,0))>(isnull(DOKLADY_Uhrady.Castka,0)) THEN " & _
                    "      				        " & 1 & " " & _
                    "      			        WHEN (isnull(DOKLADY.Castka,0))=(isnull(DOKLADY_Uhrady.Castka,0)) THEN " & _
                    "      				        " & 0 & " " & _
                    "      			        END " & _
                    "      		        WHEN DOKLADY.ID_TypDokladu=2 AND DOKLADY.ID_DruhDokladu<>8 then " & _
                    "      			        CASE " & _
                    "      			        WHEN abs(isnull(DOKLADY.Castka,0))>abs(isnull(DOKLADY_Uhrady.Castka,0)) THEN " & _
                    "      				        " & 2 & " " & _
                    "      			        WHEN abs(isnull(DOKLADY.Castka,0))<abs(isnull(DOKLADY_Uhrady.Castka,0)) THEN " & _
                    "      				        " & 1 & " " & _
                    "      			        WHEN abs(isnull(DOKLADY.Castka,0))=abs(isnull(DOKLADY_Uhrady.Castka,0)) THEN " & _
                    "      				        " & 0 & " " & _
                    "      			        END " & _
                    "      		        WHEN DOKLADY.ID_TypDokladu=2 AND DOKLADY.ID_DruhDokladu=8 then " & _
                    "      			        CASE " & _
                    "      			        WHEN abs(isnull(DOKLADY.Castka,0))>abs(isnull(DOKLADY_Uhrady.Castka,0)) THEN " & _
                    "      				        " & 1 & " " & _
                    "      			        WHEN abs(isnull(DOKLADY.Castka,0))<abs(isnull(DOKLADY_Uhrady.Castka,0)) THEN " & _
                    "      				        " & 2 & " " & _
                    "      			        WHEN abs(isnull(DOKLADY.Castka,0))=abs(isnull(DOKLADY_Uhrady.Castka,0)) THEN " & _
                    "      				        " & 0 & " " & _
                    "      			        END " & _
                    "      		        ELSE " & _
                    "      			            " & -1 & " " & _
                    "      		        END as IDStavUhrady, " & _
                    "                    CASE WHEN isnull(DOKLADY_VAZBY_DodaciListy.ID,0) > 0  THEN 1 ELSE 0 END as VyuctovaniDL " & _
                    "FROM      DOKLADY with (nolock) " & _
                    "           LEFT OUTER JOIN " & _
                    "           std_Kontakty " & _
                    "           ON DOKLADY.ID_Kontakt = std_Kontakty.ID " & _
                    "           LEFT OUTER JOIN " & _
                    "           a_Ciselnik_Staty_Skupiny  with (nolock) " & _
                    "           ON a_Ciselnik_Staty_Skupiny.ID_Stat = std_Kontakty.ID_Stat " & _
                    "           LEFT OUTER JOIN " & _
                    "           a_Ciselnik_CIS_SkupinyStatu  with (nolock) " & _
                    "           ON a_Ciselnik_CIS_SkupinyStatu.ID = a_Ciselnik_Staty_Skupiny.ID_Skupina  " & _
                    "           LEFT OUTER JOIN " & _
                    "           DOKLADY_CIS_Druhy  with (nolock) " & _
                    "           ON DOKLADY.ID_DruhDokladu = DOKLADY_CIS_Druhy.ID " & _
                    "           LEFT OUTER JOIN " & _
                    "           DOKLADY_CIS_Typy  with (nolock) " & _
                    "           ON DOKLADY.ID_TypDokladu = DOKLADY_CIS_Typy.ID " & _
                    "           LEFT OUTER JOIN " & _
                    "           a_Ciselnik a_Ciselnik_1 " & _
                    "           ON a_Ciselnik_1.ID = std_Kontakty.ID_Stat " & _
                    "           LEFT OUTER JOIN " & _
                    "           DOKLADY_CIS_FormyUhrady  with (nolock) " & _
                    "           ON DOKLADY.ID_FormaUhrady=DOKLADY_CIS_FormyUhrady.ID " & _
                    "           LEFT OUTER JOIN " & _
                    "           std_Uzivatele Zamestnanci " & _
                    "           ON DOKLADY.ID_Zamestnanec=Zamestnanci.ID " & _
                    "                   " & _
                    "           LEFT OUTER JOIN " & _
                    "           a_Ciselnik Mena_Nase ON DOKLADY.ID_Mena = Mena_Nase.ID " & _
                    "           LEFT OUTER JOIN " & _
                    "           a_Ciselnik Mena_Cizi ON DOKLADY.ID_Mena_Cizi = Mena_Cizi.ID " & _
                    "           LEFT OUTER JOIN " & _
                    " 			(SELECT ID_Doklad, SUM(Castka) as Castka, SUM(Castka_Cizi) as Castka_Cizi FROM DOKLADY_Uhrady  with (nolock) Group by ID_Doklad) DOKLADY_Uhrady " & _
                    " 			ON DOKLADY_Uhrady.ID_Doklad=DOKLADY.ID  " & _
                    "                   " & _
                    "		LEFT OUTER JOIN                                                     " & _
                    "		DOKLADY_Zapocty  with (nolock) ON DOKLADY_Zapocty.ID_Doklad=DOKLADY.ID                                                     " & _
                    "		LEFT OUTER JOIN                                                     " & _
                    "		DOKLADY_Factoring  with (nolock) ON DOKLADY_Factoring.ID_Doklad=DOKLADY.ID                                                     " & _
                    "           LEFT OUTER JOIN " & _
                    "           DOKLADY_VAZBY_DodaciListy ON  DOKLADY.ID=DOKLADY_VAZBY_DodaciListy.ID_DodaciList " & _
                    "                   " & _
                    IIf(Uzivatele.Uzivatel.ZobrazitVsechnaStrediska = True, "", " WHERE DOKLADY.ID_Stredisko=" & CurrentConnection.mdCurrent.IDStredisko)

            'Zobrazit všechny doklady
            'Zobrazit pouze doklady dle výběru středisek

            If Me.iViewPrijateDoklady = False Then swhere = "SELECT * FROM (" & swhere & ") DTBL WHERE ID_TypDokladu != " & 1
            ' Each flag set to False adds another wrapping layer, and because every layer only
            ' narrows the one inside it, the filters combine as AND. The tests use !=, so a row
            ' with a NULL ID_TypDokladu or ID_DruhDokladu is also removed by such a filter, since
            ' NULL != n is not true in SQL.
            If Me.iViewVydaneDoklady = False Then swhere = "SELECT * FROM (" & swhere & ") DTBL WHERE ID_TypDokladu != " & 2
            If Me.iViewFactoring = False Then swhere = "SELECT * FROM (" & swhere & ") DTBL WHERE ID_DruhDokladu != " & 15559
            If Me.iViewZapocty = False Then swhere = "SELECT * FROM (" & swhere & ") DTBL WHERE ID_DruhDokladu != " & 15551
            If Me.iViewInterniDoklady = False Then swhere = "SELECT * FROM (" & swhere & ") DTBL WHERE ID_DruhDokladu != " & 19901
            ' Rows whose IDStavUhrady is -1 can match here only if the chosen enum value itself
            ' converts to -1.
            If Me.iViewStavUhrady <> Doklady.Enums.StavUhrady._NA Then swhere = "SELECT * FROM (" & swhere & ") DTBL WHERE IDStavUhrady = " & CInt(iViewStavUhrady)
            If Me.iIDKontakt > 0 Then swhere = "SELECT * FROM (" & swhere & ") DTBL WHERE ID_Kontakt=" & iIDKontakt

            'Určení zobrazení dodacích listů
            Select Case Me.iViewPrijateDodaciListy
                ' All four modes key on ID_DruhDokladu 15. They hide those rows, hide them only
                ' when VyuctovaniDL is 0, show only them, or show only those with VyuctovaniDL 0.
                ' VyuctovaniDL is 1 when the document's ID appears as ID_DodaciList in
                ' DOKLADY_VAZBY_DodaciListy.
                Case GrmGetDoklady.ZobrazeniDodacichListu.NezobrazovatDodaciListy
                    swhere = "SELECT * FROM (" & swhere & ") DTBL WHERE ID_DruhDokladu != " & 15

                Case GrmGetDoklady.ZobrazeniDodacichListu.NezobrazovatDodaciListyNesparovane
                    ' NOT (A AND B) keeps every row of another kind and the kind-15 rows that have
                    ' a link. A kind-15 row with VyuctovaniDL 1 stays, and one with VyuctovaniDL 0
                    ' goes.
                    swhere = "SELECT * FROM (" & swhere & ") DTBL WHERE NOT (ID_DruhDokladu=" & 15 & " AND VyuctovaniDL=0) "

                Case GrmGetDoklady.ZobrazeniDodacichListu.ZobrazitJenDodaciListy
                    swhere = "SELECT * FROM (" & swhere & ") DTBL WHERE ID_DruhDokladu=" & 15

                Case GrmGetDoklady.ZobrazeniDodacichListu.ZobrazitJenDodaciListyNesparovane
                    swhere = "SELECT * FROM (" & swhere & ") DTBL WHERE ID_DruhDokladu=" & 15 & " AND VyuctovaniDL=0 "
            End Select

            ' The caption's date and text criteria are applied after all property filters and
            ' before the ordering wrap. Each call takes the full query text and returns the text
            ' to use next.
            swhere = IxlezaCaption1.SQL_GetDateQry(swhere)
            swhere = IxlezaCaption1.SQL_GetTextQry(swhere)


            ' ORDER BY goes on the outermost query because SQL Server does not accept ORDER BY in
            ' a derived table without TOP. Documents come out with the highest ID first.
            swhere = "SELECT * from (" & swhere & ") DTBLORDER ORDER BY ID Desc "

            ' Fill opens and closes the connection itself when the connection is closed. The table
            ' is named Tbl but is reached by index 0 below.
            Dim adp As New SqlClient.SqlDataAdapter(swhere, Database.Connection)
            Dim dst As New DataSet
            Dim dvw As New DataView

            ' The filled table has one column per alias in SELECT order, since every wrapping
            ' layer uses SELECT *. Grd_InitializeLayout relies on that order when it hides columns
            ' by position.
            adp.Fill(dst, "Tbl")
            ' Marking the five date columns read-only on the DataTable makes the table refuse any
            ' change to their values, including edits made through the bound grid.
            dst.Tables(0).Columns("Datum").ReadOnly = True
            dst.Tables(0).Columns("Datum_ZdanPlneni").ReadOnly = True
            dst.Tables(0).Columns("Datum_Splatnost").ReadOnly = True
            dst.Tables(0).Columns("Datum_Vytvoreni").ReadOnly = True
            dst.Tables(0).Columns("Datum_Prijeti").ReadOnly = True
            dvw.Table = dst.Tables(0)
            ' The DataTable itself is bound, not dvw, so the grid uses the table's default view.
            ' Sorting or a RowFilter set on dvw would not reach the grid.
            Grd.DataSource = dvw.Table
            Database.Close(adp)

            ' The buttons are synced again with whatever selection the grid holds after the new
            ' rows are bound.
            Set_Tlacitka()

        Catch ex As Exception

            ' Errors are reported, not rethrown, so the cursor restore below always runs. In
            ' the Events interface the error goes to the event log instead of a message box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If

        End Try

        Application.DoEvents()
        Me.Cursor = Cursors.Default
        UserInterface.MainForm.GetNew.SetCursor(Cursors.Default)
        Application.DoEvents()

    End Sub
#End Region

#Region "Zprava o vyberu"
    ''' <summary>
    ''' Zprava se vyvola při vyvolání označení záznamu
    ''' </summary>
    ''' <param name="ID">Id Dokladu</param>
    Public Event SelectionChange(ByVal ID As Integer)
    ''' <summary>
    ''' A document ID is sent only when exactly one row is selected. No selection and a multi-row
    ''' selection both send -1, so a listener cannot tell those two cases apart.
    ''' </summary>
    Private Sub Grd_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles Grd.AfterSelectChange
        If Me.Grd.Selected.Rows.Count = 0 Then
            RaiseEvent SelectionChange(-1)
        ElseIf Me.Grd.Selected.Rows.Count = 1 Then
            ' The value comes from the hidden ID column, which is DOKLADY.ID of that row.
            RaiseEvent SelectionChange(CInt(Me.Grd.Selected.Rows.Item(0).Cells("ID").Value))
        ElseIf Me.Grd.Selected.Rows.Count > 1 Then
            RaiseEvent SelectionChange(-1)
        End If

    End Sub
#End Region

#Region "Grd_InitializeLayout"
    ''' <summary>
    ''' Runs when the grid builds its layout for a data source, before rows are shown. It sets fixed
    ''' defaults for visibility, captions, formats, alignment, order and totals, then loads a stored
    ''' layout and registers the aLocked appearance. An exception stops the remaining steps and is
    ''' reported the same way as in Nacist_Doklady.
    ''' </summary>
    Private Sub Grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd.InitializeLayout

        Try

            ' A click on a cell selects the whole row. Grd_AfterSelectChange, Set_Tlacitka and the
            ' toolbar handlers all work from Selected.Rows.
            e.Layout.Override.CellClickAction = CellClickAction.RowSelect
            e.Layout.Override.RowSizing = RowSizing.Free
            e.Layout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
            ' Two header lines leave room for long translated captions to wrap.
            e.Layout.Bands(0).ColHeaderLines = 2
            e.Layout.AutoFitStyle = AutoFitStyle.None

            'Skrytí sloupečků
            Grd.DisplayLayout.Bands(0).Columns(0).Hidden = True
            ' Columns 0 to 8 are hidden by position, which relies on the SELECT order: ID,
            ' ID_Kontakt, ID_Sklad, ID_Stredisko, ID_TypDokladu, ID_DruhDokladu, ID_FormaUhrady,
            ' Uzamceno, VariabilniSymbol. Inserting a column before Ikona in the query would shift
            ' which columns are hidden.
            Grd.DisplayLayout.Bands(0).Columns(1).Hidden = True
            Grd.DisplayLayout.Bands(0).Columns(2).Hidden = True
            Grd.DisplayLayout.Bands(0).Columns(3).Hidden = True
            Grd.DisplayLayout.Bands(0).Columns(4).Hidden = True
            Grd.DisplayLayout.Bands(0).Columns(5).Hidden = True
            Grd.DisplayLayout.Bands(0).Columns(6).Hidden = True
            Grd.DisplayLayout.Bands(0).Columns(7).Hidden = True
            Grd.DisplayLayout.Bands(0).Columns(8).Hidden = True
            Grd.DisplayLayout.Bands(0).Columns("Poznamka").Hidden = True
            ' IDStavUhrady stays hidden. In this code it is read only by the payment-state filter
            ' in the query.
            Grd.DisplayLayout.Bands(0).Columns("IDStavUhrady").Hidden = True
            Grd.DisplayLayout.Bands(0).Columns("Cislo_Dokladu").Hidden = False
            Grd.DisplayLayout.Bands(0).Columns("Cislo_Interni").Hidden = False


            Grd.DisplayLayout.Bands(0).Columns("Nazev_Firmy").Hidden = False
            Grd.DisplayLayout.Bands(0).Columns("Datum_Vytvoreni").Hidden = False
            Grd.DisplayLayout.Bands(0).Columns("Datum").Hidden = False
            Grd.DisplayLayout.Bands(0).Columns("Datum_ZdanPlneni").Hidden = True
            Grd.DisplayLayout.Bands(0).Columns("Datum_Splatnost").Hidden = False
            ' DruhDokladu and DruhDokladu_Zkratka carry the same Nazev value. Only the second is
            ' shown, narrowed to 50 and centred below.
            Grd.DisplayLayout.Bands(0).Columns("DruhDokladu").Hidden = True
            Grd.DisplayLayout.Bands(0).Columns("DruhDokladu_Zkratka").Hidden = False


            'Popisky sloupečků
            Grd.DisplayLayout.Bands(0).Columns("Ikona").Header.Caption = ""
            ' Captions are looked up through Translator by key, so their text is kept outside this
            ' code. Ikona gets an empty caption because it only shows the lock image.
            Grd.DisplayLayout.Bands(0).Columns("TypDokladu").Header.Caption = Translator.LocalizedStringByKey("<LS:2220#>")
            Grd.DisplayLayout.Bands(0).Columns("DruhDokladu").Header.Caption = Translator.LocalizedStringByKey("<LS:2221#>")
            Grd.DisplayLayout.Bands(0).Columns("DruhDokladu_Zkratka").Header.Caption = Translator.LocalizedStringByKey("<LS:2222#>")
            Grd.DisplayLayout.Bands(0).Columns("Cislo_Dokladu").Header.Caption = Translator.LocalizedStringByKey("<LS:2223#>")
            Grd.DisplayLayout.Bands(0).Columns("Cislo_Interni").Header.Caption = Translator.LocalizedStringByKey("<LS:2224#>")
            Grd.DisplayLayout.Bands(0).Columns("Nazev_Firmy").Header.Caption = Translator.LocalizedStringByKey("<LS:2225#>")
            Grd.DisplayLayout.Bands(0).Columns("UCT_Mesic").Header.Caption = Translator.LocalizedStringByKey("<LS:2226#>")
            Grd.DisplayLayout.Bands(0).Columns("UCT_Rok").Header.Caption = Translator.LocalizedStringByKey("<LS:2227#>")
            Grd.DisplayLayout.Bands(0).Columns("Datum_Vytvoreni").Header.Caption = Translator.LocalizedStringByKey("<LS:2228#>")
            Grd.DisplayLayout.Bands(0).Columns("Datum").Header.Caption = Translator.LocalizedStringByKey("<LS:2229#>")
            Grd.DisplayLayout.Bands(0).Columns("Datum_ZdanPlneni").Header.Caption = Translator.LocalizedStringByKey("<LS:2230#>")
            Grd.DisplayLayout.Bands(0).Columns("Datum_Splatnost").Header.Caption = Translator.LocalizedStringByKey("<LS:2231#>")
            Grd.DisplayLayout.Bands(0).Columns("Datum_Prijeti").Header.Caption = Translator.LocalizedStringByKey("<LS:2232#>")
            Grd.DisplayLayout.Bands(0).Columns("Castka").Header.Caption = Translator.LocalizedStringByKey("<LS:2233#>")
            Grd.DisplayLayout.Bands(0).Columns("Uhrazeno").Header.Caption = Translator.LocalizedStringByKey("<LS:2234#>")
            Grd.DisplayLayout.Bands(0).Columns("Zbyva").Header.Caption = Translator.LocalizedStringByKey("<LS:2235#>")
            Grd.DisplayLayout.Bands(0).Columns("Mena").Header.Caption = Translator.LocalizedStringByKey("<LS:2236#>")
            Grd.DisplayLayout.Bands(0).Columns("Castka_Cizi").Header.Caption = Translator.LocalizedStringByKey("<LS:2237#>")
            Grd.DisplayLayout.Bands(0).Columns("Uhrazeno_Cizi").Header.Caption = Translator.LocalizedStringByKey("<LS:2238#>")
            Grd.DisplayLayout.Bands(0).Columns("Zbyva_Cizi").Header.Caption = Translator.LocalizedStringByKey("<LS:2239#>")
            Grd.DisplayLayout.Bands(0).Columns("Mena_Cizi").Header.Caption = Translator.LocalizedStringByKey("<LS:2240#>")
            Grd.DisplayLayout.Bands(0).Columns("FormaUhrady").Header.Caption = Translator.LocalizedStringByKey("<LS:2241#>")
            Grd.DisplayLayout.Bands(0).Columns("Stat").Header.Caption = Translator.LocalizedStringByKey("<LS:2242#>")
            Grd.DisplayLayout.Bands(0).Columns("Lokace").Header.Caption = Translator.LocalizedStringByKey("<LS:2243#>")
            Grd.DisplayLayout.Bands(0).Columns("Poznamka").Header.Caption = Translator.LocalizedStringByKey("<LS:2244#>")
            Grd.DisplayLayout.Bands(0).Columns("JeUhrazeno").Header.Caption = Translator.LocalizedStringByKey("<LS:2245#>")
            Grd.DisplayLayout.Bands(0).Columns("Zapocet").Header.Caption = Translator.LocalizedStringByKey("<LS:2246#>")
            Grd.DisplayLayout.Bands(0).Columns("Factoring").Header.Caption = Translator.LocalizedStringByKey("<LS:2247#>")

            'Formátování datumu a měn
            Grd.DisplayLayout.Bands(0).Columns("Datum_Vytvoreni").Format = "dd.MM.yyyy"
            Grd.DisplayLayout.Bands(0).Columns("Datum").Format = "dd.MM.yyyy"
            Grd.DisplayLayout.Bands(0).Columns("Datum_ZdanPlneni").Format = "dd.MM.yyyy"
            Grd.DisplayLayout.Bands(0).Columns("Datum_Splatnost").Format = "dd.MM.yyyy"
            Grd.DisplayLayout.Bands(0).Columns("Datum_Prijeti").Format = "dd.MM.yyyy"

            ' The three home-currency and three _Cizi amount columns share one format string. The
            ' summaries below use the same pattern inside {0:...}.
            Grd.DisplayLayout.Bands(0).Columns("Castka").Format = "# ### ##0.00"
            Grd.DisplayLayout.Bands(0).Columns("Uhrazeno").Format = "# ### ##0.00"
            Grd.DisplayLayout.Bands(0).Columns("Zbyva").Format = "# ### ##0.00"

            Grd.DisplayLayout.Bands(0).Columns("Castka_Cizi").Format = "# ### ##0.00"
            Grd.DisplayLayout.Bands(0).Columns("Uhrazeno_Cizi").Format = "# ### ##0.00"
            Grd.DisplayLayout.Bands(0).Columns("Zbyva_Cizi").Format = "# ### ##0.00"

            'Zarovnání názvů sloupců
            Grd.DisplayLayout.Bands(0).Columns("Ikona").CellAppearance.TextHAlign = HAlign.Center
            Grd.DisplayLayout.Bands(0).Columns("TypDokladu").CellAppearance.TextHAlign = HAlign.Left
            Grd.DisplayLayout.Bands(0).Columns("DruhDokladu").CellAppearance.TextHAlign = HAlign.Left
            Grd.DisplayLayout.Bands(0).Columns("DruhDokladu_Zkratka").CellAppearance.TextHAlign = HAlign.Center
            Grd.DisplayLayout.Bands(0).Columns("Cislo_Dokladu").CellAppearance.TextHAlign = HAlign.Left
            Grd.DisplayLayout.Bands(0).Columns("Cislo_Interni").CellAppearance.TextHAlign = HAlign.Left
            Grd.DisplayLayout.Bands(0).Columns("Nazev_Firmy").CellAppearance.TextHAlign = HAlign.Left
            Grd.DisplayLayout.Bands(0).Columns("UCT_Mesic").CellAppearance.TextHAlign = HAlign.Center
            Grd.DisplayLayout.Bands(0).Columns("UCT_Rok").CellAppearance.TextHAlign = HAlign.Center

            Grd.DisplayLayout.Bands(0).Columns("Datum_Vytvoreni").CellAppearance.TextHAlign = HAlign.Center
            Grd.DisplayLayout.Bands(0).Columns("Datum").CellAppearance.TextHAlign = HAlign.Center
            Grd.DisplayLayout.Bands(0).Columns("Datum_ZdanPlneni").CellAppearance.TextHAlign = HAlign.Center
            Grd.DisplayLayout.Bands(0).Columns("Datum_Splatnost").CellAppearance.TextHAlign = HAlign.Center
            Grd.DisplayLayout.Bands(0).Columns("Datum_Prijeti").CellAppearance.TextHAlign = HAlign.Center
            Grd.DisplayLayout.Bands(0).Columns("Castka").CellAppearance.TextHAlign = HAlign.Right
            Grd.DisplayLayout.Bands(0).Columns("Uhrazeno").CellAppearance.TextHAlign = HAlign.Right
            Grd.DisplayLayout.Bands(0).Columns("Zbyva").CellAppearance.TextHAlign = HAlign.Right
            Grd.DisplayLayout.Bands(0).Columns("Castka_Cizi").CellAppearance.TextHAlign = HAlign.Right
            Grd.DisplayLayout.Bands(0).Columns("Uhrazeno_Cizi").CellAppearance.TextHAlign = HAlign.Right
            Grd.DisplayLayout.Bands(0).Columns("Zbyva_Cizi").CellAppearance.TextHAlign = HAlign.Right
            Grd.DisplayLayout.Bands(0).Columns("Mena").CellAppearance.TextHAlign = HAlign.Left
            Grd.DisplayLayout.Bands(0).Columns("FormaUhrady").CellAppearance.TextHAlign = HAlign.Left
            Grd.DisplayLayout.Bands(0).Columns("Stat").CellAppearance.TextHAlign = HAlign.Left
            Grd.DisplayLayout.Bands(0).Columns("Lokace").CellAppearance.TextHAlign = HAlign.Left
            Grd.DisplayLayout.Bands(0).Columns("JeUhrazeno").CellAppearance.TextHAlign = HAlign.Center
            Grd.DisplayLayout.Bands(0).Columns("Zapocet").CellAppearance.TextHAlign = HAlign.Center
            Grd.DisplayLayout.Bands(0).Columns("Factoring").CellAppearance.TextHAlign = HAlign.Center

            'Pořadí sloupečků
            Grd.DisplayLayout.Bands(0).Columns("Ikona").Header.VisiblePosition = 1
            ' Positions 1 and 3 to 29 are set here, and position 2 is not assigned. A new visible
            ' column needs its own entry, or the grid places it by default.
            Grd.DisplayLayout.Bands(0).Columns("TypDokladu").Header.VisiblePosition = 3
            Grd.DisplayLayout.Bands(0).Columns("DruhDokladu").Header.VisiblePosition = 4
            Grd.DisplayLayout.Bands(0).Columns("DruhDokladu_Zkratka").Header.VisiblePosition = 5
            Grd.DisplayLayout.Bands(0).Columns("Cislo_Dokladu").Header.VisiblePosition = 6
            Grd.DisplayLayout.Bands(0).Columns("Cislo_Interni").Header.VisiblePosition = 7
            Grd.DisplayLayout.Bands(0).Columns("Nazev_Firmy").Header.VisiblePosition = 8
            Grd.DisplayLayout.Bands(0).Columns("UCT_Mesic").Header.VisiblePosition = 9
            Grd.DisplayLayout.Bands(0).Columns("UCT_Rok").Header.VisiblePosition = 10
            Grd.DisplayLayout.Bands(0).Columns("Datum_Vytvoreni").Header.VisiblePosition = 11
            Grd.DisplayLayout.Bands(0).Columns("Datum").Header.VisiblePosition = 12
            Grd.DisplayLayout.Bands(0).Columns("Datum_ZdanPlneni").Header.VisiblePosition = 13
            Grd.DisplayLayout.Bands(0).Columns("Datum_Splatnost").Header.VisiblePosition = 14
            Grd.DisplayLayout.Bands(0).Columns("Datum_Prijeti").Header.VisiblePosition = 15
            Grd.DisplayLayout.Bands(0).Columns("Castka").Header.VisiblePosition = 16
            Grd.DisplayLayout.Bands(0).Columns("Uhrazeno").Header.VisiblePosition = 17
            Grd.DisplayLayout.Bands(0).Columns("Zbyva").Header.VisiblePosition = 18
            Grd.DisplayLayout.Bands(0).Columns("Mena").Header.VisiblePosition = 19
            Grd.DisplayLayout.Bands(0).Columns("Castka_Cizi").Header.VisiblePosition = 20
            Grd.DisplayLayout.Bands(0).Columns("Uhrazeno_Cizi").Header.VisiblePosition = 21
            Grd.DisplayLayout.Bands(0).Columns("Zbyva_Cizi").Header.VisiblePosition = 22
            Grd.DisplayLayout.Bands(0).Columns("Mena_Cizi").Header.VisiblePosition = 23
            Grd.DisplayLayout.Bands(0).Columns("FormaUhrady").Header.VisiblePosition = 24
            Grd.DisplayLayout.Bands(0).Columns("Stat").Header.VisiblePosition = 25
            Grd.DisplayLayout.Bands(0).Columns("Lokace").Header.VisiblePosition = 26

            Grd.DisplayLayout.Bands(0).Columns("JeUhrazeno").Header.VisiblePosition = 27
            Grd.DisplayLayout.Bands(0).Columns("Zapocet").Header.VisiblePosition = 28
            Grd.DisplayLayout.Bands(0).Columns("Factoring").Header.VisiblePosition = 29

            ' Ikona is kept narrow because it only holds the centred image from the aLocked
            ' appearance.
            Grd.DisplayLayout.Bands(0).Columns("Ikona").Width = 30
            Grd.DisplayLayout.Bands(0).Columns("DruhDokladu_Zkratka").Width = 50

            'Formátování vybraných sloupců
            Grd.DisplayLayout.Bands(0).Columns("Cislo_Dokladu").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.[True]
            Grd.DisplayLayout.Bands(0).Columns("Cislo_Interni").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.[True]

            Grd.DisplayLayout.Bands(0).Columns("Cislo_Dokladu").CellAppearance.FontData.Name = "Arial"
            Grd.DisplayLayout.Bands(0).Columns("Cislo_Interni").CellAppearance.FontData.Name = "Arial"

            'Využití funkce Summary
            Grd.DisplayLayout.Bands(0).Summaries.Clear()
            ' Summaries are cleared first because this handler runs again when a new data source
            ' is bound, and the six keys "1" to "6" would otherwise be added a second time. The
            ' Appearance and DisplayFormat lines address them by index 0 to 5, which follows the
            ' order of Add.
            Grd.DisplayLayout.Bands(0).Summaries.Add("1", SummaryType.Sum, Grd.DisplayLayout.Bands(0).Columns("Castka"), SummaryPosition.UseSummaryPositionColumn)
            Grd.DisplayLayout.Bands(0).Summaries.Add("2", SummaryType.Sum, Grd.DisplayLayout.Bands(0).Columns("Uhrazeno"), SummaryPosition.UseSummaryPositionColumn)
            Grd.DisplayLayout.Bands(0).Summaries.Add("3", SummaryType.Sum, Grd.DisplayLayout.Bands(0).Columns("Zbyva"), SummaryPosition.UseSummaryPositionColumn)
            Grd.DisplayLayout.Bands(0).Summaries.Add("4", SummaryType.Sum, Grd.DisplayLayout.Bands(0).Columns("Castka_Cizi"), SummaryPosition.UseSummaryPositionColumn)
            Grd.DisplayLayout.Bands(0).Summaries.Add("5", SummaryType.Sum, Grd.DisplayLayout.Bands(0).Columns("Uhrazeno_Cizi"), SummaryPosition.UseSummaryPositionColumn)
            Grd.DisplayLayout.Bands(0).Summaries.Add("6", SummaryType.Sum, Grd.DisplayLayout.Bands(0).Columns("Zbyva_Cizi"), SummaryPosition.UseSummaryPositionColumn)

            ' Totals are right-aligned to line up with the right-aligned amount cells above them.
            Grd.DisplayLayout.Bands(0).Summaries(0).Appearance.TextHAlign = HAlign.Right
            Grd.DisplayLayout.Bands(0).Summaries(1).Appearance.TextHAlign = HAlign.Right
            Grd.DisplayLayout.Bands(0).Summaries(2).Appearance.TextHAlign = HAlign.Right
            Grd.DisplayLayout.Bands(0).Summaries(3).Appearance.TextHAlign = HAlign.Right
            Grd.DisplayLayout.Bands(0).Summaries(4).Appearance.TextHAlign = HAlign.Right
            Grd.DisplayLayout.Bands(0).Summaries(5).Appearance.TextHAlign = HAlign.Right

            Grd.DisplayLayout.Bands(0).Summaries(0).DisplayFormat = "{0:# ### ##0.00}"
            Grd.DisplayLayout.Bands(0).Summaries(1).DisplayFormat = "{0:# ### ##0.00}"
            Grd.DisplayLayout.Bands(0).Summaries(2).DisplayFormat = "{0:# ### ##0.00}"
            Grd.DisplayLayout.Bands(0).Summaries(3).DisplayFormat = "{0:# ### ##0.00}"
            Grd.DisplayLayout.Bands(0).Summaries(4).DisplayFormat = "{0:# ### ##0.00}"
            Grd.DisplayLayout.Bands(0).Summaries(5).DisplayFormat = "{0:# ### ##0.00}"

            e.Layout.Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.False

            ' Poznamka is hidden as a column but appears as a one-line preview under each row, in
            ' steel blue on white.
            e.Layout.Bands(0).AutoPreviewField = "Poznamka"
            e.Layout.Bands(0).AutoPreviewEnabled = True
            e.Layout.Bands(0).AutoPreviewMaxLines = 1

            e.Layout.Bands(0).Override.RowPreviewAppearance.ForeColor = System.Drawing.Color.SteelBlue
            e.Layout.Bands(0).Override.RowPreviewAppearance.BackColor = System.Drawing.Color.White


            'přidáno 18.10.09 (filtrování)
            e.Layout.Bands(0).Override.AllowRowFiltering = DefaultableBoolean.True

            ' The stored layout is loaded after all the defaults above, so whatever it sets is
            ' applied last. Changing the key string would look up a different stored layout.
            IxlezaCaption1.GridLayout.LoadVzhled(Grd, "OBECNY_SEZNAM_DOKLADU-SDGFDSDSFFG5464-465456-SDFGS")
            ' The Exists check stops the appearance from being added twice when the layout is
            ' built again. Grd_InitializeRow fetches it by the name aLocked, so both names must
            ' stay the same.
            If e.Layout.Appearances.Exists("aLocked") = False Then
                Dim apr As New Infragistics.Win.Appearance("aLocked")
                apr.Image = My.Resources.Ucto_Lock
                apr.ImageHAlign = Infragistics.Win.HAlign.Center
                apr.BackColor = Color.LightCyan
                e.Layout.Appearances.Add(apr)
            End If
        Catch ex As Exception

            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If

        End Try

    End Sub
#End Region

    ''' <summary>
    ''' Marks locked documents. Uzamceno is joined with "" and read with Val, so a NULL becomes ""
    ''' and then 0. Any exception is swallowed and the row keeps its default look. Nacist refires
    ''' this handler for every row after each load.
    ''' </summary>
    Private Sub Grd_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles Grd.InitializeRow
        Try
            'Potřeba zamknout?
            Dim iUzamceno As Double = Val(e.Row.Cells("Uzamceno").Value & "")
            ' Only a value of exactly 1 sets the lock image in Ikona and a light cyan background
            ' on the row. Values such as 0, 2 or 0.5 leave the row unmarked.
            If iUzamceno = 1 Then
                e.Row.Cells("Ikona").Appearance = Grd.DisplayLayout.Appearances("aLocked")
                e.Row.Appearance.BackColor = Color.LightCyan
            End If
        Catch
        End Try
    End Sub

#Region "Set_Tlacitka"

    ''' <summary>
    ''' Enables Edit, Delete, mn_Uhrady, ViewLikvidace and LockDoklady while at least one row is
    ''' selected, and disables them otherwise. It is called from the constructor, after each load
    ''' and on every OnSelectionChange.
    ''' </summary>
    Private Sub Set_Tlacitka()

        If Me.Grd.Selected.Rows.Count > 0 Then
            UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = True
            UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = True
            UltraToolbarsManager1.Tools("mn_Uhrady").SharedProps.Enabled = True
            UltraToolbarsManager1.Tools("ViewLikvidace").SharedProps.Enabled = True
            UltraToolbarsManager1.Tools("LockDoklady").SharedProps.Enabled = True
        Else
            UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = False
            UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = False
            UltraToolbarsManager1.Tools("mn_Uhrady").SharedProps.Enabled = False
            UltraToolbarsManager1.Tools("ViewLikvidace").SharedProps.Enabled = False
            UltraToolbarsManager1.Tools("LockDoklady").SharedProps.Enabled = False
        End If

    End Sub
#End Region

#Region "Ctrl Toolbars"

    ''' <summary>
    ''' Dispatches toolbar clicks by tool key. The Catch is empty, so any failure ends the click
    ''' without a message. One example is Edit reached with no row selected, where Rows(0) does not
    ''' exist.
    ''' </summary>
    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick

        Try

            Select Case e.Tool.Key

                Case Is = "Edit"
                    ' Edit, mn_Uhrady and ViewLikvidace act on the first selected row only, even
                    ' when several rows are selected.
                    Dim iID As Integer = Val(Grd.Selected.Rows(0).Cells("ID").Value & "")
                    NETCore.Doklady.UniversalController.Open(iID)
                Case Is = "Export"
                    ' Export returns without exporting when OveritOpravneni(171) returns False.
                    If Uzivatele.Opravneni.OveritOpravneni(171) = False Then Exit Sub
                    NETCore.Exporting.DataExporter.ExportGrid(Grd, "", Enums.ExportVyber.Vse)

                Case Is = "AddPrijaty"
                    ' Each Add button calls Add on the GetNew instance of one document class. The
                    ' list is not reloaded here, so a new document appears after the next Nacist.
                    NETCore.Doklady.Prijate.Doklad.GetNew.Add()
                Case Is = "AddVydany"
                    NETCore.Doklady.Vydane.Doklad.GetNew.Add()
                Case Is = "AddInterni"
                    NETCore.Doklady.Ostatni.InterniDoklad.GetNew.Add()
                Case Is = "AddSmlouva"
                    NETCore.Doklady.Ostatni.Smlouva.GetNew.Add()
                Case Is = "AddZapocet"
                    NETCore.Doklady.Ostatni.Zapocet.GetNew.Add()
                Case Is = "AddFactoring"
                    NETCore.Doklady.Ostatni.Factoring.GetNew.Add()

                Case Is = "Delete"

                    MsgBox(Translator.LocalizedStringByKey("<LS:2248#>"), MsgBoxStyle.Information)
                    Exit Sub

                Case Is = "Aktualizovat"
                    ' Reloads using the current view properties and the caption's search criteria.
                    Nacist()


                Case Is = "mn_Uhrady"
                    Dim iID As Integer = CInt(Grd.Selected.Rows(0).Cells("ID").Value & "")
                    Uhrady.Uhrada.UHRADY_Show(iID)

                Case Is = "ViewLikvidace"
                    Dim iID As Integer = CInt(Grd.Selected.Rows(0).Cells("ID").Value)
                    Ucto.UI.ViewLikvidace(iID, Ucto.Enums.TypVazbyDeniku.VazbaNa_Doklad, True)


                Case Is = "LockDoklady"
                    ' Locking walks every selected row with one call per document ID, then reloads
                    ' once so InitializeRow repaints the lock state. If one call throws, the
                    ' remaining rows are skipped and no reload happens.
                    For x As Integer = 0 To Grd.Selected.Rows.Count - 1
                        Dim idokl As Integer = CInt(Grd.Selected.Rows(x).Cells("ID").Value)
                        Ucto.Zamek.DefaultInstance.UzamknoutDoklad(idokl)
                    Next
                    Nacist()
                Case Is = "UnLockDoklady"
                    ' Unlocking follows the same pattern as locking, calling OdemknoutDoklad for
                    ' each selected row and reloading once afterwards.
                    For x As Integer = 0 To Grd.Selected.Rows.Count - 1
                        Dim idokl As Integer = CInt(Grd.Selected.Rows(x).Cells("ID").Value)
                        Ucto.Zamek.DefaultInstance.OdemknoutDoklad(idokl)
                    Next
                    Nacist()

            End Select

        Catch
        End Try

    End Sub

#End Region

#Region "Grd_DoubleClick"

    ''' <summary>
    ''' Opens the selected document when the double-click landed on a row or on an element inside
    ''' one. Clicks on column headers or empty grid space have no RowUIElement ancestor and are
    ''' ignored.
    ''' </summary>
    Private Sub Grd_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd.DoubleClick

        Dim theGrid As UltraGrid
        theGrid = CType(sender, UltraGrid)

        ' Check cell
        Dim elem As UIElement = theGrid.DisplayLayout.UIElement.LastElementEntered

        Dim rowElem As RowUIElement
        'Determine if the element is a rowElement, if not, then
        'check to see if element is a member of an existing rowElement
        If Not TypeOf elem Is RowUIElement Then
            ' LastElementEntered is the element under the mouse, and GetAncestor walks up to its
            ' enclosing row element, if there is one.
            rowElem = CType(elem.GetAncestor(GetType(RowUIElement)), RowUIElement)
            If rowElem Is Nothing Then
                Exit Sub
            End If
        End If

        Try
            ' The opened document is the first selected row, which with the RowSelect click action
            ' is normally the row just clicked. Any failure while opening is swallowed.
            Dim iID As Integer = Val(Grd.Selected.Rows(0).Cells("ID").Value & "")
            NETCore.Doklady.UniversalController.Open(iID)
        Catch
        End Try
    End Sub

#End Region

#Region "Grd_OnSelectionChange"
    ''' <summary>
    ''' OnSelectionChange is an event raised by Grd, separate from AfterSelectChange. Here it only
    ''' keeps the toolbar buttons in step with the selection.
    ''' </summary>
    Private Sub Grd_OnSelectionChange() Handles Grd.OnSelectionChange

        Set_Tlacitka()

    End Sub
#End Region

#Region "Grd_OnSearch"

    ''' <summary>
    ''' A new search from the caption reloads the whole list, so Nacist_Doklady builds the caption's
    ''' date and text criteria into a fresh query.
    ''' </summary>
    Private Sub IxlezaCaption1_OnSearch() Handles IxlezaCaption1.OnSearch
        Nacist()
    End Sub

#End Region


End Class
