' Reads, creates, copies, re-rates and deletes line items of issued documents stored in
' DOKLADY_Polozky. The Create methods and CopyItemOut take a row ID from NewID, or reuse an
' existing child row, and then fill that row with a single UPDATE. They therefore depend on a row
' with that ID already being present. Every price is stored twice: in base currency and in foreign
' currency, where foreign = base / the document's Kurz. A Kurz of zero is treated as 1. Child rows
' point to their parent line through ID_PolozkaZdroj; AddChainedItem creates them and
' RemoveChainedItem deletes them. Failures are reported as an event or a message box, depending on
' the user's interface type, and the method returns -1 or False.
Namespace NETCore.Doklady.Vydane
''' <summary>
''' All members are Shared and work on rows by ID through the shared Connection, so the class keeps
''' no state of its own between calls.
''' </summary>
Public Class Polozka
    ''' <summary>
    ''' Selects which side survives a rate change. PonechatCiziMenu keeps the foreign-currency
    ''' columns and multiplies them by the new rate to rebuild the base columns.
    ''' PonechatZakladniMenu keeps the base columns and divides them by the new rate to rebuild the
    ''' foreign ones.
    ''' </summary>
    Enum ZpusbZmenyKurzu
        PonechatCiziMenu = 1
        PonechatZakladniMenu = 2
    End Enum
#Region "Properties"
#Region " * HARD *"
    ''' <summary>
    ''' Returns the document a line belongs to. A missing row or a NULL column makes ExecuteScalar
    ''' return Nothing; Nothing &amp; "" gives "" and Val("") gives 0, so both cases come back as
    ''' -1. A stored 0 is also reported as -1.
    ''' </summary>
    Public Shared ReadOnly Property IDDoklad(ByVal ID As Integer) As Integer
        Get
            Dim cmd As New SqlClient.SqlCommand("SELECT   ID_Doklad FROM        DOKLADY_Polozky WHERE       ID = " & ID, Connection)
            Dim nID As Integer = Val(cmd.ExecuteScalar & "")
            Database.Close(cmd)

            If nID = 0 Then Return -1 Else Return nID
        End Get
    End Property
    ''' <summary>
    ''' Same lookup pattern as IDDoklad, but for ID_Produkt; a missing row, NULL or 0 all return -1.
    ''' </summary>
    Public Shared ReadOnly Property IDProdukt(ByVal ID As Integer) As Integer
        Get
            Dim cmd As New SqlClient.SqlCommand("SELECT   ID_Produkt FROM        DOKLADY_Polozky WHERE       ID = " & ID, Connection)
            Dim nID As Integer = Val(cmd.ExecuteScalar & "")
            Database.Close(cmd)

            If nID = 0 Then Return -1 Else Return nID
        End Get
    End Property
    ''' <summary>
    ''' Same lookup pattern for ID_SkladKarta, with -1 meaning no stock card.
    ''' </summary>
    Public Shared ReadOnly Property IDSkladKarta(ByVal ID As Integer) As Integer
        Get
            Dim cmd As New SqlClient.SqlCommand("SELECT   ID_SkladKarta FROM        DOKLADY_Polozky WHERE       ID = " & ID, Connection)
            Dim nID As Integer = Val(cmd.ExecuteScalar & "")
            Database.Close(cmd)

            If nID = 0 Then Return -1 Else Return nID
        End Get
    End Property
    ''' <summary>
    ''' Unlike the ID readers, this returns the issued quantity itself: a NULL column becomes 0.0
    ''' through isnull, and nothing is mapped to -1. The read uses nolock, so it may see uncommitted
    ''' values.
    ''' </summary>
    Public Shared ReadOnly Property Mnozstvi(ByVal ID As Integer) As Double
        Get
            Dim cmd As New SqlClient.SqlCommand("SELECT   isnull(Mnozstvi_Vydej,0.0) FROM        DOKLADY_Polozky with (nolock) WHERE       ID = " & ID, Connection)
            Dim nID As Double = cSysnum(cmd.ExecuteScalar & "")
            Database.Close(cmd)

            Return nID
        End Get
    End Property
    ''' <summary>
    ''' Reads the ID_Prijemka column, which CopyItemOut fills with the stock issue document ID; -1
    ''' means none.
    ''' </summary>
    Public Shared ReadOnly Property IDDokladSkladovy(ByVal ID As Integer) As Integer
        Get
            Dim cmd As New SqlClient.SqlCommand("SELECT   ID_Prijemka FROM        DOKLADY_Polozky WHERE       ID = " & ID, Connection)
            Dim nID As Integer = Val(cmd.ExecuteScalar & "")
            Database.Close(cmd)

            If nID = 0 Then Return -1 Else Return nID
        End Get
    End Property
#End Region
#End Region
#Region "Methods"
    ''' <summary>
    ''' Adds a goods line to a document and returns its ID, or -1 on zero quantity or error. When
    ''' IDParentItem is positive and a child line for the same document, parent and product already
    ''' exists, that line's ID is returned unchanged instead. This lets AddChainedItem run again
    ''' without duplicating children.
    ''' </summary>
    Public Shared Function CreateItem( _
                                    ByVal IDDoklad As Integer, _
                                    ByVal IDProdukt As Integer, _
                                    ByVal IDSkladKarta As Integer, _
                                    ByVal IDMJednotka As Integer, _
                                    ByVal Mnozstvi As Double, _
                                    ByVal Poznamka As String, _
                                    ByVal CenaVydejni As Double, _
                                    ByVal CenaMJ As Double, _
                                    ByVal CenaMJ_Pult As Double, _
                                    ByVal SlevaProcenta As Double, _
                                    Optional ByVal BezDPH As Boolean = False, _
                                    Optional ByVal IDVyrobek As Integer = -1, _
                                    Optional ByVal Zpracovat As Boolean = True, _
                                    Optional ByVal IDObjednavka As Integer = -1, _
                                    Optional ByVal IDPripad As Integer = -1, _
                                    Optional ByVal IDObjednavkaPolozka As Integer = -1, _
                                    Optional ByVal IDProdejce As Integer = -1, _
                                    Optional ByVal IDParentItem As Integer = -1, _
                                    Optional ByVal Negate As Boolean = False, _
                                    Optional ByVal IDReklamace As Integer = -1, _
                                    Optional ByVal IDOriginItem As Integer = -1, _
                                    Optional ByVal IDVratka As Integer = -1 _
                                    ) As Integer


        Dim oCmd As New SqlClient.SqlCommand
        oCmd.Connection = Connection
        Try
            CreateItem = -1
            ' A zero quantity stops here before any ID is taken; the Finally block still closes
            ' the command.
            If Mnozstvi = 0 Then
                CreateItem = -1
                Exit Function
            End If
            ' The document's rate converts base prices to foreign ones by division. For example,
            ' CenaMJ_Pult 250 with Kurz 25 stores Cena_MJ_Cizi 10. Forcing 0 to 1 avoids a
            ' division by zero and makes both currencies equal.
            Dim Kurz As Double = Doklad.Kurz(IDDoklad)
            If Kurz = 0.0R Then Kurz = 1.0R
            Dim IDItem As Integer = -1
            ' The existing child line is looked up by document, parent line and product together.
            ' A different product under the same parent therefore gets its own line.
            If IDParentItem > 0 Then
                oCmd.CommandText = "SELECT ID FROM DOKLADY_Polozky WHERE ID_Doklad=" & IDDoklad & " AND ID_PolozkaZdroj=" & IDParentItem & " AND ID_Produkt=" & IDProdukt & "  "
                IDItem = Val(oCmd.ExecuteScalar & "")
            End If
            ' An existing child is returned as it is; its prices and quantity are not rewritten.
            If IDItem > 0 Then CreateItem = IDItem : Exit Function
            ' The new row ID is taken only after the duplicate check, so no ID is used up when an
            ' existing child is returned.
            Dim IDNew As Integer = NewID("DOKLADY_Polozky")
            ' Negate forces a negative sign whatever the input sign is: Abs then * -1 turns both 3
            ' and -3 into -3. CenaVydejni is not negated here.
            If Negate Then
                Mnozstvi = Math.Abs(Mnozstvi) * -1
                CenaMJ = Math.Abs(CenaMJ) * -1
                CenaMJ_Pult = Math.Abs(CenaMJ_Pult) * -1
            End If
            ' The VAT rate comes from the product's group, not from the product itself.
            Dim DPH As Ucto.DPH.SazbaDPH = Produkty.Skupina.DPHSazba(Produkty.Produkt.IDSkupina(IDProdukt))
            ' ID_Reklamace and ID_Vratka are added to the SET list only when positive; otherwise
            ' those columns keep whatever the row already holds. Cena_MJ_Nakupni is written from
            ' CenaVydejni only when Negate is set.
            Dim SQL As String = "" _
                                    & "UPDATE     DOKLADY_Polozky " _
                                    & "SET        " _
                                    & "           ID_Typ=" & 1 & ", " _
                                    & "           ID_Prijemka=" & -1 & ", " _
                                    & "           ID_Doklad=" & IDDoklad & ", " _
                                    & "           ID_DodaciList=" & -1 & ", " _
                                    & "           ID_Produkt=" & IDProdukt & ", " _
                                    & "           ID_SkladKarta=" & IDSkladKarta & ", " _
                                    & "           ID_DruhPohybu=" & CoreOld.enums_DruhPohybuZbozi.dp_ZakaznickyVydej & ", " _
                                    & "           ID_MJednotka=" & IDMJednotka & ", " _
                                    & "           ID_Vyrobek=" & IDVyrobek & ", " _
                                    & "           ID_PolozkaZdroj = " & IDParentItem & " , " _
                                    & "			ID_OriginItem=" & IDOriginItem & ", " _
                                    & "           " & IIf(IDReklamace > 0, " ID_Reklamace=" & IDReklamace & ", ", "") & " " _
                                    & "           " & IIf(IDVratka > 0, " ID_Vratka=" & IDVratka & ", ", "") & " " _
                                    & "           Mnozstvi_Vydej=" & cSQLnum(Mnozstvi) & ", " _
                                    & "           Cizi_Nazev='' " & ", " _
                                    & "           Cizi_Kod=''" & ", " _
                                    & "           " & IIf(Negate, " Cena_MJ_Nakupni=" & cSQLnum(CenaVydejni) & ", ", "")

            ' Cena_MJ holds the counter price (CenaMJ_Pult), while the PoSleve columns hold CenaMJ
            ' as the discounted price. For example, Pult 120, CenaMJ 100 and quantity 2 give
            ' Cena_Celkem 240, Cena_Celkem_PoSleve 200 and Sleva_Castka (120 - 100) * 2 = 40.
            SQL &= "Cena_MJ = " & cSQLnum(CenaMJ_Pult) & ", "
            SQL &= "Cena_MJ_Cizi = " & cSQLnum(CenaMJ_Pult / Kurz) & ", "
            SQL &= "Cena_Celkem = " & cSQLnum(CenaMJ_Pult * Mnozstvi) & ", "
            SQL &= "Cena_Celkem_Cizi = " & cSQLnum(CenaMJ_Pult * Mnozstvi / Kurz) & ", "
            ' The per-unit VAT is computed from the discounted price CenaMJ with the standard
            ' method, or set to 0 when BezDPH is True. The total and foreign VAT columns repeat
            ' the same calculation, multiplied by the quantity and divided by Kurz.
            SQL &= "Cena_MJ_DPH = " & cSQLnum(IIf(Not BezDPH, CoreOld.NUMERIC_DPH_Vypocet(CenaMJ, DPH.Sazba, CoreOld.enums_MetodaVypoctuDPH.df_DPH_StandartniMetoda).DPHCastka, 0)) & ", "
            SQL &= "Cena_Celkem_DPH = " & cSQLnum(IIf(Not BezDPH, CoreOld.NUMERIC_DPH_Vypocet(CenaMJ, DPH.Sazba, CoreOld.enums_MetodaVypoctuDPH.df_DPH_StandartniMetoda).DPHCastka, 0) * Mnozstvi) & ", "
            SQL &= "Cena_Celkem_DPH_Cizi=" & cSQLnum(IIf(Not BezDPH, CoreOld.NUMERIC_DPH_Vypocet(CenaMJ, DPH.Sazba, CoreOld.enums_MetodaVypoctuDPH.df_DPH_StandartniMetoda).DPHCastka, 0) * Mnozstvi / Kurz) & ", "
            SQL &= "Cena_MJ_PoSleve = " & cSQLnum(CenaMJ) & ", "
            SQL &= "Cena_MJ_PoSleve_Cizi=" & cSQLnum(CenaMJ / Kurz) & ", "
            SQL &= "Cena_Celkem_PoSleve = " & cSQLnum(CenaMJ * Mnozstvi) & ", "
            SQL &= "Cena_Celkem_PoSleve_Cizi=" & cSQLnum(CenaMJ * Mnozstvi / Kurz) & ", "
            ' The percentage is stored as passed and is not derived from the two prices, so
            ' callers must keep it consistent with CenaMJ_Pult and CenaMJ.
            SQL &= "Sleva_Procenta = " & cSQLnum(SlevaProcenta) & ", "
            SQL &= "Sleva_Castka = " & cSQLnum((CenaMJ_Pult - CenaMJ) * Mnozstvi) & ", "
            SQL &= "Sleva_Castka_Cizi=" & cSQLnum((CenaMJ_Pult - CenaMJ) * Mnozstvi / Kurz) & ", "
            SQL &= "Kurz=" & cSQLnum(Kurz) & ", "
            ' PrijmoutNaSklad is always 1 for these goods lines; PrijmutoNaSklad follows
            ' Zpracovat. AddChainedItem passes Zpracovat False, so chained goods lines start with
            ' PrijmutoNaSklad 0.
            SQL &= "" _
                     & "            DPHSazba=" & cSQLnum(IIf(Not BezDPH, DPH.Sazba, 0)) & ", " _
                      & "           ID_DPH=" & IIf(Not BezDPH, DPH.IDSazba, 15938) & ", " _
                       & "           PrijmoutNaSklad=" & 1 & ", " _
                        & "           PrijmutoNaSklad=" & IIf(Zpracovat, 1, 0) & ", " _
                         & "           Je_Zaokrouhleni=" & 0 & ", " _
                          & "           ID_Objednavka=" & IDObjednavka & ", " _
                           & "           ID_Pripad=" & IDPripad & ", " _
                            & "           ID_Objednavka_Polozka=" & IDObjednavkaPolozka & ", " _
                             & "           ID_Prodejce=" & IDProdejce & " " _
                             & "            " _
                              & "WHERE       ID=" & IDNew
            ' A single UPDATE writes every column, so the line is filled in one statement rather
            ' than column by column.
            oCmd.CommandText = SQL
            oCmd.ExecuteNonQuery()
            CreateItem = IDNew
        Catch ex As Exception
            ' Errors are shown as an event when the user runs the Events interface, otherwise as a
            ' message box. The function then returns -1 in either case.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
            CreateItem = -1
        Finally
            Database.Close(oCmd)
        End Try
    End Function

    ''' <summary>
    ''' Adds or refreshes a service line priced from the document customer's price list, unless
    ''' VlastniCena overrides it, and returns the line ID or -1. Unlike CreateItem, it has no
    ''' zero-quantity guard, and an existing child line is overwritten rather than returned
    ''' unchanged.
    ''' </summary>
    Public Shared Function CreateItemOut( _
                                    ByVal IDDoklad As Integer, _
                                    ByVal IDSluzba As Integer, _
                                    ByVal IDParentItem As Integer, _
                                    ByVal Mnozstvi As Double, _
                                    ByVal Negate As Boolean, _
                                    Optional ByVal VlastniCena As Double = 0, _
                                    Optional ByVal VlastniSleva As Double = 0 _
                                    ) As Integer

        Dim oCmd As New SqlClient.SqlCommand
        oCmd.Connection = Connection
        Try
            CreateItemOut = -1
            Dim Kurz As Double = Doklad.Kurz(IDDoklad)
            If Kurz = 0.0R Then Kurz = 1.0R
            Dim IDItem As Integer = -1
            ' A child line for the same document, parent and service is reused as the UPDATE
            ' target. The 0 that Val gives for "not found" is turned into -1 so that the check
            ' below takes a new ID.
            If IDParentItem > 0 Then
                oCmd.CommandText = "SELECT ID FROM DOKLADY_Polozky with (nolock) WHERE ID_Doklad=" & IDDoklad & " AND ID_PolozkaZdroj=" & IDParentItem & " AND ID_Produkt=" & IDSluzba
                IDItem = Val(oCmd.ExecuteScalar & "")
                If IDItem = 0 Then IDItem = -1
            End If

            Dim IDOdberatel As Integer = Doklad.IDOdberatel(IDDoklad)
            Dim DPH As Ucto.DPH.SazbaDPH = Produkty.Skupina.DPHSazba(Produkty.Produkt.IDSkupina(IDSluzba))
            ' The price record is fetched for the document's customer, so the same service can be
            ' priced differently on different documents.
            Dim CenaPoSleve As InterfaceDefinition.RALMETEC.CatalogItemPrice = Ceny.Prodejni.Zakaznika.Cena(IDOdberatel, IDSluzba)

            ' A positive VlastniCena replaces the list price, and VlastniSleva is a percentage off
            ' it. For example, 200 with 10 gives a selling price of 200 * 0.9 = 180 and a stored
            ' discount of (200 - 180) * quantity. A VlastniCena of 0 or below leaves the
            ' price-list values in place.
            If VlastniCena > 0 Then
                CenaPoSleve.CenaPultova = VlastniCena
                CenaPoSleve.RabatCelkem = VlastniSleva
                If VlastniSleva > 0 Then
                    CenaPoSleve.CenaProdejni = VlastniCena * (1 - (VlastniSleva / 100))
                Else
                    CenaPoSleve.CenaProdejni = VlastniCena
                End If
            End If

            ' VAT is computed from the selling price after discount, and the total VAT columns are
            ' derived from it.
            Dim tmpDPH As CoreOld.structure_DPH = CoreOld.NUMERIC_DPH_Vypocet(CenaPoSleve.CenaProdejni, DPH.Sazba, CoreOld.enums_MetodaVypoctuDPH.df_DPH_StandartniMetoda)

            Dim IDMJednotka As Integer = Produkty.Sluzba.MernaJednotka_Zakladni(IDSluzba)

            ' A new ID is taken only when no existing child line was found.
            If IDItem < 1 Then IDItem = NewID("DOKLADY_Polozky")
            Dim SQL As String = ""
            SQL &= "UPDATE  DOKLADY_Polozky "
            SQL &= "SET "
            SQL &= "ID_Produkt = " & IDSluzba & ", "
            SQL &= "ID_Doklad = " & IDDoklad & ", "
            SQL &= "ID_DruhPohybu = " & CoreOld.enums_DruhPohybuZbozi.dp_ZakaznickyVydej & ", "
            SQL &= "ID_MJednotka = " & IDMJednotka & ", "
            SQL &= "ID_DPH = " & DPH.IDSazba & ", "
            SQL &= "ID_PolozkaZdroj = " & IDParentItem & " , "

            SQL &= "Mnozstvi_Vydej = " & cSQLnum(Mnozstvi) & " ,  "

            ' CenaPultova fills the undiscounted columns and CenaProdejni fills the PoSleve
            ' columns. The foreign column is base / Kurz, exactly as in CreateItem.
            SQL &= "Cena_MJ = " & cSQLnum(CenaPoSleve.CenaPultova) & ", "
            SQL &= "Cena_MJ_Cizi = " & cSQLnum(CenaPoSleve.CenaPultova / Kurz) & ", "
            SQL &= "Cena_Celkem = " & cSQLnum(CenaPoSleve.CenaPultova * Mnozstvi) & ", "
            SQL &= "Cena_Celkem_Cizi = " & cSQLnum(CenaPoSleve.CenaPultova * Mnozstvi / Kurz) & ", "
            SQL &= "Cena_MJ_DPH = " & cSQLnum(tmpDPH.DPHCastka) & ", "
            SQL &= "Cena_Celkem_DPH = " & cSQLnum(tmpDPH.DPHCastka * Mnozstvi) & ", "
            SQL &= "Cena_Celkem_DPH_Cizi=" & cSQLnum(tmpDPH.DPHCastka * Mnozstvi / Kurz) & ", "
            SQL &= "Cena_MJ_PoSleve = " & cSQLnum(CenaPoSleve.CenaProdejni) & ", "
            SQL &= "Cena_MJ_PoSleve_Cizi=" & cSQLnum(CenaPoSleve.CenaProdejni / Kurz) & ", "
            SQL &= "Cena_Celkem_PoSleve = " & cSQLnum(CenaPoSleve.CenaProdejni * Mnozstvi) & ", "
            SQL &= "Cena_Celkem_PoSleve_Cizi=" & cSQLnum(CenaPoSleve.CenaProdejni * Mnozstvi / Kurz) & ", "
            SQL &= "Sleva_Procenta = " & cSQLnum(CenaPoSleve.RabatCelkem) & ", "
            SQL &= "Sleva_Castka = " & cSQLnum((CenaPoSleve.CenaPultova - CenaPoSleve.CenaProdejni) * Mnozstvi) & ", "
            SQL &= "Sleva_Castka_Cizi=" & cSQLnum((CenaPoSleve.CenaPultova - CenaPoSleve.CenaProdejni) * Mnozstvi / Kurz) & ", "
            SQL &= "Kurz=" & cSQLnum(Kurz) & ", "
            ' Service lines are never marked for stock handling, and their purchase price is
            ' stored as 0.
            SQL &= "PrijmoutNaSklad=0 , "
            SQL &= "PrijmutoNaSklad=0 , "
            SQL &= "Poznamka = '' , "
            SQL &= "DPHSazba = " & cSQLnum(DPH.Sazba) & ", "
            SQL &= "Cena_MJ_Nakupni = 0.0, "
            SQL &= "Je_Zaokrouhleni = 0, "
            SQL &= "ID_Typ = " & CoreOld.enums_TypyPohybuZbozi.poh_Vydej & ", "
            SQL &= "ID_Pripad = -1 "

            SQL &= "WHERE      ID=" & IDItem

            oCmd.CommandText = SQL
            oCmd.ExecuteNonQuery()
            CreateItemOut = IDItem
        Catch ex As Exception

            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
            CreateItemOut = -1
        Finally
            Database.Close(oCmd)
        End Try
    End Function

    ''' <summary>
    ''' Shorthand for a free-text line without a parent; it passes -1 both as the parent line and as
    ''' the parent's product.
    ''' </summary>
    Public Shared Function CreateItemOutText( _
                                    ByVal IDDoklad As Integer, _
                                    ByVal Text As String, _
                                    ByVal Mnozstvi As Double, _
                                    ByVal CenaMJ As Double, _
                                    ByVal BezDPH As Boolean _
                                    ) As Integer
        Return CreateItemOutText(IDDoklad:=IDDoklad, Text:=Text, Mnozstvi:=Mnozstvi, CenaMJ:=CenaMJ, BezDPH:=BezDPH, IDParentItem:=-1, IDParentItemIDProdukt:=-1)
    End Function

    ''' <summary>
    ''' Adds or refreshes a free-text line that has no product (ID_Produkt -1) and returns its ID or
    ''' -1. An existing line is matched by document, parent line and text, so calling it again with
    ''' the same text updates that line instead of adding a second one. The match applies even when
    ''' the parent is -1.
    ''' </summary>
    Public Shared Function CreateItemOutText( _
                                    ByVal IDDoklad As Integer, _
                                    ByVal Text As String, _
                                    ByVal Mnozstvi As Double, _
                                    ByVal CenaMJ As Double, _
                                    ByVal BezDPH As Boolean, _
                                    ByVal IDParentItem As Integer, _
                                    ByVal IDParentItemIDProdukt As Integer _
                                    ) As Integer

        Dim oCmd As New SqlClient.SqlCommand
        oCmd.Connection = Connection
        Dim IDItem As Integer = -1
        Try
            CreateItemOutText = -1
            Dim Kurz As Double = Doklad.Kurz(IDDoklad)
            If Kurz = 0.0R Then Kurz = 1.0R
            ' The text is passed through CorrectSQLString with 80 both in this lookup and in the
            ' Nazev_2 written below, so the stored value and the searched value are prepared
            ' identically.
            oCmd.CommandText = "SELECT ID FROM DOKLADY_Polozky WHERE ID_Doklad=" & IDDoklad & " AND ID_PolozkaZdroj=" & IDParentItem & " AND Nazev_2='" & CorrectSQLString(Text, 80) & "' "
            IDItem = Val(oCmd.ExecuteScalar & "")
            If IDItem < 1 Then IDItem = NewID("DOKLADY_Polozky")
            Dim IDOdberatel As Integer = Doklad.IDOdberatel(IDDoklad)
            Dim IDDPH As Integer = -1
            Dim DPH As Double = 0
            ' With VAT, both the rate ID and its value come from the service-card VAT setting.
            ' Without VAT, the ID is whichever rate has value 0 and the rate used is 0.
            If Not BezDPH Then
                IDDPH = Setting.SettingForSkladProdukty.KartaSluzbyDPHSazba
                DPH = Ucto.DPH.UI.GetDPHValue(Setting.SettingForSkladProdukty.KartaSluzbyDPHSazba)
            Else
                IDDPH = Ucto.DPH.UI.GetDPHIDByValue(0)
                DPH = 0
            End If
            ' With DPH 0, the VAT amount is expected to be 0, so all VAT columns become 0 for
            ' lines without VAT.
            Dim tmpDPH As CoreOld.structure_DPH = CoreOld.NUMERIC_DPH_Vypocet(CenaMJ, DPH, CoreOld.enums_MetodaVypoctuDPH.df_DPH_StandartniMetoda)
            Dim SQL As String = ""
            SQL &= "UPDATE  DOKLADY_Polozky "
            SQL &= "SET "
            SQL &= "ID_Produkt = " & -1 & ", "
            SQL &= "ID_Doklad = " & IDDoklad & ", "
            SQL &= "ID_DruhPohybu = " & CoreOld.enums_DruhPohybuZbozi.dp_ZakaznickyVydej & ", "
            SQL &= "ID_MJednotka = " & -1 & ", "
            ' ID_ASTKarta receives the parent line's product, which is how surcharge lines created
            ' by AddChainedItem are tied to that product.
            SQL &= "ID_ASTKarta = " & IDParentItemIDProdukt & " , "
            SQL &= "ID_PolozkaZdroj = " & IDParentItem & " , "
            SQL &= "ID_DPH = " & IDDPH & ", "
            SQL &= "Nazev_2='" & CorrectSQLString(Text, 80) & "' , "
            SQL &= "Mnozstvi_Vydej = " & cSQLnum(Mnozstvi) & " ,  "
            SQL &= "Cena_MJ = " & cSQLnum(CenaMJ) & ", "
            SQL &= "Cena_MJ_Cizi = " & cSQLnum(CenaMJ / Kurz) & ", "
            SQL &= "Cena_Celkem = " & cSQLnum(CenaMJ * Mnozstvi) & ", "
            SQL &= "Cena_Celkem_Cizi = " & cSQLnum(CenaMJ * Mnozstvi / Kurz) & ", "
            SQL &= "Cena_MJ_DPH = " & cSQLnum(tmpDPH.DPHCastka) & ", "
            SQL &= "Cena_Celkem_DPH = " & cSQLnum(tmpDPH.DPHCastka * Mnozstvi) & ", "
            SQL &= "Cena_Celkem_DPH_Cizi=" & cSQLnum(tmpDPH.DPHCastka * Mnozstvi / Kurz) & ", "
            SQL &= "Cena_MJ_PoSleve = " & cSQLnum(CenaMJ) & ", "
            SQL &= "Cena_MJ_PoSleve_Cizi=" & cSQLnum(CenaMJ / Kurz) & ", "
            SQL &= "Cena_Celkem_PoSleve = " & cSQLnum(CenaMJ * Mnozstvi) & ", "
            SQL &= "Cena_Celkem_PoSleve_Cizi=" & cSQLnum(CenaMJ * Mnozstvi / Kurz) & ", "
            ' Text lines carry no discount, so the PoSleve columns simply repeat the plain prices.
            SQL &= "Sleva_Procenta = " & cSQLnum(0.0R) & ", "
            SQL &= "Sleva_Castka = " & cSQLnum(0.0R) & ", "
            SQL &= "Sleva_Castka_Cizi=" & cSQLnum(0.0R) & ", "
            SQL &= "Kurz=" & cSQLnum(Kurz) & ", "
            SQL &= "PrijmoutNaSklad=0 , "
            SQL &= "PrijmutoNaSklad=0 , "
            SQL &= "Poznamka = '' , "
            SQL &= "DPHSazba = " & cSQLnum(DPH) & ", "
            SQL &= "Cena_MJ_Nakupni = 0.0, "
            SQL &= "Je_Zaokrouhleni = 0, "
            ' The line type is poh_NakladovaObjednavka, unlike CreateItemOut, which uses
            ' poh_Vydej.
            SQL &= "ID_Typ = " & CoreOld.enums_TypyPohybuZbozi.poh_NakladovaObjednavka & ", "
            SQL &= "ID_Pripad = -1 "
            SQL &= "WHERE      ID=" & IDItem
            oCmd.CommandText = SQL
            oCmd.ExecuteNonQuery()
            CreateItemOutText = IDItem
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
            CreateItemOutText = -1
        Finally
            Database.Close(oCmd)
        End Try
    End Function


    ''' <summary>
    ''' Copy without a stock issue document and without marking the line as dispatched; it passes -1
    ''' and False to the full overload.
    ''' </summary>
    Public Shared Function CopyItemOut( _
                                    ByVal ID As Integer, _
                                    ByVal NewIDDoklad As Integer, _
                                    ByVal Negate As Boolean, _
                                    ByVal PercentAdd As Double _
                                    ) As Integer

        Return CopyItemOut(ID:=ID, _
                           NewIDDoklad:=NewIDDoklad, _
                           Negate:=Negate, _
                           IDVydejka:=-1, _
                           Vyskladnit:=False, _
                           PercentAdd:=PercentAdd)

    End Function

    ''' <summary>
    ''' Copies line ID into a new line on NewIDDoklad, optionally with the sign flipped and the
    ''' prices raised by PercentAdd percent, and returns the new ID or -1. The copy is a single
    ''' UPDATE ... FROM that joins the target row to the source row. The join works because the
    ''' subquery exposes the new ID as a constant NewItemID column.
    ''' </summary>
    Public Shared Function CopyItemOut( _
                                   ByVal ID As Integer, _
                                   ByVal NewIDDoklad As Integer, _
                                   ByVal Negate As Boolean, _
                                    ByVal IDVydejka As Integer, _
                                   ByVal Vyskladnit As Boolean, _
                                   ByVal PercentAdd As Double _
                                   ) As Integer

        ' The target document's rate is read first because the Finally block uses it to rebuild
        ' the foreign-currency columns of the copy.
        Dim Kurz As Double = Doklad.Kurz(NewIDDoklad)
        If Kurz = 0.0R Then Kurz = 1.0R

        Dim oCmd As New SqlClient.SqlCommand
        oCmd.Connection = Connection
        ' The new ID is taken outside the Try, so an exception from NewID reaches the caller
        ' directly instead of being reported and returned as -1.
        Dim IDItem As Integer = NewID("DOKLADY_Polozky")
        Try
            CopyItemOut = -1
            Dim IDProduktu As Integer = IDProdukt(ID)
            Dim tmpIDVydejka As Integer = -1

            ' The warehouse is the one of the given stock issue document; otherwise it is the
            ' session's current warehouse. A warehouse lookup that returns below 1 also falls back
            ' to the current one.
            If IDVydejka > 0 Then
                tmpIDVydejka = Sklad.Vydejka.IDSklad(IDVydejka)
            Else
                tmpIDVydejka = CurrentConnection.mdCurrent.IDSklad
            End If

            If tmpIDVydejka < 1 Then tmpIDVydejka = CurrentConnection.mdCurrent.IDSklad

            Dim SQL As String = ""
            SQL &= "UPDATE  DOKLADY_Polozky "
            SQL &= "SET     DOKLADY_Polozky.ID_Doklad = " & NewIDDoklad & " , "
            ' ID_Doklad_2 records the document the source line came from, or -1 if the source row
            ' is missing.
            SQL &= "        DOKLADY_Polozky.ID_Doklad_2 = isnull((SELECT ID_Doklad FROM DOKLADY_Polozky with(nolock) WHERE ID=" & ID & "),-1) , "
            SQL &= "        DOKLADY_Polozky.ID_Skupina = Source.ID_Skupina , "
            SQL &= "        DOKLADY_Polozky.ID_Produkt = Source.ID_Produkt , "
            SQL &= "        DOKLADY_Polozky.ID_Vyrobek = Source.ID_Vyrobek , "
            ' The stock card is resolved for the source product in the chosen warehouse, so the
            ' copy may point to a different card than the source.
            SQL &= "        DOKLADY_Polozky.ID_SkladKarta = " & Sklad.SkladoveKarty.Karta.GetID(IDProduktu, tmpIDVydejka, True) & " , "
            SQL &= "        DOKLADY_Polozky.ID_ASTKarta = Source.ID_ASTKarta , "
            SQL &= "        DOKLADY_Polozky.ID_DruhPohybu = Source.ID_DruhPohybu , "
            SQL &= "        DOKLADY_Polozky.ID_MJednotka = Source.ID_MJednotka , "
            SQL &= "        DOKLADY_Polozky.ID_DPH = Source.ID_DPH , "
            SQL &= "        DOKLADY_Polozky.ID_Typ = Source.ID_Typ , "
            SQL &= "        DOKLADY_Polozky.ID_Pripad = Source.ID_Pripad , "

            ' ID_Prijemka stores IDVydejka, which is -1 when the short overload is used.
            SQL &= "        DOKLADY_Polozky.ID_Prijemka = " & IDVydejka & ", "

            ' The copy is never a chained child; ID_OriginItem links it back to the source line
            ' instead.
            SQL &= "        DOKLADY_Polozky.ID_PolozkaZdroj = -1 , "
            SQL &= "        DOKLADY_Polozky.ID_OriginItem = Source.ID , "
            SQL &= "        DOKLADY_Polozky.PrijmoutNaSklad = Source.PrijmoutNaSklad , "

            ' The copy is marked as dispatched only when the source line is a stock line and
            ' Vyskladnit is True; otherwise it gets 0.
            SQL &= "        DOKLADY_Polozky.PrijmutoNaSklad = CASE WHEN Source.PrijmoutNaSklad=1 THEN " & IIf(Vyskladnit, 1, 0) & " ELSE 0 END , "


            ' Negate flips only the issued and received quantities; Mnozstvi_Dodane and
            ' Mnozstvi_Vydane are copied unchanged.
            SQL &= "        DOKLADY_Polozky.Mnozstvi_Prijem = Source.Mnozstvi_Prijem  " & IIf(Negate, " * -1", "") & " , "
            SQL &= "        DOKLADY_Polozky.Mnozstvi_Vydej = Source.Mnozstvi_Vydej  " & IIf(Negate, " * -1", "") & " , "
            SQL &= "        DOKLADY_Polozky.Mnozstvi_Dodane = Source.Mnozstvi_Dodane , "
            SQL &= "        DOKLADY_Polozky.Mnozstvi_Vydane = Source.Mnozstvi_Vydane , "


            SQL &= "        DOKLADY_Polozky.Cizi_Nazev = Source.Cizi_Nazev , "
            SQL &= "        DOKLADY_Polozky.Cizi_Kod = Source.Cizi_Kod , "
            SQL &= "        DOKLADY_Polozky.Nazev_2 = Source.Nazev_2 , "
            ' Each price column is multiplied by 1 + PercentAdd / 100. For example, PercentAdd 10
            ' gives a factor of 1.1, so Cena_MJ 100 becomes 110, or -110 with Negate. A PercentAdd
            ' of 0 copies the prices unchanged.
            SQL &= "        DOKLADY_Polozky.Cena_MJ_Pult = Source.Cena_MJ_Pult " & IIf(Negate, " * -1", "") & " * " & cSQLnum(1 + PercentAdd / 100) & " , "
            SQL &= "        DOKLADY_Polozky.Cena_MJ	= Source.Cena_MJ  " & IIf(Negate, " * -1", "") & " * " & cSQLnum(1 + PercentAdd / 100) & " , "
            SQL &= "        DOKLADY_Polozky.Cena_MJ_Cizi = Source.Cena_MJ_Cizi  " & IIf(Negate, " * -1", "") & " * " & cSQLnum(1 + PercentAdd / 100) & " , "
            SQL &= "        DOKLADY_Polozky.Cena_Celkem = Source.Cena_Celkem  " & IIf(Negate, " * -1", "") & " * " & cSQLnum(1 + PercentAdd / 100) & " , "
            SQL &= "        DOKLADY_Polozky.Cena_Celkem_Cizi = Source.Cena_Celkem_Cizi  " & IIf(Negate, " * -1", "") & " * " & cSQLnum(1 + PercentAdd / 100) & " , "
            SQL &= "        DOKLADY_Polozky.Sleva_Procenta = Source.Sleva_Procenta , "
            SQL &= "        DOKLADY_Polozky.Sleva_Castka = Source.Sleva_Castka  " & IIf(Negate, " * -1 * -1", "") & " * " & cSQLnum(1 + PercentAdd / 100) & " , "
            SQL &= "        DOKLADY_Polozky.Sleva_Castka_Cizi = Source.Sleva_Castka_Cizi  " & IIf(Negate, " * -1 * -1", "") & " * " & cSQLnum(1 + PercentAdd / 100) & " , "
            SQL &= "        DOKLADY_Polozky.Cena_MJ_PoSleve = Source.Cena_MJ_PoSleve  " & IIf(Negate, " * -1", "") & " * " & cSQLnum(1 + PercentAdd / 100) & " , "
            SQL &= "        DOKLADY_Polozky.Cena_MJ_PoSleve_Cizi = Source.Cena_MJ_PoSleve_Cizi  " & IIf(Negate, " * -1", "") & " * " & cSQLnum(1 + PercentAdd / 100) & " , "
            SQL &= "        DOKLADY_Polozky.Cena_Celkem_PoSleve = Source.Cena_Celkem_PoSleve  " & IIf(Negate, " * -1", "") & " * " & cSQLnum(1 + PercentAdd / 100) & " , "
            SQL &= "        DOKLADY_Polozky.Cena_Celkem_PoSleve_Cizi = Source.Cena_Celkem_PoSleve_Cizi  " & IIf(Negate, " * -1", "") & " * " & cSQLnum(1 + PercentAdd / 100) & " , "
            ' Purchase and stock prices are copied as absolute values and are neither negated nor
            ' raised by PercentAdd.
            SQL &= "        DOKLADY_Polozky.Cena_MJ_Nakupni = abs(Source.Cena_MJ_Nakupni) , "
            SQL &= "        DOKLADY_Polozky.Cena_MJ_Skladova = abs(Source.Cena_MJ_Skladova) , "
            SQL &= "        DOKLADY_Polozky.Cena_MJ_DPH = Source.Cena_MJ_DPH  " & IIf(Negate, " * -1", "") & " * " & cSQLnum(1 + PercentAdd / 100) & " , "
            SQL &= "        DOKLADY_Polozky.Cena_Celkem_DPH = Source.Cena_Celkem_DPH  " & IIf(Negate, " * -1", "") & " * " & cSQLnum(1 + PercentAdd / 100) & " , "
            SQL &= "        DOKLADY_Polozky.Cena_Celkem_Cenik = Source.Cena_Celkem_Cenik  " & IIf(Negate, " * -1", "") & " * " & cSQLnum(1 + PercentAdd / 100) & " , "
            SQL &= "        DOKLADY_Polozky.Cena_Celkem_DPH_Cizi = Source.Cena_Celkem_DPH_Cizi  " & IIf(Negate, " * -1", "") & " * " & cSQLnum(1 + PercentAdd / 100) & " , "
            SQL &= "        DOKLADY_Polozky.DPHSazba = Source.DPHSazba , "
            ' Kurz is copied from the source here, but the Finally block overwrites it with the
            ' target document's rate.
            SQL &= "        DOKLADY_Polozky.Kurz = Source.Kurz , "
            SQL &= "        DOKLADY_Polozky.AST_Zaloha_Dodano = Source.AST_Zaloha_Dodano , "
            SQL &= "        DOKLADY_Polozky.Poznamka = Source.Poznamka , "
            SQL &= "        DOKLADY_Polozky.RokUzaverky = Source.RokUzaverky , "
            SQL &= "        DOKLADY_Polozky.ID_Mena = Source.ID_Mena  "
            SQL &= "FROM    DOKLADY_Polozky "
            SQL &= "        JOIN "
            ' The WHERE ID filter leaves one source row at most, so the join updates only the new
            ' row. If no source row exists, the UPDATE matches nothing and the new ID is still
            ' returned.
            SQL &= "        (SELECT " & IDItem & " as NewItemID, * FROM DOKLADY_Polozky with (nolock) WHERE ID=" & ID & ") Source "
            SQL &= "        ON DOKLADY_Polozky.ID=Source.NewItemID "

            oCmd.CommandText = SQL
            oCmd.ExecuteNonQuery()
            CopyItemOut = IDItem
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
            CopyItemOut = -1
        Finally
            Database.Close(oCmd)
            ' This runs whether or not the copy succeeded. It keeps the copied base-currency
            ' prices and divides them by the target document's rate. For example, Cena_MJ 110 at
            ' Kurz 25 gives Cena_MJ_Cizi 4.4.
            PrepocetPolozkyKurzem(IDItem, ZpusbZmenyKurzu.PonechatZakladniMenu, Kurz)
        End Try
    End Function

    ''' <summary>
    ''' Re-rates every line of a document. With PonechatCiziMenu, for example, Cena_MJ_Cizi 10 at a
    ''' new rate of 26 gives Cena_MJ 260. Any other Zpusob value leaves CommandText empty, so
    ''' ExecuteNonQuery throws and the error handler reports it.
    ''' </summary>
    Public Shared Sub PrepocetPolozekKurzem(ByVal IDDoklad As Integer, ByVal Zpusob As ZpusbZmenyKurzu, ByVal KurzNovy As Double)

        Dim oCmd As New SqlClient.SqlCommand
        oCmd.Connection = Connection
        Try
            If Zpusob = ZpusbZmenyKurzu.PonechatCiziMenu Then
                ' The unit VAT is rebuilt as total foreign VAT / Mnozstvi_Vydej * rate, so a line
                ' with zero issued quantity makes the statement fail with a division by zero.
                ' Cena_MJ_Pult is not touched.
                oCmd.CommandText = _
                    "UPDATE      DOKLADY_Polozky SET " _
                    & "            Cena_MJ=Cena_MJ_Cizi * " & cSQLnum(KurzNovy) & ", " _
                    & "                   Cena_Celkem=Cena_Celkem_Cizi * " & cSQLnum(KurzNovy) & ", " _
                     & "                   Cena_MJ_DPH= (Cena_Celkem_DPH_Cizi / Mnozstvi_Vydej) * " & cSQLnum(KurzNovy) & ", " _
                     & "                   Cena_Celkem_DPH=Cena_Celkem_DPH_Cizi * " & cSQLnum(KurzNovy) & ", " _
                     & "                   Cena_MJ_PoSleve=Cena_MJ_PoSleve_Cizi * " & cSQLnum(KurzNovy) & ", " _
                     & "                   Cena_Celkem_PoSleve=Cena_Celkem_PoSleve_Cizi * " & cSQLnum(KurzNovy) & ", " _
                     & "                   Sleva_Castka=Sleva_Castka_Cizi * " & cSQLnum(KurzNovy) & ", " _
                     & "                   Kurz=" & cSQLnum(KurzNovy) & " " _
                     & "WHERE       ID_Doklad=" & IDDoklad
            ElseIf Zpusob = ZpusbZmenyKurzu.PonechatZakladniMenu Then
                ' The base columns stay as they are and only the foreign ones are divided by the
                ' new rate, so KurzNovy must not be 0. Cena_MJ_DPH has no foreign counterpart and
                ' is left unchanged.
                oCmd.CommandText = _
                    "UPDATE       DOKLADY_Polozky SET " _
                    & "            Cena_MJ_Cizi=Cena_MJ / " & cSQLnum(KurzNovy) & ", " _
                     & "                   Cena_Celkem_Cizi=Cena_Celkem / " & cSQLnum(KurzNovy) & ", " _
                     & "                   Cena_Celkem_DPH_Cizi=Cena_Celkem_DPH / " & cSQLnum(KurzNovy) & ", " _
                     & "                   Cena_MJ_PoSleve_Cizi=Cena_MJ_PoSleve / " & cSQLnum(KurzNovy) & ", " _
                     & "                   Cena_Celkem_PoSleve_Cizi=Cena_Celkem_PoSleve / " & cSQLnum(KurzNovy) & ", " _
                     & "                   Sleva_Castka_Cizi= Sleva_Castka / " & cSQLnum(KurzNovy) & ", " _
                     & "                   Kurz=" & cSQLnum(KurzNovy) & " " _
                     & "WHERE      ID_Doklad=" & IDDoklad
            End If

            oCmd.ExecuteNonQuery()
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            Database.Close(oCmd)
        End Try
    End Sub

    ''' <summary>
    ''' Same recalculation as PrepocetPolozekKurzem, applied to one line by its ID; CopyItemOut uses
    ''' it with PonechatZakladniMenu.
    ''' </summary>
    Public Shared Sub PrepocetPolozkyKurzem(ByVal IDPolozka As Integer, ByVal Zpusob As ZpusbZmenyKurzu, ByVal KurzNovy As Double)

        Dim oCmd As New SqlClient.SqlCommand
        oCmd.Connection = Connection
        Try
            If Zpusob = ZpusbZmenyKurzu.PonechatCiziMenu Then
                ' As in the document-wide version, a zero Mnozstvi_Vydej on this line makes the
                ' unit-VAT expression divide by zero.
                oCmd.CommandText = _
                    "UPDATE      DOKLADY_Polozky SET " _
                    & "            Cena_MJ=Cena_MJ_Cizi * " & cSQLnum(KurzNovy) & ", " _
                    & "                   Cena_Celkem=Cena_Celkem_Cizi * " & cSQLnum(KurzNovy) & ", " _
                     & "                   Cena_MJ_DPH= (Cena_Celkem_DPH_Cizi / Mnozstvi_Vydej) * " & cSQLnum(KurzNovy) & ", " _
                     & "                   Cena_Celkem_DPH=Cena_Celkem_DPH_Cizi * " & cSQLnum(KurzNovy) & ", " _
                     & "                   Cena_MJ_PoSleve=Cena_MJ_PoSleve_Cizi * " & cSQLnum(KurzNovy) & ", " _
                     & "                   Cena_Celkem_PoSleve=Cena_Celkem_PoSleve_Cizi * " & cSQLnum(KurzNovy) & ", " _
                     & "                   Sleva_Castka=Sleva_Castka_Cizi * " & cSQLnum(KurzNovy) & ", " _
                     & "                   Kurz=" & cSQLnum(KurzNovy) & " " _
                     & "WHERE       ID=" & IDPolozka
            ElseIf Zpusob = ZpusbZmenyKurzu.PonechatZakladniMenu Then
                oCmd.CommandText = _
                    "UPDATE       DOKLADY_Polozky SET " _
                    & "            Cena_MJ_Cizi=Cena_MJ / " & cSQLnum(KurzNovy) & ", " _
                     & "                   Cena_Celkem_Cizi=Cena_Celkem / " & cSQLnum(KurzNovy) & ", " _
                     & "                   Cena_Celkem_DPH_Cizi=Cena_Celkem_DPH / " & cSQLnum(KurzNovy) & ", " _
                     & "                   Cena_MJ_PoSleve_Cizi=Cena_MJ_PoSleve / " & cSQLnum(KurzNovy) & ", " _
                     & "                   Cena_Celkem_PoSleve_Cizi=Cena_Celkem_PoSleve / " & cSQLnum(KurzNovy) & ", " _
                     & "                   Sleva_Castka_Cizi= Sleva_Castka / " & cSQLnum(KurzNovy) & ", " _
                     & "                   Kurz=" & cSQLnum(KurzNovy) & " " _
                     & "WHERE      ID=" & IDPolozka
            End If

            oCmd.ExecuteNonQuery()
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            Database.Close(oCmd)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes every child line chained to IDPolozka on the document inside one transaction. It
    ''' returns True even when no child existed, and False after a rollback and an error report.
    ''' </summary>
    Public Shared Function RemoveChainedItem(ByVal IDDoklad As Integer, ByVal IDPolozka As Integer) As Boolean
        Dim oCon As SqlClient.SqlConnection = Connection
        Dim oTrn As SqlClient.SqlTransaction = oCon.BeginTransaction
        Try
            Dim oCmd As New SqlClient.SqlCommand("DELETE DOKLADY_Polozky where ID_Doklad=" & IDDoklad & " AND ID_PolozkaZdroj=" & IDPolozka, oCon, oTrn)
            oCmd.ExecuteNonQuery()
            oTrn.Commit()
            Return True
        Catch ex As Exception
            Try
                ' The rollback passes a transaction name, and its own failure is swallowed, so the
                ' original error is still the one reported.
                oTrn.Rollback("Delete")
            Catch
            End Try
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
            Return False
        Finally
            ' The connection taken from Connection is closed on every path.
            If oCon IsNot Nothing Then oCon.Close()
        End Try
    End Function

    ''' <summary>
    ''' Adds chained children for every line of type 1 on the document. It returns True when at
    ''' least one line yielded a positive count from AddChainedItem, and False for a document
    ''' without such lines.
    ''' </summary>
    Public Shared Function AddChainedItems(ByVal IDDoklad As Integer) As Boolean
        Dim ret As Boolean = False
        Dim oCmd As New SqlClient.SqlCommand("SELECT ID FROM DOKLADY_Polozky WHERE ID_Doklad=" & IDDoklad & " AND ID_Typ=" & 1, Connection)
        Dim rd As SqlClient.SqlDataReader = oCmd.ExecuteReader
        While rd.Read
            If AddChainedItem(IDDoklad, CInt(rd("ID"))) > 0 Then
                ret = True
            End If
        End While
        ' The command is closed only after the loop, so each AddChainedItem call runs while this
        ' reader is still open.
        Database.Close(oCmd)
        Return ret
    End Function


    ''' <summary>
    ''' Creates the chained services, chained products and surcharge text lines of one parent line,
    ''' each with the parent's issued quantity. It returns how many were requested. It returns 0
    ''' when the parent row is missing or has no product (ID_Produkt below 1).
    ''' </summary>
    Public Shared Function AddChainedItem(ByVal IDDoklad As Integer, ByVal IDPolozka As Integer) As Integer

        Dim IDProdukt As Integer = -1
        Dim Mnozstvi As Double = 1
        Dim oCmd As New SqlClient.SqlCommand("SELECT ID_Produkt, Mnozstvi_Vydej FROM DOKLADY_Polozky WHERE ID=" & IDPolozka, Connection)
        Dim rd As SqlClient.SqlDataReader = oCmd.ExecuteReader
        If rd.Read Then
            ' A NULL product gives Val("") = 0, which the check below treats as "no product".
            IDProdukt = Val(rd("ID_Produkt") & "")
            Mnozstvi = cSysnum(rd("Mnozstvi_Vydej") & "")
        End If
        ' The reader and command are closed before any child is created, because the Create
        ' methods issue their own commands.
        Database.Close(rd, oCmd)

        If IDProdukt < 1 Then Return 0

        Dim ret As Integer
        ' The False argument is passed identically to HasChainedItems and ChainedItems, so the
        ' check and the list cover the same set of items.
        If Produkty.Produkt.HasChainedItems(IDProdukt, False) Then
            Dim ChainedItems As List(Of Produkty.Produkt.ChainedItem) = Produkty.Produkt.ChainedItems(IDProdukt, False)
            For Each item As Produkty.Produkt.ChainedItem In ChainedItems
                Select Case item.IDTyp
                    ' Service children go through CreateItemOut without a custom price, so they
                    ' take the document customer's price.
                    Case Produkty.Enums.TypKarty.Sluzba
                        CreateItemOut(IDDoklad:=IDDoklad, IDSluzba:=item.IDProdukt, IDParentItem:=IDPolozka, Mnozstvi:=Mnozstvi, Negate:=False)
                    ' For product children, the parent product's supplier is passed to
                    ' Produkt.GetID to resolve the product. That result is then used to find the
                    ' stock card in the session's current warehouse. The chained item price is
                    ' used as both the counter and the discounted price, so the stored discount is
                    ' 0.
                    Case Produkty.Enums.TypKarty.Produkt
                        Dim iProd As Integer = item.IDProdukt
                        Dim IDOdberatel As Integer = Produkty.Produkt.IDDodavatel(IDProdukt)
                        Dim IDSkladKarta As Integer = Produkty.Produkt.GetID(iProd, IDOdberatel, True)
                        Dim IDVyskladnenaKarta As Integer = Sklad.SkladoveKarty.Karta.GetID(IDSkladKarta, CurrentConnection.mdCurrent.IDSklad, True)
                        Dim IDMJednotka As Integer = Produkty.Skupina.MernaJednotka_Zakladni(iProd)
                        CreateItem( _
                                        IDDoklad:=IDDoklad, _
                                        IDProdukt:=IDSkladKarta, _
                                        IDSkladKarta:=IDVyskladnenaKarta, _
                                        IDMJednotka:=IDMJednotka, _
                                        Mnozstvi:=Mnozstvi, _
                                        Poznamka:="", _
                                        CenaVydejni:=0, _
                                        CenaMJ:=item.Cena, _
                                        CenaMJ_Pult:=item.Cena, _
                                        SlevaProcenta:=0, _
                                        BezDPH:=False, _
                                        IDVyrobek:=-1, _
                                        Zpracovat:=False, _
                                        IDObjednavka:=-1, _
                                        IDPripad:=-1, _
                                        IDObjednavkaPolozka:=-1, _
                                        IDProdejce:=-1, _
                                        IDParentItem:=IDPolozka, _
                                        Negate:=False, _
                                        IDReklamace:=-1 _
                                        )

                End Select
            Next
            ' The count covers every item in the list, including any whose type matches neither
            ' case above.
            ret = ChainedItems.Count
        Else
            ret = 0
        End If

        ' Each surcharge becomes a text line under the parent, with its name and price and the
        ' parent's product in ID_ASTKarta. Each also adds one to the returned count.
        Dim l As List(Of Produkty.Produkt.Priplatek) = Produkty.Produkt.Priplatky(IDProdukt)
        If l.Count > 0 Then
            ret += l.Count
            For Each prp As Produkty.Produkt.Priplatek In l
                CreateItemOutText(IDDoklad:=IDDoklad, Text:=prp.Nazev, Mnozstvi:=Mnozstvi, CenaMJ:=prp.Cena, BezDPH:=False, IDParentItem:=IDPolozka, IDParentItemIDProdukt:=IDProdukt)
            Next
        End If


        Return ret
    End Function

    ''' <summary>
    ''' Deletes one line inside a transaction after recording it in the stock deleted list. After
    ''' the commit, it removes bonus points used by the line and recounts the document's points. If
    ''' those bonus calls throw, the delete stays committed, the Rollback fails inside its empty
    ''' Catch, and False is returned.
    ''' </summary>
    Public Shared Function DeleteByID(ByVal ID As Integer) As Boolean
        Dim oCon As SqlClient.SqlConnection = Connection
        Dim oTrn As SqlClient.SqlTransaction = oCon.BeginTransaction
        Try
            ' The document ID and the deleted-list entry are taken before the DELETE, while the
            ' line still exists to be read.
            Dim IDDokladPolozky As Integer = IDDoklad(ID)
            Sklad.Vydejka.CreateItem_DeletedList(ID)
            Dim oCmd As New SqlClient.SqlCommand("DELETE     DOKLADY_Polozky WHERE ID=" & ID & " ", oCon, oTrn)
            oCmd.ExecuteNonQuery()
            oTrn.Commit()
            BonusSystem.BonusPoints.RemoveUsedPointsByDocumentItemID(ID)
            BonusSystem.BonusPoints.RecountPoints(IDDokladPolozky)
            Return True
        Catch ex As Exception
            Try
                oTrn.Rollback()
            Catch
            End Try
            ' Database errors are always shown as a message box with the text SQLErrToText
            ' extracts, whatever the user's interface type.
            If Database.isSQLErr(ex.ToString) Then
                MsgBox("DATABASE LEVEL ERROR:" & vbNewLine & Database.SQLErrToText(ex.ToString), MsgBoxStyle.Exclamation)
            Else
                If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                    EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            End If
            Return False
        Finally
            If oCon IsNot Nothing Then oCon.Close()
        End Try
    End Function

    ''' <summary>
    ''' Does the same bookkeeping as DeleteByID, but keeps the row and only sets ID_Doklad to -1, so
    ''' the line no longer belongs to any document. Reads through IDDoklad on that row then return
    ''' -1.
    ''' </summary>
    Public Shared Function DetachByID(ByVal ID As Integer) As Boolean
        Dim oCon As SqlClient.SqlConnection = Connection
        Dim oTrn As SqlClient.SqlTransaction = oCon.BeginTransaction
        Try
            Dim IDDokladPolozky As Integer = IDDoklad(ID)
            Sklad.Vydejka.CreateItem_DeletedList(ID)
            Dim oCmd As New SqlClient.SqlCommand("UPDATE     DOKLADY_Polozky SET ID_Doklad=-1 WHERE ID=" & ID & " ", oCon, oTrn)
            oCmd.ExecuteNonQuery()
            oTrn.Commit()
            BonusSystem.BonusPoints.RemoveUsedPointsByDocumentItemID(ID)
            BonusSystem.BonusPoints.RecountPoints(IDDokladPolozky)
            Return True
        Catch ex As Exception
            Try
                oTrn.Rollback()
            Catch
            End Try
            If Database.isSQLErr(ex.ToString) Then
                MsgBox("DATABASE LEVEL ERROR:" & vbNewLine & Database.SQLErrToText(ex.ToString), MsgBoxStyle.Exclamation)
            Else
                If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                    EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            End If
            Return False
        Finally
            If oCon IsNot Nothing Then oCon.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns True when a row with the ID exists. On any exception it also returns True, so a
    ''' failed check is treated as "exists".
    ''' </summary>
    Public Shared Function ValidateExist(ByVal ID As Integer) As Boolean
        ' oCmd starts as Nothing so that the Finally block can run even when the command was never
        ' created.
        Dim oCmd As SqlClient.SqlCommand = Nothing
        Dim oCon As SqlClient.SqlConnection = Connection
        Try
            oCmd = New SqlClient.SqlCommand("SELECT ID FROM DOKLADY_Polozky WHERE ID=" & ID & " ", oCon)
            Return IIf(Val(oCmd.ExecuteScalar & "") > 0, True, False)
        Catch ex As Exception
            Return True
        Finally
            Database.Close(oCmd)
        End Try
    End Function

    ''' <summary>
    ''' Removes all lines of a document in one transaction after adding them to the stock deleted
    ''' list. Unlike DeleteByID, it does no bonus-point processing.
    ''' </summary>
    Public Shared Function DeleteByDocument(ByVal ID As Integer) As Boolean
        Dim oCon As SqlClient.SqlConnection = Connection
        Dim oTrn As SqlClient.SqlTransaction = oCon.BeginTransaction
        Try
            Sklad.Vydejka.CreateItem_DeletetedList_ByDocument(ID)
            Dim oCmd As New SqlClient.SqlCommand("DELETE     DOKLADY_Polozky WHERE ID_Doklad=" & ID & " ", oCon, oTrn)
            oCmd.ExecuteNonQuery()
            oTrn.Commit()
            Return True
        Catch ex As Exception
            Try
                oTrn.Rollback()
            Catch
            End Try
            If Database.isSQLErr(ex.ToString) Then
                MsgBox("DATABASE LEVEL ERROR:" & vbNewLine & Database.SQLErrToText(ex.ToString), MsgBoxStyle.Exclamation)
            Else
                If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                    EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            End If
            Return False
        Finally
            If oCon IsNot Nothing Then oCon.Close()
        End Try
    End Function

    ''' <summary>
    ''' Removes all lines tied to a stock document through ID_Prijemka. There is no transaction, so
    ''' deleted-list entries written before a failing DELETE remain.
    ''' </summary>
    Public Shared Function DeleteByStockDocument(ByVal ID As Integer) As Boolean
        Dim oCon As SqlClient.SqlConnection = Connection
        Try
            Sklad.Vydejka.CreateItem_DeletetedList_ByStockDocument(ID)
            Dim oCmd As New SqlClient.SqlCommand("DELETE     DOKLADY_Polozky WHERE ID_Prijemka=" & ID & "  ", oCon)
            oCmd.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            If Database.isSQLErr(ex.ToString) Then
                MsgBox("DATABASE LEVEL ERROR:" & vbNewLine & Database.SQLErrToText(ex.ToString), MsgBoxStyle.Exclamation)
            Else
                If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                    EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            End If
            Return False
        Finally
            If oCon IsNot Nothing Then oCon.Close()
        End Try
    End Function

#End Region
End Class
End Namespace
