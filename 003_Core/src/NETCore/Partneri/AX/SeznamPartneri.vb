' Lists business partners in a two-level grid, with head records on top and their branch records
' nested beneath them. Nacist builds a SQL query for head contacts and lets the search caption
' rework its text. It drops archived rows, reuses the same query as a subquery to fetch the
' branches, and links the two tables with a DataRelation so the grid shows them as bands 0 and 1.
' Grd_InitializeLayout styles both bands once data is bound, and Set_Tlacitka enables toolbar
' tools according to the band of the first selected row. Toolbar clicks, grid edit requests and
' searches lead to Add, Edit, Delete and Nacist.
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinExplorerBar
Namespace NETCore.Partneri.AX
Public Class SeznamPartneri

    Private Loaded As Boolean = False

    ''' <summary>
    ''' Gates Grd_OnEdit: while False, an edit request from the grid opens nothing. It defaults to
    ''' True.
    ''' </summary>
    Private iAcceptDoubleClick As Boolean = True
    ''' <summary>
    ''' Row selection mode applied to the grid layout in Grd_InitializeLayout.
    ''' </summary>
    Private iSelectTypeRow As Infragistics.Win.UltraWinGrid.SelectType = Infragistics.Win.UltraWinGrid.SelectType.Default

    ''' <summary>
    ''' Registers the searchable columns and the grid's approval settings. Each second argument is a
    ''' column alias produced by the query in Nacist, so renaming an alias there means changing it
    ''' here too.
    ''' </summary>
    Public Sub New()
        ' Toto volání je vyžadováno Návrhářem.
        InitializeComponent()

        ' Each AddSearchColumn pairs a display label with a result alias, for example "IČO" with
        ' ICO_Text, which is SYSTEM_Kontakty.ICO renamed in Nacist.
        With IxlezaCaption1
            .GridLayout.HiddenColumns = "Nazev_Firmy"
            .AddSearchColumn("Název firmy", "Nazev_Firmy")
            .AddSearchColumn("Zkratka", "Zaradit_Jako")
            .AddSearchColumn("Adresa-ulice", "Adresa_Ulice")
            .AddSearchColumn("Adresa-město", "Adresa_Mesto")
            .AddSearchColumn("Adresa-okres", "Adresa_Okres")
            .AddSearchColumn("IČO", "ICO_Text")
            .AddSearchColumn("DIČ", "DIC_Text")
            .AddSearchColumn("Poznámka", "Poznamka_1")
            .AddSearchColumn("Zkratka dodavatele", "Zkratka_Dodavatele")
            .AddSearchColumn("Bankovní účet", "Ucet")
        End With

        ' Both approval column names exist in Nacist's head-record query. ID_Provereni is returned
        ' there even though it is hidden by index in the layout.
        With Grd
            .ApprovingVisibleFields.Add("Nazev_Firmy")
            .ApprovingFieldIndicator = "Nazev_Firmy"
            .ApprovingFieldDocument = "ID_Provereni"
            .ApprovingAutoCheck = True
        End With


    End Sub

    ''' <summary>
    ''' Read only inside Grd_InitializeLayout, which runs when a data source is bound. A value set
    ''' after Nacist has loaded data takes effect only on the next layout initialization.
    ''' </summary>
    Public Property GridSelectTypeRow() As Infragistics.Win.UltraWinGrid.SelectType
        Get
            Return iSelectTypeRow
        End Get
        Set(ByVal newValue As Infragistics.Win.UltraWinGrid.SelectType)
            iSelectTypeRow = newValue
        End Set
    End Property
    ''' <summary>
    ''' Consulted by Grd_OnEdit before it calls Edit.
    ''' </summary>
    Public Property AcceptDoubleClick() As Boolean
        Get
            Return Me.iAcceptDoubleClick
        End Get
        Set(ByVal Value As Boolean)
            iAcceptDoubleClick = Value

        End Set
    End Property
    ''' <summary>
    ''' Vraci ID označených (vybraných) partnerů z gridu
    ''' </summary>
    Public ReadOnly Property GetSeznam() As Integer()
        Get
            ' An array sized Count - 1 has Count elements, so selecting 3 rows gives indexes 0 to
            ' 2. With no selection the bound is -1, which yields an empty array rather than an
            ' error.
            Dim PoleID(Grd.Selected.Rows.Count - 1) As Integer
            Dim i As Integer = 0
            For i = 0 To Grd.Selected.Rows.Count - 1
                ' Every selected row must have an "ID" cell. Rows in both bands do, so branch IDs
                ' are returned alongside partner IDs when both kinds are selected.
                PoleID(i) = CInt(Grd.Selected.Rows(i).Cells("ID").Value)
            Next
            Return PoleID
        End Get
    End Property
    ''' <summary>
    ''' Nacte partnery + provozovny
    ''' </summary>
    Public Sub Nacist()
        ' The wait cursor is set on this control and on the main form. Both are reset after the
        ' Try block, so they return to normal even when loading fails, because the Catch swallows
        ' the error.
        Application.DoEvents()

        Me.Cursor = Cursors.WaitCursor
        UserInterface.MainForm.GetNew.SetCursor(Cursors.WaitCursor)

        Application.DoEvents()
        Try

            Dim SP_Txt As String = ""

            ' Selects head contacts only (Je_Provozovna null or 0, ID above 0). Every lookup is a
            ' LEFT JOIN, so a contact with no matching code-list, user or branch row still
            ' appears, with NULLs in those columns. The first seven columns, ID through
            ' Folders_IDs, are hidden by position in Grd_InitializeLayout, so their order here
            ' must not change.
            SP_Txt = "SELECT " & _
                "     SYSTEM_Kontakty.ID, " & _
                "           SYSTEM_Kontakty.ID_Status, " & _
                "           SYSTEM_Kontakty.Archivace, " & _
                "           SYSTEM_Kontakty.ID_Slozka, " & _
                "           SYSTEM_Kontakty.ID_Provereni, " & _
                "           SYSTEM_Kontakty.TypKontaktu AS Typ_Kontaktu, " & _
                "            SYSTEM_Kontakty.Folders_IDs , " & _
                "           SYSTEM_Kontakty.ID_Vlastnik, " & _
                "           LTRIM(RTRIM(LTRIM(ISNULL(SYSTEM_Kontakty.TitulPredJmenem, '')) + " & _
                "            ' ' + RTRIM(LTRIM(ISNULL(SYSTEM_Kontakty.KrestniJmeno, ''))) " & _
                "            + ' ' + RTRIM(LTRIM(ISNULL(SYSTEM_Kontakty.Prijmeni, ''))) + " & _
                "            ' ' + RTRIM(LTRIM(ISNULL(SYSTEM_Kontakty.TitulZaJmenem, ''))) " & _
                "            + ' ' + RTRIM(LTRIM(ISNULL(SYSTEM_Kontakty.Fyzicka_Pomlcka, ''))) + " & _
                "            ' ' + RTRIM(LTRIM(ISNULL(SYSTEM_Kontakty.Pridomek, ''))) " & _
                "            + ' ' + RTRIM(LTRIM(ISNULL(SYSTEM_Kontakty.NazevFirmy, ''))) + " & _
                "            ' ' + RTRIM(LTRIM(ISNULL(a_Ciselnik_2.Val_1, ''))) " & _
                "            + ' ' + RTRIM(LTRIM(ISNULL(a_Ciselnik_1.Val_1, ''))))) AS Nazev_Firmy, " & _
                "            SYSTEM_Kontakty.ZaraditJako AS Zaradit_Jako, " & _
                "            SYSTEM_Kontakty.Ulice AS Adresa_Ulice, " & _
                "            SYSTEM_Kontakty.PSC AS Adresa_PSC, " & _
                "            SYSTEM_Kontakty.Mesto AS Adresa_Mesto, " & _
                "            SYSTEM_Kontakty.Okres AS Adresa_Okres, " & _
                "            SYSTEM_Kontakty.Kraj AS Adresa_Kraj, " & _
                "            a_Ciselnik_3.Val_1 AS Adresa_Stat, " & _
                "            SYSTEM_Kontakty.ICO AS ICO_Text, " & _
                "            SYSTEM_Kontakty.DIC AS DIC_Text, " & _
                "            SYSTEM_Kontakty.Poznamka_1, " & _
                "            SYSTEM_Kontakty.DatumZavedeni, " & _
                "            CASE WHEN isnull(SYSTEM_Kontakty.PlatceDPH,0)=1 THEN 'Ano' ELSE 'Ne' END as PlatceDPH, " & _
                "            CASE WHEN isnull(SYSTEM_Kontakty.JeOdberatel,0)=1 THEN 'Ano' ELSE 'Ne' END as JeOdberatel, " & _
                "            CASE WHEN isnull(SYSTEM_Kontakty.JeDodavatel,0)=1 THEN 'Ano' ELSE 'Ne' END as JeDodavatel, " & _
                "            CASE WHEN isnull(SYSTEM_Kontakty.JeKonkurence,0)=1 THEN 'Ano' ELSE 'Ne' END as JeKonkurence, " & _
                "            std_Uzivatele.Uzivatel AS Uzivatel_Zavedl, " & _
                "            DOPRAVA_CIS_SkupinyDoprav.NazevDopravy, " & _
                "            DOKLADY_CIS_FormyUhrady.FormaUhrady, " & _
                "            GLOBAL_Cenovehladiny.Nazev AS Cenova_Hladina, " & _
                "            SYSTEM_Kontakty.JeDodavatel_Zkratka AS Zkratka_Dodavatele, " & _
                "            v_KONTAKTY_Hlavnibankucet.Ucet , " & _
                "            v_KONTAKTY_Hlavnibankucet.Mena, " & _
                "            isnull(SYSTEM_Kontakty.EshopEmails,'')  as EshopEmails, " & _
                "            isnull(SYSTEM_Kontakty.OtherEmails,'') as OtherEmails, " & _
                "            '(' + PROVOZOVNY_CIS_Strediska.Number + ') ' + PROVOZOVNY_CIS_Strediska.Nazev as Stredisko , " & _
                "           '(' + PROVOZOVNY_CIS_Sklady.Number + ') ' + PROVOZOVNY_CIS_Sklady.Name as Sklad , " & _
                "           replace(replace(SYSTEM_Kontakty.Folders_Names,'#',''),';',',') as Folders_Names, " & _
                "           Vlastnici.Uzivatel as Vlastnik, " & _
                "           CASE WHEN isnull(Slevy.Pocet,0) > 0 THEN 'ANO (' + ltrim(convert(nvarchar(4),Slevy.Pocet)) + 'x)' ELSE 'NE' END as DodatecneSlevy, " & _
                "           isnull(GLOBAL_PriceAreas.Nazev,'<základní>') as RegCenik, " & _
                "           isnull(Objednavky_Skupina,'') as Objednavky_Skupina " & _
                "FROM       SYSTEM_Kontakty with (nolock) " & _
                "           LEFT JOIN " & _
                "           v_KONTAKTY_Hlavnibankucet with (nolock) " & _
                "           ON v_KONTAKTY_Hlavnibankucet.ID_Kontakt = SYSTEM_Kontakty.ID  " & _
                "            LEFT OUTER JOIN " & _
                "           DOKLADY_CIS_FormyUhrady ON SYSTEM_Kontakty.VychoziFormaUhrady = " & _
                "            DOKLADY_CIS_FormyUhrady.ID " & _
                "            LEFT JOIN " & _
                "            DOPRAVA_CIS_SkupinyDoprav ON SYSTEM_Kontakty.Doprava_Ostatni_Val = " & _
                "            DOPRAVA_CIS_SkupinyDoprav.ID " & _
                "            LEFT OUTER JOIN " & _
                "            std_Uzivatele ON SYSTEM_Kontakty.ID_Zavedl = " & _
                "            std_Uzivatele.ID " & _
                "            LEFT OUTER JOIN " & _
                "            GLOBAL_Cenovehladiny ON SYSTEM_Kontakty.CenovaSkupina = " & _
                "            GLOBAL_Cenovehladiny.ID " & _
                "            LEFT OUTER JOIN " & _
                "            a_Ciselnik_AnoNe a_Ciselnik_AnoNe_1 ON " & _
                "            SYSTEM_Kontakty.JeOdberatel = a_Ciselnik_AnoNe_1.ID " & _
                "            LEFT OUTER JOIN " & _
                "            a_Ciselnik a_Ciselnik_3 ON " & _
                "            SYSTEM_Kontakty.Stat = a_Ciselnik_3.ID " & _
                "            LEFT OUTER JOIN " & _
                "            a_Ciselnik a_Ciselnik_1 ON " & _
                "            SYSTEM_Kontakty.FormaOrganizace = a_Ciselnik_1.ID " & _
                "            LEFT OUTER JOIN " & _
                "            a_Ciselnik a_Ciselnik_2 ON " & _
                "            SYSTEM_Kontakty.FormaPravOsoby = a_Ciselnik_2.ID " & _
                "           LEFT JOIN " & _
                "           PROVOZOVNY_CIS_Strediska ON " & _
                "            SYSTEM_Kontakty.Eshop_IDStredisko = PROVOZOVNY_CIS_Strediska.ID " & _
                "           LEFT JOIN " & _
                "           PROVOZOVNY_CIS_Sklady ON " & _
                "            SYSTEM_Kontakty.Eshop_IDSklad = PROVOZOVNY_CIS_Sklady.ID " & _
                "           LEFT JOIN " & _
                "           v_UZIVATELE_Jmeno Vlastnici ON Vlastnici.ID=SYSTEM_Kontakty.ID_Vlastnik " & _
                "	        LEFT JOIN " & _
                "	        (SELECT Count(ID) as Pocet , ID_Zakaznik,ID_Hladina FROM SYSTEM_Kontakty_Slevy  GROUP BY ID_Zakaznik,ID_Hladina) Slevy " & _
                "	        ON Slevy.ID_Zakaznik = SYSTEM_Kontakty.ID AND Slevy.ID_Hladina = SYSTEM_Kontakty.CenovaSkupina  " & _
                "	        LEFT JOIN " & _
                "	        GLOBAL_PriceAreas " & _
                "	        ON GLOBAL_PriceAreas.ID = SYSTEM_Kontakty.ID_Area  " & _
                "WHERE      isnull(SYSTEM_Kontakty.Je_Provozovna,0)=0  " & _
                "AND            SYSTEM_Kontakty.ID > 0             " & _
                " "
            ' Whatever SQL_GetTextQry returns replaces the whole query text. Everything after this
            ' line builds on the returned text, not on the literal above.
            SP_Txt = IxlezaCaption1.SQL_GetTextQry(SP_Txt)

            ' Archived rows are filtered on the outer wrapper, so the filter applies to whatever
            ' SQL_GetTextQry produced. A NULL Archivace counts as not archived.
            SP_Txt = "SELECT * from (" & SP_Txt & ") DTBL WHERE isnull(Archivace,0)=0 "

            ' Branch query. It joins branch contacts (Je_Provozovna = 1) to the IDs of the
            ' filtered head query, so each branch row has a parent in Tbl1. That rule is needed
            ' for the relation added below. It embeds SP_Txt before ORDER BY is appended, because
            ' SQL Server rejects ORDER BY inside a derived table that has no TOP.
            Dim SP_Txt2 As String = "SELECT     Provozovny.ID, " & _
                    "           Provozovny.ID_Centraly, " & _
                    "           Provozovny.NazevFirmy, " & _
                    "           Provozovny.Ulice AS Adresa_Ulice, " & _
                    "            Provozovny.PSC AS Adresa_PSC, " & _
                    "            Provozovny.Mesto AS Adresa_Mesto, " & _
                    "            a_Ciselnik_3.Val_1 AS Adresa_Stat, " & _
                    "            Vlastnici.Uzivatel as Vlastnik, " & _
                    "           isnull(Provozovny.Objednavky_Skupina,'') as Objednavky_Skupina " & _
                    "FROM       (SELECT ID FROM (" & SP_Txt & ") DTBL ) Kontakty " & _
                    "           JOIN " & _
                    "           (SELECT ID, NazevFirmy, ID_Centraly, Objednavky_Skupina,Ulice, PSC, Mesto, Stat,ID_Vlastnik FROM SYSTEM_Kontakty with (nolock) WHERE isnull(SYSTEM_Kontakty.Je_Provozovna,0)=1 ) Provozovny " & _
                    "           ON Provozovny.ID_Centraly = Kontakty.ID " & _
                    "           LEFT OUTER JOIN " & _
                    "           a_Ciselnik a_Ciselnik_3 ON " & _
                    "            Provozovny.Stat = a_Ciselnik_3.ID " & _
                    "            LEFT JOIN " & _
                    "           v_UZIVATELE_Jmeno Vlastnici ON Vlastnici.ID=Provozovny.ID_Vlastnik ORDER BY   Provozovny.NazevFirmy "

            ' Appended only after SP_Txt2 has captured SP_Txt. Moving this line above the branch
            ' query would put ORDER BY inside its subquery.
            SP_Txt += "  ORDER BY Nazev_Firmy "

            ' The two adapters run separate SELECTs; the head query's filters run again inside the
            ' branch query, through the embedded copy of SP_Txt.
            Dim Partneri As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(SP_Txt, Database.Connection)
            Dim Provozovny As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(SP_Txt2, Database.Connection)

            Dim ds As DataSet = New DataSet
            ' Table names Tbl1 and Tbl2 are what the relation, the data source and the ReadOnly
            ' setting below refer to.
            Partneri.Fill(ds, "Tbl1")
            Provozovny.Fill(ds, "Tbl2")

            ' vztah
            ds.Relations.Add(ds.Tables("Tbl1").Columns("ID"), ds.Tables("Tbl2").Columns("ID_Centraly"))

            ' Binding the parent table, with its relation to Tbl2 already in the DataSet, is what
            ' makes the grid show branch rows as a child band. Grd_InitializeLayout relies on that
            ' band existing as Bands(1).
            Grd.DataSource = ds.Tables("Tbl1")

            ' Each adapter's connection is closed after both Fill calls have finished.
            Partneri.SelectCommand.Connection.Close()
            Provozovny.SelectCommand.Connection.Close()

            ' Set after binding; it makes the DatumZavedeni column of the bound table read-only.
            ds.Tables("Tbl1").Columns("DatumZavedeni").ReadOnly = True

            ' Recomputes toolbar state for the freshly bound rows, since the earlier selection no
            ' longer applies.
            Set_Tlacitka()

        Catch ex As Exception
            ' Errors go to the event list for Events-interface users and to a message box for
            ' everyone else. Nacist never passes an exception to its caller.
            If (CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events) Then
                ' Logs the failing method's signature and the full exception text, including the
                ' stack trace, as an event entry.
                EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try

        ' The cursor reset runs whether or not the Try block failed.
        Application.DoEvents()

        Me.Cursor = Cursors.Default
        UserInterface.MainForm.GetNew.SetCursor(Cursors.Default)

        Application.DoEvents()

    End Sub
    ''' <summary>
    ''' Runs when the grid builds its layout for a bound data source, which happens after Nacist
    ''' sets Grd.DataSource. Any failure, such as a missing column or a missing child band, stops
    ''' the rest of the styling and shows only the error description.
    ''' </summary>
    Private Sub Grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd.InitializeLayout
        Try
            With e.Layout
                ' OutlookGroupBy lets users drag headers to group rows. SelectTypeRow comes from
                ' the GridSelectTypeRow property at this moment.
                .Override.HeaderClickAction = HeaderClickAction.SortSingle
                .Override.CellClickAction = CellClickAction.RowSelect
                .Override.ExpansionIndicator = ShowExpansionIndicator.Always
                .Bands(0).ColHeaderLines = 2
                .Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.Free
                .ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
                .Override.SelectTypeRow = iSelectTypeRow
            End With

            ' Hides columns by position: in the head query these are ID, ID_Status, Archivace,
            ' ID_Slozka, ID_Provereni, Typ_Kontaktu and Folders_IDs. SELECT * in the wrapper keeps
            ' that order, so inserting a column before Nazev_Firmy in Nacist would hide the wrong
            ' one.
            Grd.DisplayLayout.Bands(0).Columns(0).Hidden = True
            Grd.DisplayLayout.Bands(0).Columns(1).Hidden = True
            Grd.DisplayLayout.Bands(0).Columns(2).Hidden = True
            Grd.DisplayLayout.Bands(0).Columns(3).Hidden = True
            Grd.DisplayLayout.Bands(0).Columns(4).Hidden = True
            Grd.DisplayLayout.Bands(0).Columns(5).Hidden = True
            Grd.DisplayLayout.Bands(0).Columns(6).Hidden = True
            Grd.DisplayLayout.Bands(0).Columns("ID_Vlastnik").Hidden = True

            ' Captions come from the Translator by key. The same keys are reused for the matching
            ' columns of band 1, such as 933 for both Nazev_Firmy and NazevFirmy.
            Grd.DisplayLayout.Bands(0).Columns("Nazev_Firmy").Header.Caption = Translator.LocalizedStringByKey("<LS:933#>")
            Grd.DisplayLayout.Bands(0).Columns("Zaradit_Jako").Header.Caption = Translator.LocalizedStringByKey("<LS:934#>")
            Grd.DisplayLayout.Bands(0).Columns("Adresa_Ulice").Header.Caption = Translator.LocalizedStringByKey("<LS:935#>")
            Grd.DisplayLayout.Bands(0).Columns("Adresa_PSC").Header.Caption = Translator.LocalizedStringByKey("<LS:936#>")
            Grd.DisplayLayout.Bands(0).Columns("Adresa_Mesto").Header.Caption = Translator.LocalizedStringByKey("<LS:937#>")
            Grd.DisplayLayout.Bands(0).Columns("Adresa_Okres").Header.Caption = Translator.LocalizedStringByKey("<LS:938#>")
            Grd.DisplayLayout.Bands(0).Columns("Adresa_Kraj").Header.Caption = Translator.LocalizedStringByKey("<LS:939#>")
            Grd.DisplayLayout.Bands(0).Columns("Adresa_Stat").Header.Caption = Translator.LocalizedStringByKey("<LS:940#>")
            Grd.DisplayLayout.Bands(0).Columns("ICO_Text").Header.Caption = Translator.LocalizedStringByKey("<LS:941#>")
            Grd.DisplayLayout.Bands(0).Columns("DIC_Text").Header.Caption = Translator.LocalizedStringByKey("<LS:942#>")
            Grd.DisplayLayout.Bands(0).Columns("Poznamka_1").Header.Caption = Translator.LocalizedStringByKey("<LS:943#>")
            Grd.DisplayLayout.Bands(0).Columns("DatumZavedeni").Header.Caption = Translator.LocalizedStringByKey("<LS:944#>")
            Grd.DisplayLayout.Bands(0).Columns("PlatceDPH").Header.Caption = Translator.LocalizedStringByKey("<LS:945#>")
            Grd.DisplayLayout.Bands(0).Columns("JeOdberatel").Header.Caption = Translator.LocalizedStringByKey("<LS:946#>")
            Grd.DisplayLayout.Bands(0).Columns("JeDodavatel").Header.Caption = Translator.LocalizedStringByKey("<LS:947#>")
            Grd.DisplayLayout.Bands(0).Columns("JeKonkurence").Header.Caption = Translator.LocalizedStringByKey("<LS:948#>")
            Grd.DisplayLayout.Bands(0).Columns("Uzivatel_Zavedl").Header.Caption = Translator.LocalizedStringByKey("<LS:949#>")
            Grd.DisplayLayout.Bands(0).Columns("NazevDopravy").Header.Caption = Translator.LocalizedStringByKey("<LS:950#>")
            Grd.DisplayLayout.Bands(0).Columns("FormaUhrady").Header.Caption = Translator.LocalizedStringByKey("<LS:951#>")
            Grd.DisplayLayout.Bands(0).Columns("Cenova_Hladina").Header.Caption = Translator.LocalizedStringByKey("<LS:952#>")
            Grd.DisplayLayout.Bands(0).Columns("Zkratka_Dodavatele").Header.Caption = Translator.LocalizedStringByKey("<LS:953#>")
            Grd.DisplayLayout.Bands(0).Columns("Ucet").Header.Caption = Translator.LocalizedStringByKey("<LS:954#>")
            Grd.DisplayLayout.Bands(0).Columns("Mena").Header.Caption = Translator.LocalizedStringByKey("<LS:955#>")
            Grd.DisplayLayout.Bands(0).Columns("Stredisko").Header.Caption = Translator.LocalizedStringByKey("<LS:956#>")
            Grd.DisplayLayout.Bands(0).Columns("Folders_Names").Header.Caption = Translator.LocalizedStringByKey("<LS:957#>")
            Grd.DisplayLayout.Bands(0).Columns("Vlastnik").Header.Caption = Translator.LocalizedStringByKey("<LS:958#>")
            Grd.DisplayLayout.Bands(0).Columns("DodatecneSlevy").Header.Caption = Translator.LocalizedStringByKey("<LS:959#>")
            Grd.DisplayLayout.Bands(0).Columns("RegCenik").Header.Caption = Translator.LocalizedStringByKey("<LS:960#>")
            Grd.DisplayLayout.Bands(0).Columns("Objednavky_Skupina").Header.Caption = Translator.LocalizedStringByKey("<LS:961#>")
            Grd.DisplayLayout.Bands(0).Columns("Sklad").Header.Caption = Translator.LocalizedStringByKey("<LS:989#>")
            Grd.DisplayLayout.Bands(0).Columns("EshopEmails").Header.Caption = Translator.LocalizedStringByKey("<LS:3092#>")
            Grd.DisplayLayout.Bands(0).Columns("OtherEmails").Header.Caption = Translator.LocalizedStringByKey("<LS:3093#>")

            ' Sets explicit display order for the listed columns. Columns not listed here, such as
            ' Stredisko, Sklad or the e-mail columns, keep the position the grid gives them.
            Grd.DisplayLayout.Bands(0).Columns("Nazev_Firmy").Header.VisiblePosition = 1
            Grd.DisplayLayout.Bands(0).Columns("Zaradit_Jako").Header.VisiblePosition = 2
            Grd.DisplayLayout.Bands(0).Columns("Adresa_Ulice").Header.VisiblePosition = 3
            Grd.DisplayLayout.Bands(0).Columns("Adresa_PSC").Header.VisiblePosition = 4
            Grd.DisplayLayout.Bands(0).Columns("Adresa_Mesto").Header.VisiblePosition = 5
            Grd.DisplayLayout.Bands(0).Columns("Adresa_Okres").Header.VisiblePosition = 6
            Grd.DisplayLayout.Bands(0).Columns("Adresa_Kraj").Header.VisiblePosition = 7
            Grd.DisplayLayout.Bands(0).Columns("Adresa_Stat").Header.VisiblePosition = 8
            Grd.DisplayLayout.Bands(0).Columns("ICO_Text").Header.VisiblePosition = 9
            Grd.DisplayLayout.Bands(0).Columns("DIC_Text").Header.VisiblePosition = 10
            Grd.DisplayLayout.Bands(0).Columns("DatumZavedeni").Header.VisiblePosition = 12
            Grd.DisplayLayout.Bands(0).Columns("PlatceDPH").Header.VisiblePosition = 13
            Grd.DisplayLayout.Bands(0).Columns("JeOdberatel").Header.VisiblePosition = 14
            Grd.DisplayLayout.Bands(0).Columns("JeDodavatel").Header.VisiblePosition = 15
            Grd.DisplayLayout.Bands(0).Columns("JeKonkurence").Header.VisiblePosition = 16
            Grd.DisplayLayout.Bands(0).Columns("Uzivatel_Zavedl").Header.VisiblePosition = 18
            Grd.DisplayLayout.Bands(0).Columns("NazevDopravy").Header.VisiblePosition = 19
            Grd.DisplayLayout.Bands(0).Columns("FormaUhrady").Header.VisiblePosition = 20
            Grd.DisplayLayout.Bands(0).Columns("Cenova_Hladina").Header.VisiblePosition = 21
            Grd.DisplayLayout.Bands(0).Columns("Zkratka_Dodavatele").Header.VisiblePosition = 22
            Grd.DisplayLayout.Bands(0).Columns("Ucet").Header.VisiblePosition = 23
            Grd.DisplayLayout.Bands(0).Columns("Mena").Header.VisiblePosition = 24
            Grd.DisplayLayout.Bands(0).Columns("Poznamka_1").Header.VisiblePosition = 25
            Grd.DisplayLayout.Bands(0).Columns("DodatecneSlevy").Header.VisiblePosition = 26
            Grd.DisplayLayout.Bands(0).Columns("RegCenik").Header.VisiblePosition = 27
            ' Applies a day.month.year display format to the DatumZavedeni values.
            Grd.DisplayLayout.Bands(0).Columns("DatumZavedeni").Format = "dd.MM.yyyy"
            Grd.DisplayLayout.Bands(0).Columns("Nazev_Firmy").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            Grd.DisplayLayout.Bands(0).Columns("Nazev_Firmy").CellAppearance.FontData.Name = "Arial"

            Grd.DisplayLayout.Bands(0).Columns("DodatecneSlevy").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center

            ' Called after the default captions, order and formats have been set, so any settings
            ' it applies come on top of them.
            IxlezaCaption1.GridLayout.LoadVzhled(Grd, "ASDAJKSDJKS34654-s5FFE64794798aweruiwerasdf-sef-sdfwe-4544gf-45-2-10551-A")

            '' formátování
            With e.Layout.Bands(1)
                ' In the branch query the first two columns are ID and ID_Centraly. Bands(1)
                ' exists only when Nacist has added the Tbl1–Tbl2 relation before binding.
                .Columns(0).Hidden = True
                .Columns(1).Hidden = True

                ' The branch band uses the raw NazevFirmy column, not the composed Nazev_Firmy of
                ' the head band, so only the company name field is shown for branches.
                .Columns("NazevFirmy").Header.Caption = Translator.LocalizedStringByKey("<LS:933#>")
                .Columns("Adresa_Ulice").Header.Caption = Translator.LocalizedStringByKey("<LS:935#>")
                .Columns("Adresa_PSC").Header.Caption = Translator.LocalizedStringByKey("<LS:936#>")
                .Columns("Adresa_Mesto").Header.Caption = Translator.LocalizedStringByKey("<LS:937#>")
                .Columns("Adresa_Stat").Header.Caption = Translator.LocalizedStringByKey("<LS:940#>")
                .Columns("Objednavky_Skupina").Header.Caption = Translator.LocalizedStringByKey("<LS:961#>")
                .Columns("Vlastnik").Header.Caption = Translator.LocalizedStringByKey("<LS:958#>")

                .Columns("NazevFirmy").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                .Columns("NazevFirmy").CellAppearance.FontData.Name = "Arial"
            End With

        Catch
            ' Err.Description reports the exception caught from anywhere in the layout code above.
            MsgBox(Err.Description)
        End Try


    End Sub
    Private Sub Grd_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles Grd.InitializeRow
        Try

        Catch

        End Try

    End Sub
    ''' <summary>
    ''' Runs once when the control loads. No rows are bound or selected yet, so every listed tool
    ''' starts disabled.
    ''' </summary>
    Private Sub Seznam_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Set_Tlacitka()
    End Sub
    ''' <summary>
    ''' Enables toolbar tools from the current selection, judged by the band of the first selected
    ''' row only. With nothing selected, all ten tools are off. A partner row (band 0) enables all
    ''' ten. A branch row (band 1) keeps only Edit, GroupSetting, SetVlastnik and SetOrdersGroup
    ''' enabled. Errors, for example a tool key missing from the toolbar, are silently ignored.
    ''' </summary>
    Private Sub Set_Tlacitka()

        Try
            If Grd.Selected.Rows.Count > 0 Then
                ' With a mixed selection, the first selected row alone decides. A partner first
                ' enables everything even when branches are also selected.
                If Grd.Selected.Rows(0).Band.Index = 0 Then
                    UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = True
                    UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = True
                    UltraToolbarsManager1.Tools("Merge").SharedProps.Enabled = True
                    UltraToolbarsManager1.Tools("GroupSetting").SharedProps.Enabled = True
                    UltraToolbarsManager1.Tools("Informace").SharedProps.Enabled = True
                    UltraToolbarsManager1.Tools("SendMail").SharedProps.Enabled = True
                    UltraToolbarsManager1.Tools("SetVlastnik").SharedProps.Enabled = True
                    UltraToolbarsManager1.Tools("SetPriceArea").SharedProps.Enabled = True
                    UltraToolbarsManager1.Tools("SetPriceList").SharedProps.Enabled = True
                    UltraToolbarsManager1.Tools("SetOrdersGroup").SharedProps.Enabled = True
                Else
                    UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = True
                    UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = False
                    UltraToolbarsManager1.Tools("Merge").SharedProps.Enabled = False
                    UltraToolbarsManager1.Tools("GroupSetting").SharedProps.Enabled = True
                    UltraToolbarsManager1.Tools("SetVlastnik").SharedProps.Enabled = True
                    UltraToolbarsManager1.Tools("SetPriceArea").SharedProps.Enabled = False
                    UltraToolbarsManager1.Tools("SetPriceList").SharedProps.Enabled = False
                    UltraToolbarsManager1.Tools("SetOrdersGroup").SharedProps.Enabled = True
                    UltraToolbarsManager1.Tools("Informace").SharedProps.Enabled = False
                    UltraToolbarsManager1.Tools("SendMail").SharedProps.Enabled = False
                End If
            Else
                UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = False
                UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = False
                UltraToolbarsManager1.Tools("Merge").SharedProps.Enabled = False
                UltraToolbarsManager1.Tools("GroupSetting").SharedProps.Enabled = False
                UltraToolbarsManager1.Tools("Informace").SharedProps.Enabled = False
                UltraToolbarsManager1.Tools("SendMail").SharedProps.Enabled = False
                UltraToolbarsManager1.Tools("SetVlastnik").SharedProps.Enabled = False
                UltraToolbarsManager1.Tools("SetPriceArea").SharedProps.Enabled = False
                UltraToolbarsManager1.Tools("SetPriceList").SharedProps.Enabled = False
                UltraToolbarsManager1.Tools("SetOrdersGroup").SharedProps.Enabled = False
            End If
        Catch

        End Try

    End Sub
    Private Sub Add()

        ' The context string is built from reflection as "<module name>_Add", so it changes if the
        ' method is renamed.
        Partner.GetNew.Add(System.Reflection.MethodBase.GetCurrentMethod.Module.Name.ToString & "_" & System.Reflection.MethodBase.GetCurrentMethod.Name.ToString)

    End Sub
    ''' <summary>
    ''' Opens the first selected row, which can be a branch because the Edit tool stays enabled for
    ''' band 1. Val then CInt turns the cell value into an Integer, and the context string is
    ''' "&lt;module name&gt;_Edit".
    ''' </summary>
    Private Sub Edit()

        Partner.GetNew.Open(CInt(Val(Grd.Selected.Rows(0).Cells("ID").Value)), System.Reflection.MethodBase.GetCurrentMethod.Module.Name.ToString & "_" & System.Reflection.MethodBase.GetCurrentMethod.Name.ToString)

    End Sub
    ''' <summary>
    ''' Deletes the first selected partner in three steps: user confirmation, a check through
    ''' Partner.IsDeletable, then Partner.Delete. Declining the prompt or failing the check leaves
    ''' everything unchanged.
    ''' </summary>
    Private Sub Delete()
        Try
            If MsgBox(Translator.LocalizedString(524), MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
                Exit Sub
            End If

            If Not Partner.IsDeletable(CInt(Val(Grd.Selected.Rows(0).Cells("ID").Value))) Then
                MsgBox(Translator.LocalizedStringByKey("<LS:962#>"), MsgBoxStyle.Information)
                Exit Sub
            End If

            ' The grid row is removed only when Partner.Delete returns True. Delete(False)
            ' suppresses the grid's own confirmation, which was already asked above, and the list
            ' is not reloaded.
            If Partner.Delete(CInt(Val(Grd.Selected.Rows(0).Cells("ID").Value))) Then
                Grd.Selected.Rows(0).Delete(False)
            End If
        Catch
            ' Errors go to UI.RaiseErr with the current method; its third argument is True.
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, True)
        End Try
    End Sub
    ''' <summary>
    ''' Shows one message built from the document count and product count that MdCore.df returns for
    ''' the first selected row's ID, with translated text around each number. The Informace tool
    ''' that would lead here is enabled only when a band 0 row is first in the selection.
    ''' </summary>
    Public Sub info()
        Try
            MsgBox(Translator.LocalizedStringByKey("<LS:963#>") & vbNewLine & MdCore.df.KONTAKTY_GetPocetDokladu(Grd.Selected.Rows(0).Cells("ID").Value) & Translator.LocalizedStringByKey("<LS:964#>") & vbNewLine & MdCore.df.KONTAKTY_GetPocetProduktu(Grd.Selected.Rows(0).Cells("ID").Value) & Translator.LocalizedStringByKey("<LS:965#>") & vbNewLine & Translator.LocalizedStringByKey("<LS:966#>"), MsgBoxStyle.Information)

        Catch ex As Exception
            If (CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events) Then
                EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub
    Private Sub AxFindBar1_Find(ByVal e As AXFindBar.FindEventRaiseBy)

        ' Reloads the whole list.
        Nacist()

    End Sub
    ''' <summary>
    ''' Handles only the Delete, Add, Edit and Refresh keys; any other tool key falls through the
    ''' Select Case and does nothing here. Errors are reported the same way as in Nacist.
    ''' </summary>
    Private Sub UltraToolbarsManager1_ToolClick_1(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Try
            Select Case e.Tool.Key

                Case "Delete"
                    Delete()
                Case "Add"
                    Add()
                Case "Edit"
                    Edit()
                Case "Refresh"
                    Nacist()

            End Select

        Catch ex As Exception
            If (CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events) Then
                EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Raised by the grid for an edit request. It opens the first selected row only while
    ''' AcceptDoubleClick is True.
    ''' </summary>
    Private Sub Grd_OnEdit() Handles Grd.OnEdit
        If iAcceptDoubleClick Then Edit()
    End Sub
    ''' <summary>
    ''' Keeps toolbar availability in step with each selection change.
    ''' </summary>
    Private Sub Grd_OnSelectionChange() Handles Grd.OnSelectionChange
        Set_Tlacitka()
    End Sub
    ''' <summary>
    ''' A search from the caption re-runs Nacist, which passes its query through
    ''' IxlezaCaption1.SQL_GetTextQry.
    ''' </summary>
    Private Sub IxlezaCaption1_OnSearch() Handles IxlezaCaption1.OnSearch

        Nacist()

    End Sub
End Class
End Namespace
