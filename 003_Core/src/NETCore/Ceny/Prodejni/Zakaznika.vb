' Computes customer selling prices for batches of products, and exposes the supplier, discount,
' surcharge and promotion settings those prices depend on. Cena turns a set of product IDs into a
' collection of price items and runs nine loaders in a fixed order. Each loader builds one SQL
' statement over an inline table of the batch and writes its result rows back into the items,
' matched by product ID. The first loader fills the parent, controlling product, supplier and
' discount-method fields that the later loaders join on, so the call order matters. A per-item
' pass then derives the selling price from the counter price, purchase price, discounts, margin
' limits, promotion and individual price, according to the customer's pricing mode. The remaining
' properties and functions read or write single settings and lookups directly through commands on
' the shared Database.Connection.
Imports Core.NETCore
Imports Core.NETCore.Partneri
Imports Core.Login.Enums
Imports InterfaceDefinition

Imports System.Reflection

Namespace NETCore.Ceny.Prodejni

    ''' <summary>
    ''' Has only shared members, so it is used without an instance. All state lives in the database
    ''' and in the price items passed between the methods. The loaders walk the items with Item(i)
    ''' from 1 to Count, so the collection is indexed from 1. They find an item again through
    ''' ItemByIDProdukt, so each item's IDProdukt is what ties a result row back to that item.
    ''' </summary>
    Public Class Zakaznika

        ''' <summary>
        ''' Nacteni dynamických slev
        ''' </summary>
        ''' <param name="ListOfProducts"></param>
        ''' <param name="IDArea"></param>
        ''' <remarks>
        ''' 0.Koncova cena (to, co se zobrazuje)
        ''' 1.Rabat vychozi - Retail Price
        ''' 2.Rabat dodatecny - Globalni dodatecne slevy
        ''' 3.Individulani ceny
        ''' 4.Akcni cena
        ''' 5.zarazeni do skupin pro hromadne zpracovani produktu
        ''' </remarks>
        Public Shared Sub GetPriceList_EndPrice(ByRef ListOfProducts As RALMETEC.CatalogItemPriceResult, ByVal IDArea As Integer)

            ' Loads the counter price for every item in the batch. The price is read from
            ' SKLAD_Produkty_Ceny at price level 0 for the item's controlling product. It tries
            ' the customer's area first, then rows whose area is NULL or -1, and falls back to
            ' 0.0. Because the join uses IDProduktRidici, this must run after GetMasterProductList
            ' has filled that field.
            Dim sql As String = ""
            ' The batch is sent as an inline derived table: one literal SELECT row per item,
            ' chained with UNION, so no temporary table is needed. For products 10 and 20 with
            ' controlling products 10 and 31, the text becomes (SELECT 10 as IDProdukt, 10 as
            ' IDProduktRidici UNION SELECT 20 as IDProdukt, 31 as IDProduktRidici) ListOfProducts.
            ' UNION also merges identical rows, so a product listed twice yields one row.
            sql = sql & "("
            For i As Integer = 1 To ListOfProducts.Count
                sql = sql & "SELECT " & ListOfProducts.Item(i).IDProdukt & " as IDProdukt, " & ListOfProducts.Item(i).IDProduktRidici & " as IDProduktRidici  UNION "
            Next
            ' Cuts off the trailing " UNION " left by the loop, which is seven characters
            ' including both spaces. The list must hold at least one item. With none, the string
            ' is just "(" and Left gets a negative length and throws. Cena returns before calling
            ' any loader when it is given no IDs.
            sql = Left(sql, sql.Length - 7)
            sql = sql & ") ListOfProducts "

            ' Every listed product survives the LEFT JOINs, so a product without any price row
            ' still returns a row, with price 0.0. isnull(ID_Area,-1) makes a NULL area behave
            ' like the default area -1. When IDArea is itself -1, both joins read the same rows.
            sql = "" & _
                "SELECT         ListOfProducts.IDProdukt,  " & _
                "               ListOfProducts.IDProduktRidici,  " & _
                "               isnull(CenyRegion.Cena_Prodejni,isnull(CenyRegionDefault.Cena_Prodejni,0.0)) as Cena_Prodejni" & _
                " " & _
                "FROM           " & sql & _
                "                LEFT JOIN " & _
                "               (SELECT Cena_Prodejni, ID_Produkt FROM SKLAD_Produkty_Ceny with (nolock) WHERE ID_Hladina=0 AND isnull(ID_Area,-1)=" & IDArea & ") CenyRegion " & _
                "               ON CenyRegion.ID_Produkt=ListOfProducts.IDProduktRidici " & _
                "               LEFT JOIN " & _
                "               (SELECT Cena_Prodejni, ID_Produkt FROM SKLAD_Produkty_Ceny with (nolock) WHERE ID_Hladina=0 AND isnull(ID_Area,-1)=-1) CenyRegionDefault " & _
                "               ON CenyRegionDefault.ID_Produkt=ListOfProducts.IDProduktRidici " & _
                ""

            Dim cmd As New SqlClient.SqlCommand(sql, Database.Connection)
            Dim dbResult As SqlClient.SqlDataReader = cmd.ExecuteReader()
            ' Counter price and selling price start out equal here. The calculation in Cena later
            ' lowers or replaces the selling price. Valid marks that the item came back from the
            ' price query.
            While dbResult.Read
                ListOfProducts.ItemByIDProdukt(dbResult("IDProdukt")).CenaPultova = dbResult("Cena_Prodejni")
                ListOfProducts.ItemByIDProdukt(dbResult("IDProdukt")).CenaProdejni = dbResult("Cena_Prodejni")
                ListOfProducts.ItemByIDProdukt(dbResult("IDProdukt")).Valid = True
            End While
            Database.Close(dbResult, cmd)
        End Sub

        ''' <summary>
        ''' Loads the basic discount percentage, Rabat_Procenta, for the customer's price level
        ''' IDHladina. It uses the same area fallback as the counter price: the customer's area,
        ''' then area NULL or -1, then 0.0. Which product's discount is read depends on
        ''' StanoveniZakladniSlevy, which GetMasterProductList sets, so this must run after it.
        ''' </summary>
        Public Shared Sub GetPriceList_DiscountDefault(ByRef ListOfProducts As RALMETEC.CatalogItemPriceResult, ByVal IDHladina As Integer, ByVal IDArea As Integer)
            Dim sql As String = ""
            sql = sql & "("
            For i As Integer = 1 To ListOfProducts.Count
                ' Picks the product whose discount is read: the sold product itself when its
                ' method is SlevaProdavanehoProduktu, and its controlling product otherwise. The
                ' column is named IDProduktRidici in both cases, and the joins use only that
                ' column. IIf evaluates both branches, but here both are plain property reads.
                sql = sql & "SELECT " & ListOfProducts.Item(i).IDProdukt & " as IDProdukt, " & IIf(ListOfProducts.Item(i).StanoveniZakladniSlevy = RALMETEC.CatalogItemPrice.ZpusobyStanoveniZakladniSlevy.SlevaProdavanehoProduktu, ListOfProducts.Item(i).IDProdukt, ListOfProducts.Item(i).IDProduktRidici) & " as IDProduktRidici  UNION "
            Next
            sql = Left(sql, sql.Length - 7)
            sql = sql & ") ListOfProducts "

            ' Both joins read price level IDHladina, one for the customer's area and one for the
            ' default area -1. The regional percentage wins whenever it is present, even when it
            ' is lower than the default.
            sql = "" & _
                "SELECT         ListOfProducts.IDProdukt,  " & _
                "               ListOfProducts.IDProduktRidici,  " & _
                "               isnull(SlevyRegionalni.Rabat_Procenta,isnull(SlevyZakladni.Rabat_Procenta,0.0)) as  Rabat_Procenta" & _
                " " & _
                "FROM           " & sql & _
                "                LEFT JOIN " & _
                "               (SELECT Rabat_Procenta, ID_Produkt FROM SKLAD_Produkty_Ceny with (nolock) WHERE ID_Hladina=" & IDHladina & " AND isnull(ID_Area,-1)=" & IDArea & ") SlevyRegionalni " & _
                "               ON SlevyRegionalni.ID_Produkt=ListOfProducts.IDProduktRidici " & _
                "               LEFT JOIN " & _
                "               (SELECT Rabat_Procenta, ID_Produkt FROM SKLAD_Produkty_Ceny with (nolock) WHERE ID_Hladina=" & IDHladina & " AND isnull(ID_Area,-1)=-1) SlevyZakladni " & _
                "               ON SlevyZakladni.ID_Produkt=ListOfProducts.IDProduktRidici " & _
                "               "

            Dim cmd As New SqlClient.SqlCommand(sql, Database.Connection)
            Dim dbResult As SqlClient.SqlDataReader = cmd.ExecuteReader()
            While dbResult.Read
                ' RabatZakladni is the first of the four discount parts that Cena sums. A product
                ' without any matching row gets 0.
                ListOfProducts.ItemByIDProdukt(dbResult("IDProdukt")).RabatZakladni = dbResult("Rabat_Procenta")
                ListOfProducts.ItemByIDProdukt(dbResult("IDProdukt")).Valid = True
            End While
            Database.Close(dbResult, cmd)
        End Sub

        ''' <summary>
        ''' Fills each item's classification and adds its own surcharges. The four classification
        ''' IDs (ID_Nazev, ID_Sortiment, ID_Podskupina, ID_Skupina) are read from the SKLAD_Produkty
        ''' row of the item's IDSkupina, which is the parent product set by GetMasterProductList. A
        ''' missing parent row gives -1 for all four. The discount and margin loaders join on these
        ''' values, so this must run before them.
        ''' </summary>
        Public Shared Sub GetPriceList_Zarazeni(ByRef ListOfProducts As RALMETEC.CatalogItemPriceResult)
            Dim sql As String = ""
            sql = sql & "("
            For i As Integer = 1 To ListOfProducts.Count
                ' Carries IDSkupina next to each product ID so that the classification can be read
                ' from the parent row while the surcharges come from the product's own row.
                sql = sql & "SELECT " & ListOfProducts.Item(i).IDProdukt & " as IDProdukt, " & ListOfProducts.Item(i).IDSkupina & " as IDSkupina  UNION "
            Next
            sql = Left(sql, sql.Length - 7)
            sql = sql & ") ListOfProducts "

            ' Uses two joins with different keys: Skupiny by the parent ID for the classification,
            ' and Priplatky by the product's own ID for its three surcharge slots. Each slot has
            ' an on/off flag, an amount and a description. Missing values become 0, 0.00 and an
            ' empty string, so the flag tests below never see NULL.
            Dim cmd As New SqlClient.SqlCommand("" & _
                        "SELECT   ListOfProducts.IDProdukt,  " & _
                        "               ListOfProducts.IDSkupina , " & _
                        "               isnull(Skupiny.ID_Nazev,-1) as IDNazev, " & _
                        "               isnull(Skupiny.ID_Sortiment,-1) as IDSortiment , " & _
                        "               isnull(Skupiny.ID_Podskupina,-1) as IDProduktovaPodskupina , " & _
                        "               isnull(Skupiny.ID_Skupina,-1) as IDProduktovaSkupina, " & _
                        "               isnull(Priplatky.Priplatek1,0) as  Priplatek1, " & _
                        "               isnull(Priplatky.Priplatek1Castka,0.00) as Priplatek1Castka , " & _
                        "               isnull(Priplatky.Priplatek1Popis,'') as  Priplatek1Popis, " & _
                        "               isnull(Priplatky.Priplatek2,0) as  Priplatek2, " & _
                        "               isnull(Priplatky.Priplatek2Castka,0.00) as Priplatek2Castka , " & _
                        "               isnull(Priplatky.Priplatek2Popis,'') as  Priplatek2Popis, " & _
                        "               isnull(Priplatky.Priplatek3,0) as  Priplatek3, " & _
                        "               isnull(Priplatky.Priplatek3Castka,0.00) as Priplatek3Castka , " & _
                        "               isnull(Priplatky.Priplatek3Popis,'') as  Priplatek3Popis " & _
                        "FROM           " & sql & _
                        "                LEFT JOIN " & _
                        "               (SELECT ID, ID_Nazev, ID_Sortiment, ID_Podskupina, ID_Skupina FROM SKLAD_Produkty with (nolock)) Skupiny " & _
                        "               ON Skupiny.ID=ListOfProducts.IDSkupina " & _
                        "               " & _
                        "               LEFT JOIN " & _
                        "               SKLAD_Produkty Priplatky with (nolock) ON Priplatky.ID=ListOfProducts.IDProdukt " & _
                        "", Database.Connection)
            Dim dbResult As SqlClient.SqlDataReader = cmd.ExecuteReader()
            While dbResult.Read
                'Zarazeni produktu
                ListOfProducts.ItemByIDProdukt(dbResult("IDProdukt")).ZarazeniIDNazev = Val(dbResult("IDNazev") & "")
                ListOfProducts.ItemByIDProdukt(dbResult("IDProdukt")).ZarazeniIDSortiment = Val(dbResult("IDSortiment") & "")
                ListOfProducts.ItemByIDProdukt(dbResult("IDProdukt")).ZarazeniIDPodskupina = Val(dbResult("IDProduktovaPodskupina") & "")
                ListOfProducts.ItemByIDProdukt(dbResult("IDProdukt")).ZarazeniIDSkupina = Val(dbResult("IDProduktovaSkupina") & "")
                'Priplatky
                If dbResult("Priplatek1") = 1 Then
                    With ListOfProducts.ItemByIDProdukt(dbResult("IDProdukt"))
                        .Priplatky += dbResult("Priplatek1Castka")
                    End With
                End If
                If dbResult("Priplatek2") = 1 Then
                    With ListOfProducts.ItemByIDProdukt(dbResult("IDProdukt"))
                        .Priplatky += dbResult("Priplatek2Castka")
                    End With
                End If
                If dbResult("Priplatek3") = 1 Then
                    With ListOfProducts.ItemByIDProdukt(dbResult("IDProdukt"))
                        .Priplatky += dbResult("Priplatek3Castka")
                    End With
                End If
            End While
            Database.Close(dbResult, cmd)
        End Sub

        ''' <summary>
        ''' Loads the customer-specific additional discount, the markup used for pricing from
        ''' purchase price, and the customer's optional minimum margin and minimum discount. The
        ''' values come from SYSTEM_Kontakty_Slevy for customer IDZakaznik at level IDHladina. Only
        ''' rows whose ValidTo is empty or not yet passed take part. The query reads the supplier
        ''' and classification fields, so GetMasterProductList and GetPriceList_Zarazeni must run
        ''' first.
        ''' </summary>
        Public Shared Sub GetPriceList_DiscountAdditional(ByRef ListOfProducts As RALMETEC.CatalogItemPriceResult, ByVal IDZakaznik As Integer, ByVal IDHladina As Integer)
            Dim sql As String = ""
            sql = sql & "("
            For i As Integer = 1 To ListOfProducts.Count
                ' The supplier and product used for matching follow StanoveniDodatecneSlevy:
                ' either the sold product with its own supplier, or the controlling product with
                ' the controlling supplier. The four classification IDs travel with each row, so
                ' every discount tier can join on them without another lookup.
                sql = sql & "SELECT " & ListOfProducts.Item(i).IDProdukt & " as IDProdukt, " & IIf(ListOfProducts.Item(i).StanoveniDodatecneSlevy = RALMETEC.CatalogItemPrice.ZpusobyStanoveniDodatecneSlevy.SlevaProdavanehoProduktu, ListOfProducts.Item(i).IDProdukt, ListOfProducts.Item(i).IDProduktRidici) & " as IDProduktRidici, " & IIf(ListOfProducts.Item(i).StanoveniDodatecneSlevy = RALMETEC.CatalogItemPrice.ZpusobyStanoveniDodatecneSlevy.SlevaProdavanehoProduktu, ListOfProducts.Item(i).IDDodavatel, ListOfProducts.Item(i).IDDodavatelRidici) & " as IDDodavatel,  " & ListOfProducts.Item(i).ZarazeniIDNazev & " as IDNazev,  " & ListOfProducts.Item(i).ZarazeniIDSortiment & " as IDSortiment,  " & ListOfProducts.Item(i).ZarazeniIDPodskupina & " as IDPPodskupina,  " & ListOfProducts.Item(i).ZarazeniIDSkupina & " as IDPSkupina  " & " UNION "
            Next
            sql = Left(sql, sql.Length - 7)
            sql = sql & ") ListOfProducts "

            ' Each output column walks ten tiers in order: product name, assortment, subgroup,
            ' group and general (ID_Skupina -1) for the item's supplier, then the same five for
            ' rows stored with ID_Dodavatel -1. The first non-NULL value wins. Each column is
            ' resolved on its own, so a tier row with a NULL Rabat_Procenta lets the discount fall
            ' through to a lower tier while its margin is still taken. Discount and markup default
            ' to 0.00, and the two minimums stay NULL.
            Dim cmd As New SqlClient.SqlCommand("" & _
                        "SELECT  ListOfProducts.IDProdukt, " & _
                        "               ListOfProducts.IDProduktRidici, " & _
                        "               ListOfProducts.IDDodavatel , " & _
                        "               isnull(Sleva_Nazev_Dodavatel.Rabat_Procenta ,  " & _
                        "               isnull(Sleva_Sortiment_Dodavatel.Rabat_Procenta ,  " & _
                        "               isnull(Sleva_Podskupina_Dodavatel.Rabat_Procenta ,  " & _
                        "               isnull(Sleva_Skupina_Dodavatel.Rabat_Procenta ,  " & _
                        "               isnull(Sleva_Top_Dodavatel.Rabat_Procenta ,  " & _
                        "               isnull(Sleva_Nazev_UNI.Rabat_Procenta ,  " & _
                        "               isnull(Sleva_Sortiment_UNI.Rabat_Procenta ,  " & _
                        "               isnull(Sleva_Podskupina_UNI.Rabat_Procenta ,  " & _
                        "               isnull(Sleva_Skupina_UNI.Rabat_Procenta ,  " & _
                        "               isnull(Sleva_Top_UNI.Rabat_Procenta,0.00)))))))))) as Rabat_Procenta, " & _
                        "               isnull(Sleva_Nazev_Dodavatel.Marze_Procenta ,  " & _
                        "               isnull(Sleva_Sortiment_Dodavatel.Marze_Procenta ,  " & _
                        "               isnull(Sleva_Podskupina_Dodavatel.Marze_Procenta ,  " & _
                        "               isnull(Sleva_Skupina_Dodavatel.Marze_Procenta ,  " & _
                        "               isnull(Sleva_Top_Dodavatel.Marze_Procenta ,  " & _
                        "               isnull(Sleva_Nazev_UNI.Marze_Procenta ,  " & _
                        "               isnull(Sleva_Sortiment_UNI.Marze_Procenta ,  " & _
                        "               isnull(Sleva_Podskupina_UNI.Marze_Procenta ,  " & _
                        "               isnull(Sleva_Skupina_UNI.Marze_Procenta ,  " & _
                        "               isnull(Sleva_Top_UNI.Marze_Procenta,0.00)))))))))) as Marze_Procenta, " & _
                        "               isnull(Sleva_Nazev_Dodavatel.Marze_Procenta_Min ,  " & _
                        "               isnull(Sleva_Sortiment_Dodavatel.Marze_Procenta_Min ,  " & _
                        "               isnull(Sleva_Podskupina_Dodavatel.Marze_Procenta_Min ,  " & _
                        "               isnull(Sleva_Skupina_Dodavatel.Marze_Procenta_Min ,  " & _
                        "               isnull(Sleva_Top_Dodavatel.Marze_Procenta_Min ,  " & _
                        "               isnull(Sleva_Nazev_UNI.Marze_Procenta_Min ,  " & _
                        "               isnull(Sleva_Sortiment_UNI.Marze_Procenta_Min ,  " & _
                        "               isnull(Sleva_Podskupina_UNI.Marze_Procenta_Min ,  " & _
                        "               isnull(Sleva_Skupina_UNI.Marze_Procenta_Min ,  " & _
                        "               isnull(Sleva_Top_UNI.Marze_Procenta_Min,null)))))))))) as Marze_Procenta_Min, " & _
                        "               isnull(Sleva_Nazev_Dodavatel.Rabat_Procenta_Min ,  " & _
                        "               isnull(Sleva_Sortiment_Dodavatel.Rabat_Procenta_Min ,  " & _
                        "               isnull(Sleva_Podskupina_Dodavatel.Rabat_Procenta_Min ,  " & _
                        "               isnull(Sleva_Skupina_Dodavatel.Rabat_Procenta_Min ,  " & _
                        "               isnull(Sleva_Top_Dodavatel.Rabat_Procenta_Min ,  " & _
                        "               isnull(Sleva_Nazev_UNI.Rabat_Procenta_Min ,  " & _
                        "               isnull(Sleva_Sortiment_UNI.Rabat_Procenta_Min ,  " & _
                        "               isnull(Sleva_Podskupina_UNI.Rabat_Procenta_Min ,  " & _
                        "               isnull(Sleva_Skupina_UNI.Rabat_Procenta_Min ,  " & _
                        "               isnull(Sleva_Top_UNI.Rabat_Procenta_Min,null)))))))))) as Rabat_Procenta_Min " & _
                        "FROM           " & sql & _
                        "                LEFT JOIN " & _
                        "                (SELECT Rabat_Procenta, Marze_Procenta,Marze_Procenta_Min,Rabat_Procenta_Min ,  ID_Dodavatel, ID_Skupina FROM SYSTEM_Kontakty_Slevy WHERE ID_Skupina_Typ=" & CatalogGroup.CatalogGroupEnum.NazeveObchodnichProduktu & " AND ID_Hladina=" & IDHladina & " AND ID_Zakaznik=" & IDZakaznik & " AND (ValidTo>=GetDate() OR ValidTo IS NULL)) Sleva_Nazev_Dodavatel " & _
                        "               ON Sleva_Nazev_Dodavatel.ID_Dodavatel=ListOfProducts.IDDodavatel AND Sleva_Nazev_Dodavatel.ID_Skupina=ListOfProducts.IDNazev " & _
                        "                LEFT JOIN " & _
                        "                (SELECT Rabat_Procenta, Marze_Procenta, Marze_Procenta_Min, Rabat_Procenta_Min , ID_Dodavatel, ID_Skupina FROM SYSTEM_Kontakty_Slevy WHERE ID_Skupina_Typ=" & CatalogGroup.CatalogGroupEnum.Sortimentu & " AND ID_Hladina=" & IDHladina & " AND ID_Zakaznik=" & IDZakaznik & " AND (ValidTo>=GetDate() OR ValidTo IS NULL)) Sleva_Sortiment_Dodavatel " & _
                        "               ON Sleva_Sortiment_Dodavatel.ID_Dodavatel=ListOfProducts.IDDodavatel AND Sleva_Sortiment_Dodavatel.ID_Skupina=ListOfProducts.IDSortiment " & _
                        "                LEFT JOIN " & _
                        "                (SELECT Rabat_Procenta, Marze_Procenta, Marze_Procenta_Min, Rabat_Procenta_Min , ID_Dodavatel, ID_Skupina FROM SYSTEM_Kontakty_Slevy WHERE ID_Skupina_Typ=" & CatalogGroup.CatalogGroupEnum.Podskupiny & " AND ID_Hladina=" & IDHladina & " AND ID_Zakaznik=" & IDZakaznik & " AND (ValidTo>=GetDate() OR ValidTo IS NULL)) Sleva_Podskupina_Dodavatel " & _
                        "               ON Sleva_Podskupina_Dodavatel.ID_Dodavatel=ListOfProducts.IDDodavatel AND Sleva_Podskupina_Dodavatel.ID_Skupina=ListOfProducts.IDPPodskupina " & _
                        "                LEFT JOIN " & _
                        "                (SELECT Rabat_Procenta, Marze_Procenta, Marze_Procenta_Min, Rabat_Procenta_Min , ID_Dodavatel, ID_Skupina FROM SYSTEM_Kontakty_Slevy WHERE ID_Skupina_Typ=" & CatalogGroup.CatalogGroupEnum.Skupiny & " AND ID_Hladina=" & IDHladina & " AND ID_Zakaznik=" & IDZakaznik & " AND (ValidTo>=GetDate() OR ValidTo IS NULL)) Sleva_Skupina_Dodavatel " & _
                        "               ON Sleva_Skupina_Dodavatel.ID_Dodavatel=ListOfProducts.IDDodavatel AND Sleva_Skupina_Dodavatel.ID_Skupina=ListOfProducts.IDPSkupina " & _
                        "                LEFT JOIN " & _
                        "                (SELECT Rabat_Procenta,Marze_Procenta, Marze_Procenta_Min,  Rabat_Procenta_Min , ID_Dodavatel, ID_Skupina FROM SYSTEM_Kontakty_Slevy WHERE ID_Skupina_Typ=" & CatalogGroup.CatalogGroupEnum.Obecna & " AND ID_Hladina=" & IDHladina & " AND ID_Zakaznik=" & IDZakaznik & " AND (ValidTo>=GetDate() OR ValidTo IS NULL)) Sleva_Top_Dodavatel " & _
                        "               ON Sleva_Top_Dodavatel.ID_Dodavatel=ListOfProducts.IDDodavatel AND Sleva_Top_Dodavatel.ID_Skupina=-1 " & _
                        "               " & _
                        "                LEFT JOIN " & _
                        "                (SELECT Rabat_Procenta, Marze_Procenta, Marze_Procenta_Min, Rabat_Procenta_Min , ID_Dodavatel, ID_Skupina FROM SYSTEM_Kontakty_Slevy WHERE ID_Skupina_Typ=" & CatalogGroup.CatalogGroupEnum.NazeveObchodnichProduktu & " AND ID_Hladina=" & IDHladina & " AND ID_Zakaznik=" & IDZakaznik & " AND ID_Dodavatel=-1 AND (ValidTo>=GetDate() OR ValidTo IS NULL)) Sleva_Nazev_UNI " & _
                        "               ON Sleva_Nazev_UNI.ID_Skupina=ListOfProducts.IDNazev " & _
                        "                LEFT JOIN " & _
                        "                (SELECT Rabat_Procenta, Marze_Procenta,Marze_Procenta_Min,  Rabat_Procenta_Min , ID_Dodavatel, ID_Skupina FROM SYSTEM_Kontakty_Slevy WHERE ID_Skupina_Typ=" & CatalogGroup.CatalogGroupEnum.Sortimentu & " AND ID_Hladina=" & IDHladina & " AND ID_Zakaznik=" & IDZakaznik & " AND ID_Dodavatel=-1 AND (ValidTo>=GetDate() OR ValidTo IS NULL)) Sleva_Sortiment_UNI " & _
                        "               ON Sleva_Sortiment_UNI.ID_Skupina=ListOfProducts.IDSortiment " & _
                        "                LEFT JOIN " & _
                        "                (SELECT Rabat_Procenta, Marze_Procenta, Marze_Procenta_Min, Rabat_Procenta_Min , ID_Dodavatel, ID_Skupina FROM SYSTEM_Kontakty_Slevy WHERE ID_Skupina_Typ=" & CatalogGroup.CatalogGroupEnum.Podskupiny & " AND ID_Hladina=" & IDHladina & " AND ID_Zakaznik=" & IDZakaznik & " AND ID_Dodavatel=-1 AND (ValidTo>=GetDate() OR ValidTo IS NULL)) Sleva_Podskupina_UNI " & _
                        "               ON Sleva_Podskupina_UNI.ID_Skupina=ListOfProducts.IDPPodskupina " & _
                        "                LEFT JOIN " & _
                        "                (SELECT Rabat_Procenta, Marze_Procenta,Marze_Procenta_Min,  Rabat_Procenta_Min , ID_Dodavatel, ID_Skupina FROM SYSTEM_Kontakty_Slevy WHERE ID_Skupina_Typ=" & CatalogGroup.CatalogGroupEnum.Skupiny & " AND ID_Hladina=" & IDHladina & " AND ID_Zakaznik=" & IDZakaznik & " AND ID_Dodavatel=-1 AND (ValidTo>=GetDate() OR ValidTo IS NULL)) Sleva_Skupina_UNI " & _
                        "               ON Sleva_Skupina_UNI.ID_Skupina=ListOfProducts.IDPSkupina " & _
                        "                LEFT JOIN " & _
                        "                (SELECT Rabat_Procenta, Marze_Procenta,Marze_Procenta_Min,  Rabat_Procenta_Min , ID_Dodavatel, ID_Skupina FROM SYSTEM_Kontakty_Slevy WHERE ID_Skupina_Typ=" & CatalogGroup.CatalogGroupEnum.Obecna & " AND ID_Hladina=" & IDHladina & " AND ID_Zakaznik=" & IDZakaznik & " AND ID_Dodavatel=-1 AND (ValidTo>=GetDate() OR ValidTo IS NULL)) Sleva_Top_UNI " & _
                        "               ON Sleva_Top_UNI.ID_Skupina=-1 " & _
                        "", Database.Connection)
            Dim dbResult As SqlClient.SqlDataReader = cmd.ExecuteReader()
            While dbResult.Read
                ' RabatDodatecny becomes the second discount part. MarzeProVypocet_zNC is used
                ' only in the Marze_k_NC pricing mode of Cena.
                ListOfProducts.ItemByIDProdukt(dbResult("IDProdukt")).RabatDodatecny = dbResult("Rabat_Procenta")
                ListOfProducts.ItemByIDProdukt(dbResult("IDProdukt")).MarzeProVypocet_zNC = dbResult("Marze_Procenta")
                ' A NULL minimum means that no tier set one. The matching Nastaveno flag is then
                ' left as it was, and Cena skips the customer minimum-margin check for that item.
                If Not IsDBNull(dbResult("Marze_Procenta_Min")) Then
                    ' When set, the customer minimum takes precedence over the level and supplier
                    ' minimums in every margin check in Cena, even when it is lower than they are.
                    ListOfProducts.ItemByIDProdukt(dbResult("IDProdukt")).MinimalniMarzeZakaznikNastaveno = True
                    ListOfProducts.ItemByIDProdukt(dbResult("IDProdukt")).MinimalniMarzeZakaznik = dbResult("Marze_Procenta_Min")
                End If
                ' The minimum discount follows the same rule: it takes effect in Cena only when
                ' some tier supplies a value.
                If Not IsDBNull(dbResult("Rabat_Procenta_Min")) Then
                    ListOfProducts.ItemByIDProdukt(dbResult("IDProdukt")).MinimalniRabatZakaznikNastaveno = True
                    ListOfProducts.ItemByIDProdukt(dbResult("IDProdukt")).MinimalniRabatZakaznik = dbResult("Rabat_Procenta_Min")
                End If
            End While
            Database.Close(dbResult, cmd)
        End Sub

        ''' <summary>
        ''' Runs the same ten-tier lookup and writes the same item fields as
        ''' GetPriceList_DiscountAdditional. Its subqueries have no ValidTo condition, so expired
        ''' rows take part as well.
        ''' </summary>
        Public Shared Sub GetPriceList_DiscountIntergroup(ByRef ListOfProducts As RALMETEC.CatalogItemPriceResult, ByVal IDZakaznik As Integer, ByVal IDHladina As Integer)
            Dim sql As String = ""
            sql = sql & "("
            For i As Integer = 1 To ListOfProducts.Count
                ' The row layout matches GetPriceList_DiscountAdditional: sold or controlling
                ' product and supplier, chosen by StanoveniDodatecneSlevy, plus the four
                ' classification IDs.
                sql = sql & "SELECT " & ListOfProducts.Item(i).IDProdukt & " as IDProdukt, " & IIf(ListOfProducts.Item(i).StanoveniDodatecneSlevy = RALMETEC.CatalogItemPrice.ZpusobyStanoveniDodatecneSlevy.SlevaProdavanehoProduktu, ListOfProducts.Item(i).IDProdukt, ListOfProducts.Item(i).IDProduktRidici) & " as IDProduktRidici, " & IIf(ListOfProducts.Item(i).StanoveniDodatecneSlevy = RALMETEC.CatalogItemPrice.ZpusobyStanoveniDodatecneSlevy.SlevaProdavanehoProduktu, ListOfProducts.Item(i).IDDodavatel, ListOfProducts.Item(i).IDDodavatelRidici) & " as IDDodavatel,  " & ListOfProducts.Item(i).ZarazeniIDNazev & " as IDNazev,  " & ListOfProducts.Item(i).ZarazeniIDSortiment & " as IDSortiment,  " & ListOfProducts.Item(i).ZarazeniIDPodskupina & " as IDPPodskupina,  " & ListOfProducts.Item(i).ZarazeniIDSkupina & " as IDPSkupina  " & " UNION "
            Next
            sql = Left(sql, sql.Length - 7)
            sql = sql & ") ListOfProducts "

            ' The tier order and defaults are identical to the additional-discount query. Only the
            ' validity filter is missing from every subquery.
            Dim cmd As New SqlClient.SqlCommand("" & _
                        "SELECT  ListOfProducts.IDProdukt, " & _
                        "               ListOfProducts.IDProduktRidici, " & _
                        "               ListOfProducts.IDDodavatel , " & _
                        "               isnull(Sleva_Nazev_Dodavatel.Rabat_Procenta ,  " & _
                        "               isnull(Sleva_Sortiment_Dodavatel.Rabat_Procenta ,  " & _
                        "               isnull(Sleva_Podskupina_Dodavatel.Rabat_Procenta ,  " & _
                        "               isnull(Sleva_Skupina_Dodavatel.Rabat_Procenta ,  " & _
                        "               isnull(Sleva_Top_Dodavatel.Rabat_Procenta ,  " & _
                        "               isnull(Sleva_Nazev_UNI.Rabat_Procenta ,  " & _
                        "               isnull(Sleva_Sortiment_UNI.Rabat_Procenta ,  " & _
                        "               isnull(Sleva_Podskupina_UNI.Rabat_Procenta ,  " & _
                        "               isnull(Sleva_Skupina_UNI.Rabat_Procenta ,  " & _
                        "               isnull(Sleva_Top_UNI.Rabat_Procenta,0.00)))))))))) as Rabat_Procenta, " & _
                        "               isnull(Sleva_Nazev_Dodavatel.Marze_Procenta ,  " & _
                        "               isnull(Sleva_Sortiment_Dodavatel.Marze_Procenta ,  " & _
                        "               isnull(Sleva_Podskupina_Dodavatel.Marze_Procenta ,  " & _
                        "               isnull(Sleva_Skupina_Dodavatel.Marze_Procenta ,  " & _
                        "               isnull(Sleva_Top_Dodavatel.Marze_Procenta ,  " & _
                        "               isnull(Sleva_Nazev_UNI.Marze_Procenta ,  " & _
                        "               isnull(Sleva_Sortiment_UNI.Marze_Procenta ,  " & _
                        "               isnull(Sleva_Podskupina_UNI.Marze_Procenta ,  " & _
                        "               isnull(Sleva_Skupina_UNI.Marze_Procenta ,  " & _
                        "               isnull(Sleva_Top_UNI.Marze_Procenta,0.00)))))))))) as Marze_Procenta, " & _
                        "               isnull(Sleva_Nazev_Dodavatel.Marze_Procenta_Min ,  " & _
                        "               isnull(Sleva_Sortiment_Dodavatel.Marze_Procenta_Min ,  " & _
                        "               isnull(Sleva_Podskupina_Dodavatel.Marze_Procenta_Min ,  " & _
                        "               isnull(Sleva_Skupina_Dodavatel.Marze_Procenta_Min ,  " & _
                        "               isnull(Sleva_Top_Dodavatel.Marze_Procenta_Min ,  " & _
                        "               isnull(Sleva_Nazev_UNI.Marze_Procenta_Min ,  " & _
                        "               isnull(Sleva_Sortiment_UNI.Marze_Procenta_Min ,  " & _
                        "               isnull(Sleva_Podskupina_UNI.Marze_Procenta_Min ,  " & _
                        "               isnull(Sleva_Skupina_UNI.Marze_Procenta_Min ,  " & _
                        "               isnull(Sleva_Top_UNI.Marze_Procenta_Min,null)))))))))) as Marze_Procenta_Min, " & _
                        "               isnull(Sleva_Nazev_Dodavatel.Rabat_Procenta_Min ,  " & _
                        "               isnull(Sleva_Sortiment_Dodavatel.Rabat_Procenta_Min ,  " & _
                        "               isnull(Sleva_Podskupina_Dodavatel.Rabat_Procenta_Min ,  " & _
                        "               isnull(Sleva_Skupina_Dodavatel.Rabat_Procenta_Min ,  " & _
                        "               isnull(Sleva_Top_Dodavatel.Rabat_Procenta_Min ,  " & _
                        "               isnull(Sleva_Nazev_UNI.Rabat_Procenta_Min ,  " & _
                        "               isnull(Sleva_Sortiment_UNI.Rabat_Procenta_Min ,  " & _
                        "               isnull(Sleva_Podskupina_UNI.Rabat_Procenta_Min ,  " & _
                        "               isnull(Sleva_Skupina_UNI.Rabat_Procenta_Min ,  " & _
                        "               isnull(Sleva_Top_UNI.Rabat_Procenta_Min,null)))))))))) as Rabat_Procenta_Min " & _
                        "FROM      " & sql & _
                        "                LEFT JOIN " & _
                        "                (SELECT Rabat_Procenta, Marze_Procenta,Marze_Procenta_Min,Rabat_Procenta_Min ,  ID_Dodavatel, ID_Skupina FROM SYSTEM_Kontakty_Slevy WHERE ID_Skupina_Typ=" & CatalogGroup.CatalogGroupEnum.NazeveObchodnichProduktu & " AND ID_Hladina=" & IDHladina & " AND ID_Zakaznik=" & IDZakaznik & ") Sleva_Nazev_Dodavatel " & _
                        "               ON Sleva_Nazev_Dodavatel.ID_Dodavatel=ListOfProducts.IDDodavatel AND Sleva_Nazev_Dodavatel.ID_Skupina=ListOfProducts.IDNazev " & _
                        "                LEFT JOIN " & _
                        "                (SELECT Rabat_Procenta, Marze_Procenta, Marze_Procenta_Min, Rabat_Procenta_Min , ID_Dodavatel, ID_Skupina FROM SYSTEM_Kontakty_Slevy WHERE ID_Skupina_Typ=" & CatalogGroup.CatalogGroupEnum.Sortimentu & " AND ID_Hladina=" & IDHladina & " AND ID_Zakaznik=" & IDZakaznik & ") Sleva_Sortiment_Dodavatel " & _
                        "               ON Sleva_Sortiment_Dodavatel.ID_Dodavatel=ListOfProducts.IDDodavatel AND Sleva_Sortiment_Dodavatel.ID_Skupina=ListOfProducts.IDSortiment " & _
                        "                LEFT JOIN " & _
                        "                (SELECT Rabat_Procenta, Marze_Procenta, Marze_Procenta_Min, Rabat_Procenta_Min , ID_Dodavatel, ID_Skupina FROM SYSTEM_Kontakty_Slevy WHERE ID_Skupina_Typ=" & CatalogGroup.CatalogGroupEnum.Podskupiny & " AND ID_Hladina=" & IDHladina & " AND ID_Zakaznik=" & IDZakaznik & ") Sleva_Podskupina_Dodavatel " & _
                        "               ON Sleva_Podskupina_Dodavatel.ID_Dodavatel=ListOfProducts.IDDodavatel AND Sleva_Podskupina_Dodavatel.ID_Skupina=ListOfProducts.IDPPodskupina " & _
                        "                LEFT JOIN " & _
                        "                (SELECT Rabat_Procenta, Marze_Procenta, Marze_Procenta_Min, Rabat_Procenta_Min , ID_Dodavatel, ID_Skupina FROM SYSTEM_Kontakty_Slevy WHERE ID_Skupina_Typ=" & CatalogGroup.CatalogGroupEnum.Skupiny & " AND ID_Hladina=" & IDHladina & " AND ID_Zakaznik=" & IDZakaznik & ") Sleva_Skupina_Dodavatel " & _
                        "               ON Sleva_Skupina_Dodavatel.ID_Dodavatel=ListOfProducts.IDDodavatel AND Sleva_Skupina_Dodavatel.ID_Skupina=ListOfProducts.IDPSkupina " & _
                        "                LEFT JOIN " & _
                        "                (SELECT Rabat_Procenta,Marze_Procenta, Marze_Procenta_Min,  Rabat_Procenta_Min , ID_Dodavatel, ID_Skupina FROM SYSTEM_Kontakty_Slevy WHERE ID_Skupina_Typ=" & CatalogGroup.CatalogGroupEnum.Obecna & " AND ID_Hladina=" & IDHladina & " AND ID_Zakaznik=" & IDZakaznik & ") Sleva_Top_Dodavatel " & _
                        "               ON Sleva_Top_Dodavatel.ID_Dodavatel=ListOfProducts.IDDodavatel AND Sleva_Top_Dodavatel.ID_Skupina=-1 " & _
                        "               " & _
                        "                LEFT JOIN " & _
                        "                (SELECT Rabat_Procenta, Marze_Procenta, Marze_Procenta_Min, Rabat_Procenta_Min , ID_Dodavatel, ID_Skupina FROM SYSTEM_Kontakty_Slevy WHERE ID_Skupina_Typ=" & CatalogGroup.CatalogGroupEnum.NazeveObchodnichProduktu & " AND ID_Hladina=" & IDHladina & " AND ID_Zakaznik=" & IDZakaznik & " AND ID_Dodavatel=-1) Sleva_Nazev_UNI " & _
                        "               ON Sleva_Nazev_UNI.ID_Skupina=ListOfProducts.IDNazev " & _
                        "                LEFT JOIN " & _
                        "                (SELECT Rabat_Procenta, Marze_Procenta,Marze_Procenta_Min,  Rabat_Procenta_Min , ID_Dodavatel, ID_Skupina FROM SYSTEM_Kontakty_Slevy WHERE ID_Skupina_Typ=" & CatalogGroup.CatalogGroupEnum.Sortimentu & " AND ID_Hladina=" & IDHladina & " AND ID_Zakaznik=" & IDZakaznik & " AND ID_Dodavatel=-1) Sleva_Sortiment_UNI " & _
                        "               ON Sleva_Sortiment_UNI.ID_Skupina=ListOfProducts.IDSortiment " & _
                        "                LEFT JOIN " & _
                        "                (SELECT Rabat_Procenta, Marze_Procenta, Marze_Procenta_Min, Rabat_Procenta_Min , ID_Dodavatel, ID_Skupina FROM SYSTEM_Kontakty_Slevy WHERE ID_Skupina_Typ=" & CatalogGroup.CatalogGroupEnum.Podskupiny & " AND ID_Hladina=" & IDHladina & " AND ID_Zakaznik=" & IDZakaznik & " AND ID_Dodavatel=-1) Sleva_Podskupina_UNI " & _
                        "               ON Sleva_Podskupina_UNI.ID_Skupina=ListOfProducts.IDPPodskupina " & _
                        "                LEFT JOIN " & _
                        "                (SELECT Rabat_Procenta, Marze_Procenta,Marze_Procenta_Min,  Rabat_Procenta_Min , ID_Dodavatel, ID_Skupina FROM SYSTEM_Kontakty_Slevy WHERE ID_Skupina_Typ=" & CatalogGroup.CatalogGroupEnum.Skupiny & " AND ID_Hladina=" & IDHladina & " AND ID_Zakaznik=" & IDZakaznik & " AND ID_Dodavatel=-1) Sleva_Skupina_UNI " & _
                        "               ON Sleva_Skupina_UNI.ID_Skupina=ListOfProducts.IDPSkupina " & _
                        "                LEFT JOIN " & _
                        "                (SELECT Rabat_Procenta, Marze_Procenta,Marze_Procenta_Min,  Rabat_Procenta_Min , ID_Dodavatel, ID_Skupina FROM SYSTEM_Kontakty_Slevy WHERE ID_Skupina_Typ=" & CatalogGroup.CatalogGroupEnum.Obecna & " AND ID_Hladina=" & IDHladina & " AND ID_Zakaznik=" & IDZakaznik & " AND ID_Dodavatel=-1) Sleva_Top_UNI " & _
                        "               ON Sleva_Top_UNI.ID_Skupina=-1 " & _
                        "", Database.Connection)
            Dim dbResult As SqlClient.SqlDataReader = cmd.ExecuteReader()
            While dbResult.Read
                ' Writes the same item fields as the additional-discount loader, so if both run on
                ' one batch, the one that runs later decides the stored values.
                ListOfProducts.ItemByIDProdukt(dbResult("IDProdukt")).RabatDodatecny = dbResult("Rabat_Procenta")
                ListOfProducts.ItemByIDProdukt(dbResult("IDProdukt")).MarzeProVypocet_zNC = dbResult("Marze_Procenta")
                If Not IsDBNull(dbResult("Marze_Procenta_Min")) Then
                    ListOfProducts.ItemByIDProdukt(dbResult("IDProdukt")).MinimalniMarzeZakaznikNastaveno = True
                    ListOfProducts.ItemByIDProdukt(dbResult("IDProdukt")).MinimalniMarzeZakaznik = dbResult("Marze_Procenta_Min")
                End If
                If Not IsDBNull(dbResult("Rabat_Procenta_Min")) Then
                    ListOfProducts.ItemByIDProdukt(dbResult("IDProdukt")).MinimalniRabatZakaznikNastaveno = True
                    ListOfProducts.ItemByIDProdukt(dbResult("IDProdukt")).MinimalniRabatZakaznik = dbResult("Rabat_Procenta_Min")
                End If
            End While
            Database.Close(dbResult, cmd)
        End Sub

        ''' <summary>
        ''' Loads an individual fixed price for contact IDPartner from SYSTEM_Kontakty_Indivceny. A
        ''' price set for the exact product (ID_Podprodukt) wins over one set for its parent group
        ''' (ID_Skupina), and 0.00 stands for none. The group match needs IDSkupina from
        ''' GetMasterProductList.
        ''' </summary>
        Public Shared Sub GetPriceList_IndividualPrice(ByRef ListOfProducts As RALMETEC.CatalogItemPriceResult, ByVal IDPartner As Integer)
            Dim sql As String = ""
            sql = sql & "("
            For i As Integer = 1 To ListOfProducts.Count
                ' Rows carry the parent ID so that a group-level individual price can match every
                ' product under that parent.
                sql = sql & "SELECT " & ListOfProducts.Item(i).IDProdukt & " as IDProdukt, " & ListOfProducts.Item(i).IDSkupina & " as IDSkupina  UNION "
            Next
            sql = Left(sql, sql.Length - 7)
            sql = sql & ") ListOfProducts "

            ' Both joins are limited to ID_Kontakt IDPartner. When both a product price and a
            ' group price exist, the product price is taken; for example, a product price of 95
            ' and a group price of 99 give 95.
            Dim cmd As New SqlClient.SqlCommand("" & _
                        "SELECT      ListOfProducts.IDProdukt, " & _
                        "					ListOfProducts.IDSkupina , " & _
                        "					isnull(CenaProdukt.Cena,isnull(CenaSkupina.Cena,0.00)) as Cena " & _
                        "FROM         " & sql & _
                        " " & _
                        "					LEFT JOIN " & _
                        "					SYSTEM_Kontakty_Indivceny CenaProdukt with (nolock) ON CenaProdukt.ID_Podprodukt=ListOfProducts.IDProdukt AND CenaProdukt.ID_Kontakt=" & IDPartner & " " & _
                        "					LEFT JOIN " & _
                        "					SYSTEM_Kontakty_Indivceny CenaSkupina with (nolock) ON CenaSkupina.ID_Skupina=ListOfProducts.IDSkupina AND CenaSkupina.ID_Kontakt=" & IDPartner & " " & _
                        " 		", Database.Connection)
            Dim dbResult As SqlClient.SqlDataReader = cmd.ExecuteReader()
            While dbResult.Read
                ' Only a positive price counts. A 0 from the fallback, or a stored zero or
                ' negative price, leaves CenaIndividualniNastavena untouched, so Cena ignores it.
                If dbResult("Cena") > 0 Then
                    ListOfProducts.ItemByIDProdukt(dbResult("IDProdukt")).CenaIndividualni = dbResult("Cena")
                    ListOfProducts.ItemByIDProdukt(dbResult("IDProdukt")).CenaIndividualniNastavena = True
                End If
            End While
            Database.Close(dbResult, cmd)
        End Sub

        ''' <summary>
        ''' Loads the promotion price that applies today to each item for partner IDPartner.
        ''' Promotions hang on the parent product: promotion items are joined on IDSkupina, so every
        ''' product under one parent gets the same promotion. A promotion is current when Datum_Od
        ''' is on or before today at midnight and Datum_Do is on or after it. The date is sent as
        ''' dd.MM.yyyy text, which the server has to read as day, month, year.
        ''' </summary>
        Public Shared Sub GetPriceList_ActionPrice(ByRef ListOfProducts As RALMETEC.CatalogItemPriceResult, ByVal IDPartner As Integer)
            Dim sql As String = ""
            sql = sql & "("
            For i As Integer = 1 To ListOfProducts.Count
                ' Each row carries the parent ID, because promotion items reference the parent
                ' product rather than the sold product.
                sql = sql & "SELECT " & ListOfProducts.Item(i).IDProdukt & " as IDProdukt, " & ListOfProducts.Item(i).IDSkupina & " as IDSkupina  UNION "
            Next
            sql = Left(sql, sql.Length - 7)
            sql = sql & ") ListOfProducts "

            ' Nastaveno is 1 when a promotion item matched. Povoleno resolves the partner's state.
            ' With no state row, Stav is taken as -1 (the value of StavAkce._NA), and the
            ' promotion is allowed only if Potvrdit_Odberatele is 0. A Povoleno state allows it,
            ' while a Zakazano state or any other value blocks it. A missing DestUserType falls
            ' back to DestUserTypeType.ALL.
            Dim cmd As New SqlClient.SqlCommand("" & _
                        "SELECT         ListOfProducts.IDProdukt, " & _
                        "               ListOfProducts.IDSkupina , " & _
                        "               CASE WHEN isnull(Akce.ID,0) > 0 THEN 1 ELSE 0 END as Nastaveno ," & _
                        "               isnull(Akce.Cena,0.000) as Cena," & _
                        "               isnull(Akce.DisableMinProfit,0) as DisableMinProfit," & _
                        "               isnull(Akce.DestUserType," & DestUserTypeType.ALL & ") as DestUserType," & _
                        "               isnull(Akce.Nazev, '') as Nazev," & _
                        "               CASE " & _
                        "                   WHEN Akce.Potvrdit_Odberatele=1 AND isnull(StavAkceOdberatel.Stav,-1) = " & StavAkce._NA & " THEN 0 " & _
                        "                   WHEN Akce.Potvrdit_Odberatele=0 AND isnull(StavAkceOdberatel.Stav,-1) = " & StavAkce._NA & " THEN 1 " & _
                        "                   WHEN isnull(StavAkceOdberatel.Stav,-1) = " & StavAkce.Povoleno & " THEN 1 " & _
                        "                   WHEN isnull(StavAkceOdberatel.Stav,-1) = " & StavAkce.Zakazano & " THEN 0 " & _
                        "                ELSE 0 " & _
                        "               END as Povoleno " & _
                        "FROM           " & sql & _
                        "                LEFT JOIN " & _
                        "                (SELECT SKLAD_Produkty_Akce.ID, SKLAD_Produkty_Akce.DestUserType, SKLAD_Produkty_Akce.DisableMinProfit, " & _
                        " SKLAD_Produkty_Akce.Potvrdit_Dodavatele, " & _
                        " SKLAD_Produkty_Akce.Potvrdit_Odberatele, SKLAD_Produkty_Akce.Nazev, SKLAD_Produkty_Akce_Polozky.ID_Produkt, SKLAD_Produkty_Akce_Polozky.Cena FROM  " & _
                        "              (SELECT ID,Potvrdit_Dodavatele,Potvrdit_Odberatele ,Nazev, DestUserType, DisableMinProfit " & _
                        " FROM SKLAD_Produkty_Akce  with (nolock) WHERE Datum_Od<='" & Format(Now, "dd.MM.yyyy") & " 00:00:00' AND Datum_Do>='" & Format(Now, "dd.MM.yyyy") & " 00:00:00' ) SKLAD_Produkty_Akce  " & _
                        "               JOIN " & _
                        "               SKLAD_Produkty_Akce_Polozky with (nolock) ON SKLAD_Produkty_Akce_Polozky.ID_Akce=SKLAD_Produkty_Akce.ID " & _
                        "               ) Akce" & _
                        "                ON ListOfProducts.IDSkupina = Akce.ID_Produkt " & _
                        "               LEFT JOIN " & _
                        "               (SELECT ID, ID_Akce, Stav FROM SKLAD_Produkty_Akce_Odberatele with (nolock) WHERE  ID_Kontakt=" & IDPartner & ") StavAkceOdberatel " & _
                        "               ON Akce.ID = StavAkceOdberatel.ID_Akce " & _
                        "", Database.Connection)
            Dim dbResult As SqlClient.SqlDataReader = cmd.ExecuteReader()
            While dbResult.Read

                ' Both flags arrive as integers from the CASE expressions, and Val(x & "")
                ' converts them without failing on NULL. A product with several current promotions
                ' returns one row per promotion, and each qualifying row overwrites the values
                ' written by the one before it.
                If Val(dbResult("Nastaveno") & "") = 1 And Val(dbResult("Povoleno") & "") = 1 Then

                    ' DestUserType is decided by the sign of IDPartner. A Customer promotion
                    ' applies only to real partners (ID 1 or more), and a Supplier promotion only
                    ' when the ID is 0 or negative. Any other type, including ALL, applies to
                    ' everyone.
                    Select Case CInt(Val(dbResult("DestUserType") & ""))
                        Case TypeOfUser.Customer
                            If IDPartner >= 1 Then
                                ' The four promotion fields are written together, so the name and
                                ' the margin setting always belong to the same promotion row as
                                ' the price.
                                ListOfProducts.ItemByIDProdukt(dbResult("IDProdukt")).CenaAkcni = dbResult("Cena")
                                ListOfProducts.ItemByIDProdukt(dbResult("IDProdukt")).CenaAkcniNastavena = True
                                ListOfProducts.ItemByIDProdukt(dbResult("IDProdukt")).CenaAkcniNazevAkce = Trim(dbResult("Nazev") & "")
                                ' A DisableMinProfit value of 1 sets CenaAkcniVypnoutOchranuMarze.
                                ' Cena then clears all minimum-margin settings on the item when
                                ' the promotion price is used.
                                ListOfProducts.ItemByIDProdukt(dbResult("IDProdukt")).CenaAkcniVypnoutOchranuMarze = IIf(dbResult("DisableMinProfit") = 1, True, False)
                            End If
                        Case TypeOfUser.Supplier
                            If IDPartner <= 0 Then
                                ListOfProducts.ItemByIDProdukt(dbResult("IDProdukt")).CenaAkcni = dbResult("Cena")
                                ListOfProducts.ItemByIDProdukt(dbResult("IDProdukt")).CenaAkcniNastavena = True
                                ListOfProducts.ItemByIDProdukt(dbResult("IDProdukt")).CenaAkcniNazevAkce = Trim(dbResult("Nazev") & "")
                                ListOfProducts.ItemByIDProdukt(dbResult("IDProdukt")).CenaAkcniVypnoutOchranuMarze = IIf(dbResult("DisableMinProfit") = 1, True, False)
                            End If
                        Case Else
                            ListOfProducts.ItemByIDProdukt(dbResult("IDProdukt")).CenaAkcni = dbResult("Cena")
                            ListOfProducts.ItemByIDProdukt(dbResult("IDProdukt")).CenaAkcniNastavena = True
                            ListOfProducts.ItemByIDProdukt(dbResult("IDProdukt")).CenaAkcniNazevAkce = Trim(dbResult("Nazev") & "")
                            ListOfProducts.ItemByIDProdukt(dbResult("IDProdukt")).CenaAkcniVypnoutOchranuMarze = IIf(dbResult("DisableMinProfit") = 1, True, False)
                    End Select

                End If
            End While
            Database.Close(dbResult, cmd)
        End Sub

        ''' <summary>
        ''' Adds the prices of linked products from SKLAD_Produkty_VazaneProdukty to each item's
        ''' Priplatky, on top of the surcharges from GetPriceList_Zarazeni. A linked product counts
        ''' with its price-list price for level IDHladina and area IDArea when ID_Typ is 0 or NULL.
        ''' Otherwise it counts with the Cena stored on the link. Unlike the counter price, there is
        ''' no fallback to area -1 here.
        ''' </summary>
        Public Shared Sub GetPriceList_Priplatky(ByRef ListOfProducts As RALMETEC.CatalogItemPriceResult, ByVal IDHladina As Integer, ByVal IDArea As Integer)
            Dim sql As String = ""
            sql = sql & "("
            For i As Integer = 1 To ListOfProducts.Count
                ' Only product IDs are needed, because the links are found through the owning
                ' product's ID.
                sql = sql & "SELECT " & ListOfProducts.Item(i).IDProdukt & " as IDProdukt  UNION "
            Next
            sql = Left(sql, sql.Length - 7)
            sql = sql & ") ListOfProducts "

            ' The inner query starts from the price rows, attaches links by ID_Produkt_Vazany and
            ' sums per owning product. A linked product without a price row at this level and area
            ' contributes nothing. Products with no links get 0.00 through the outer LEFT JOIN.
            ' For example, links to two parts priced 12 and 3 add 15.
            Dim cmd As New SqlClient.SqlCommand("" & _
                        "SELECT         ListOfProducts.IDProdukt, " & _
                        "               isnull(Priplatky.Cena ,0.00)  as Priplatek " & _
                        " " & _
                        "FROM           " & sql & _
                        "                LEFT JOIN  " & _
                        "        (SELECT sum(CASE WHEN isnull(ID_Typ,0) = 0 THEN isnull(SKLAD_Produkty_Ceny.Cena_Prodejni,0.0) ELSE isnull(SKLAD_Produkty_VazaneProdukty.Cena ,0.0) END ) as Cena ,  " & _
                        "                SKLAD_Produkty_VazaneProdukty.ID_Produkt  " & _
                        "        FROM    (SELECT Cena_Prodejni, " & _
                        "                         ID_Produkt " & _
                        "                 FROM    SKLAD_Produkty_Ceny with (nolock) " & _
                        "                 WHERE   ID_Hladina=" & IDHladina & " AND  " & _
                        "                        isnull(ID_Area,-1)=" & IDArea & " " & _
                        "                ) SKLAD_Produkty_Ceny " & _
                        " " & _
                        "                 LEFT JOIN " & _
                        "                 SKLAD_Produkty_VazaneProdukty with (nolock) " & _
                        "                 ON SKLAD_Produkty_Ceny.ID_Produkt=SKLAD_Produkty_VazaneProdukty.ID_Produkt_Vazany " & _
                        " " & _
                        "                 GROUP BY SKLAD_Produkty_VazaneProdukty.ID_Produkt) Priplatky " & _
                        "       ON ListOfProducts.IDProdukt=Priplatky.ID_Produkt " & _
                        "", Database.Connection)
            Dim dbResult As SqlClient.SqlDataReader = cmd.ExecuteReader()
            While dbResult.Read
                With ListOfProducts.ItemByIDProdukt(dbResult("IDProdukt"))
                    ' Adds rather than assigns, so running this twice on the same items would
                    ' count the linked products twice.
                    .Priplatky += dbResult("Priplatek")
                End With
            End While
            Database.Close(dbResult, cmd)
        End Sub

        ''' <summary>
        ''' Loads margin limits for each item's supplier (IDDodavatel) and classification. Supplier
        ''' margins come from SYSTEM_Kontakty_Ceny_Marze. Level minimums come from
        ''' SYSTEM_Kontakty_Ceny for IDHladina, and reference minimums from the same table for the
        ''' level given by CenoveHladiny.Hladina.IDHladinaReferencni. Each source is searched from
        ''' product name down to the general row with ID_Skupina -1, and the first non-NULL value is
        ''' taken.
        ''' </summary>
        Private Shared Sub GetPriceList_MinimalniMarze(ByVal ListOfProducts As RALMETEC.CatalogItemPriceResult, ByVal IDHladina As Integer)
            Dim sql As String = ""
            ' Read once, before the query is built, so every reference join uses the same level.
            Dim IDHladinaRef As Integer = CenoveHladiny.Hladina.IDHladinaReferencni
            sql = sql & "("
            Dim objProduct As RALMETEC.CatalogItemPrice
            ' Each row carries the product's supplier and the four classification IDs filled by
            ' GetPriceList_Zarazeni, which therefore must run first.
            For i As Integer = 1 To ListOfProducts.Count
                objProduct = ListOfProducts.Item(i)
                If Not objProduct.GlobalniCenovaPolitika Then
                    sql = sql & "SELECT " & objProduct.IDProdukt & " as IDProdukt, " & objProduct.IDDodavatel & " as IDDodavatel , " & objProduct.ZarazeniIDNazev & " as IDNazev, " & objProduct.ZarazeniIDSortiment & " as IDSortiment, " & objProduct.ZarazeniIDPodskupina & " as IDPodskupina , " & objProduct.ZarazeniIDSkupina & " as IDSkupina UNION "
                Else
                    sql = sql & "SELECT " & objProduct.IDProdukt & " as IDProdukt, " & objProduct.IDDodavatel & " as IDDodavatel , " & objProduct.ZarazeniIDNazev & " as IDNazev, " & objProduct.ZarazeniIDSortiment & " as IDSortiment, " & objProduct.ZarazeniIDPodskupina & " as IDPodskupina , " & objProduct.ZarazeniIDSkupina & " as IDSkupina UNION "
                End If
                objProduct = Nothing
            Next
            sql = Left(sql, sql.Length - 7)
            sql = sql & ") ListOfProducts "


            ' All five margin values stay NULL when no tier matches, and the loop below reads NULL
            ' as not set; only TypSlevy falls back to 0. GetMasterProductList sets IDDodavatel to
            ' -1 for suppliers with global pricing, so those products match rows stored under
            ' contact -1.
            Dim cmd As New SqlClient.SqlCommand("" & _
                        "SELECT  ListOfProducts.IDProdukt, " & _
                        "               ListOfProducts.IDDodavatel , " & _
                        "               isnull(Marze_Nazev.Marze_Procenta,isnull(Marze_Sortiment.Marze_Procenta,isnull(Marze_Podskupina.Marze_Procenta,isnull(Marze_Skupina.Marze_Procenta,isnull(Marze_Global.Marze_Procenta,null))))) as Marze_Procenta , " & _
                        "               isnull(Marze_Nazev.Marze_Procenta_Min,isnull(Marze_Sortiment.Marze_Procenta_Min,isnull(Marze_Podskupina.Marze_Procenta_Min,isnull(Marze_Skupina.Marze_Procenta_Min,isnull(Marze_Global.Marze_Procenta_Min,null))))) as Marze_Procenta_Min , " & _
                        "               isnull(Marze_Nazev.Marze_Procenta_Max,isnull(Marze_Sortiment.Marze_Procenta_Max,isnull(Marze_Podskupina.Marze_Procenta_Max,isnull(Marze_Skupina.Marze_Procenta_Max,isnull(Marze_Global.Marze_Procenta_Max,null))))) as Marze_Procenta_Max ,  " & _
                        "               isnull(MarzeMin_Nazev.Marze_Procenta_Min,isnull(MarzeMin_Sortiment.Marze_Procenta_Min,isnull(MarzeMin_Podskupina.Marze_Procenta_Min,isnull(MarzeMin_Skupina.Marze_Procenta_Min,isnull(MarzeMin_Global.Marze_Procenta_Min,null))))) as Marze_Procenta_Min_Hladina,  " & _
                        "               isnull(RefMarzeMin_Nazev.Marze_Procenta_Min,isnull(RefMarzeMin_Sortiment.Marze_Procenta_Min,isnull(RefMarzeMin_Podskupina.Marze_Procenta_Min,isnull(RefMarzeMin_Skupina.Marze_Procenta_Min,isnull(RefMarzeMin_Global.Marze_Procenta_Min,null))))) as Marze_Procenta_Min_Hladina_Ref,  " & _
                        "               isnull(Marze_Nazev.TypSlevy,isnull(Marze_Sortiment.TypSlevy,isnull(Marze_Podskupina.TypSlevy,isnull(Marze_Skupina.TypSlevy,isnull(Marze_Global.TypSlevy,0))))) as TypSlevy " & _
                        "FROM           " & sql & _
                        "                LEFT JOIN " & _
                        "                (SELECT ID, ID_Kontakt, ID_Skupina, Marze_Procenta , Marze_Procenta_Min, Marze_Procenta_Max, TypSlevy FROM SYSTEM_Kontakty_Ceny_Marze with (nolock) WHERE ID_Skupina_Typ=" & CatalogGroup.CatalogGroupEnum.NazeveObchodnichProduktu & ") Marze_Nazev " & _
                        "               ON ListOfProducts.IDNazev = Marze_Nazev.ID_Skupina AND ListOfProducts.IDDodavatel = Marze_Nazev.ID_Kontakt " & _
                        "                LEFT JOIN " & _
                        "                (SELECT ID, ID_Kontakt, ID_Skupina, Marze_Procenta , Marze_Procenta_Min, Marze_Procenta_Max, TypSlevy FROM SYSTEM_Kontakty_Ceny_Marze with (nolock) WHERE ID_Skupina_Typ=" & CatalogGroup.CatalogGroupEnum.Sortimentu & ") Marze_Sortiment " & _
                        "               ON ListOfProducts.IDSortiment = Marze_Sortiment.ID_Skupina AND ListOfProducts.IDDodavatel = Marze_Sortiment.ID_Kontakt " & _
                        "                LEFT JOIN " & _
                        "                (SELECT ID, ID_Kontakt, ID_Skupina, Marze_Procenta , Marze_Procenta_Min, Marze_Procenta_Max, TypSlevy FROM SYSTEM_Kontakty_Ceny_Marze with (nolock) WHERE ID_Skupina_Typ=" & CatalogGroup.CatalogGroupEnum.Podskupiny & ") Marze_Podskupina " & _
                        "               ON ListOfProducts.IDPodskupina = Marze_Podskupina.ID_Skupina AND ListOfProducts.IDDodavatel = Marze_Podskupina.ID_Kontakt " & _
                        "                LEFT JOIN " & _
                        "                (SELECT ID, ID_Kontakt, ID_Skupina, Marze_Procenta , Marze_Procenta_Min, Marze_Procenta_Max, TypSlevy FROM SYSTEM_Kontakty_Ceny_Marze with (nolock) WHERE ID_Skupina_Typ=" & CatalogGroup.CatalogGroupEnum.Skupiny & ") Marze_Skupina " & _
                        "               ON ListOfProducts.IDSkupina = Marze_Skupina.ID_Skupina AND ListOfProducts.IDDodavatel = Marze_Skupina.ID_Kontakt " & _
                        "                LEFT JOIN " & _
                        "                (SELECT ID, ID_Kontakt, ID_Skupina, Marze_Procenta , Marze_Procenta_Min, Marze_Procenta_Max, TypSlevy FROM SYSTEM_Kontakty_Ceny_Marze with (nolock) WHERE ID_Skupina_Typ=" & CatalogGroup.CatalogGroupEnum.Obecna & " AND ID_Skupina=-1) Marze_Global " & _
                        "               ON ListOfProducts.IDDodavatel = Marze_Global.ID_Kontakt " & _
                        "               " & _
                        "                LEFT JOIN " & _
                        "                (SELECT ID, ID_Kontakt, ID_Skupina, Marze_Procenta_Min FROM SYSTEM_Kontakty_Ceny with (nolock) WHERE ID_Hladina=" & IDHladina & "  AND ID_Skupina_Typ=" & CatalogGroup.CatalogGroupEnum.NazeveObchodnichProduktu & ") MarzeMin_Nazev " & _
                        "               ON ListOfProducts.IDNazev = MarzeMin_Nazev.ID_Skupina AND ListOfProducts.IDDodavatel = MarzeMin_Nazev.ID_Kontakt " & _
                        "                LEFT JOIN " & _
                        "                (SELECT ID, ID_Kontakt, ID_Skupina, Marze_Procenta_Min FROM SYSTEM_Kontakty_Ceny with (nolock) WHERE ID_Hladina=" & IDHladina & "  AND ID_Skupina_Typ=" & CatalogGroup.CatalogGroupEnum.Sortimentu & ") MarzeMin_Sortiment " & _
                        "               ON ListOfProducts.IDSortiment = MarzeMin_Sortiment.ID_Skupina AND ListOfProducts.IDDodavatel = MarzeMin_Sortiment.ID_Kontakt " & _
                        "                LEFT JOIN " & _
                        "                (SELECT ID, ID_Kontakt, ID_Skupina, Marze_Procenta_Min FROM SYSTEM_Kontakty_Ceny with (nolock) WHERE ID_Hladina=" & IDHladina & "  AND ID_Skupina_Typ=" & CatalogGroup.CatalogGroupEnum.Podskupiny & ") MarzeMin_Podskupina " & _
                        "               ON ListOfProducts.IDPodskupina = MarzeMin_Podskupina.ID_Skupina AND ListOfProducts.IDDodavatel = MarzeMin_Podskupina.ID_Kontakt " & _
                        "                LEFT JOIN " & _
                        "                (SELECT ID, ID_Kontakt, ID_Skupina, Marze_Procenta_Min  FROM SYSTEM_Kontakty_Ceny with (nolock) WHERE ID_Hladina=" & IDHladina & "  AND ID_Skupina_Typ=" & CatalogGroup.CatalogGroupEnum.Skupiny & ") MarzeMin_Skupina " & _
                        "               ON ListOfProducts.IDSkupina = MarzeMin_Skupina.ID_Skupina AND ListOfProducts.IDDodavatel = MarzeMin_Skupina.ID_Kontakt " & _
                        "                LEFT JOIN " & _
                        "                (SELECT ID, ID_Kontakt, ID_Skupina, Marze_Procenta_Min FROM SYSTEM_Kontakty_Ceny with (nolock) WHERE ID_Hladina=" & IDHladina & "  AND ID_Skupina_Typ=" & CatalogGroup.CatalogGroupEnum.Obecna & " AND ID_Skupina=-1) MarzeMin_Global " & _
                        "               ON ListOfProducts.IDDodavatel = MarzeMin_Global.ID_Kontakt " & _
                        "               " & _
                        "                LEFT JOIN " & _
                        "                (SELECT ID, ID_Kontakt, ID_Skupina, Marze_Procenta_Min FROM SYSTEM_Kontakty_Ceny with (nolock) WHERE ID_Hladina=" & IDHladinaRef & "  AND ID_Skupina_Typ=" & CatalogGroup.CatalogGroupEnum.NazeveObchodnichProduktu & ") RefMarzeMin_Nazev " & _
                        "               ON ListOfProducts.IDNazev = RefMarzeMin_Nazev.ID_Skupina AND ListOfProducts.IDDodavatel = RefMarzeMin_Nazev.ID_Kontakt " & _
                        "                LEFT JOIN " & _
                        "                (SELECT ID, ID_Kontakt, ID_Skupina, Marze_Procenta_Min FROM SYSTEM_Kontakty_Ceny with (nolock) WHERE ID_Hladina=" & IDHladinaRef & "  AND ID_Skupina_Typ=" & CatalogGroup.CatalogGroupEnum.Sortimentu & ") RefMarzeMin_Sortiment " & _
                        "               ON ListOfProducts.IDSortiment = RefMarzeMin_Sortiment.ID_Skupina AND ListOfProducts.IDDodavatel = RefMarzeMin_Sortiment.ID_Kontakt " & _
                        "                LEFT JOIN " & _
                        "                (SELECT ID, ID_Kontakt, ID_Skupina, Marze_Procenta_Min FROM SYSTEM_Kontakty_Ceny with (nolock) WHERE ID_Hladina=" & IDHladinaRef & "  AND ID_Skupina_Typ=" & CatalogGroup.CatalogGroupEnum.Podskupiny & ") RefMarzeMin_Podskupina " & _
                        "               ON ListOfProducts.IDPodskupina = RefMarzeMin_Podskupina.ID_Skupina AND ListOfProducts.IDDodavatel = RefMarzeMin_Podskupina.ID_Kontakt " & _
                        "                LEFT JOIN " & _
                        "                (SELECT ID, ID_Kontakt, ID_Skupina, Marze_Procenta_Min  FROM SYSTEM_Kontakty_Ceny with (nolock) WHERE ID_Hladina=" & IDHladinaRef & "  AND ID_Skupina_Typ=" & CatalogGroup.CatalogGroupEnum.Skupiny & ") RefMarzeMin_Skupina " & _
                        "               ON ListOfProducts.IDSkupina = RefMarzeMin_Skupina.ID_Skupina AND ListOfProducts.IDDodavatel = RefMarzeMin_Skupina.ID_Kontakt " & _
                        "                LEFT JOIN " & _
                        "                (SELECT ID, ID_Kontakt, ID_Skupina, Marze_Procenta_Min FROM SYSTEM_Kontakty_Ceny with (nolock) WHERE ID_Hladina=" & IDHladinaRef & "  AND ID_Skupina_Typ=" & CatalogGroup.CatalogGroupEnum.Obecna & " AND ID_Skupina=-1) RefMarzeMin_Global " & _
                        "               ON ListOfProducts.IDDodavatel = RefMarzeMin_Global.ID_Kontakt " & _
                        "               " & _
                        "", Database.Connection)
            Dim dbResult As SqlClient.SqlDataReader = cmd.ExecuteReader()
            While dbResult.Read
                ' The supplier minimum and maximum margins are set or cleared explicitly for every
                ' row, so a value left on the item from earlier does not survive. The level
                ' minimum below is only ever switched on here, never off.
                If Not IsDBNull(dbResult("Marze_Procenta_Min")) Then
                    ListOfProducts.ItemByIDProdukt(dbResult("IDProdukt")).MinimalniMarze = dbResult("Marze_Procenta_Min")
                    ListOfProducts.ItemByIDProdukt(dbResult("IDProdukt")).MinimalniMarzeNastaveno = True
                Else
                    ListOfProducts.ItemByIDProdukt(dbResult("IDProdukt")).MinimalniMarzeNastaveno = False
                End If
                If Not IsDBNull(dbResult("Marze_Procenta_Max")) Then
                    ListOfProducts.ItemByIDProdukt(dbResult("IDProdukt")).MaximalniMarze = dbResult("Marze_Procenta_Max")
                    ListOfProducts.ItemByIDProdukt(dbResult("IDProdukt")).MaximalniMarzeNastaveno = True
                Else
                    ListOfProducts.ItemByIDProdukt(dbResult("IDProdukt")).MaximalniMarzeNastaveno = False
                End If
                If Not IsDBNull(dbResult("Marze_Procenta_Min_Hladina")) Then
                    ListOfProducts.ItemByIDProdukt(dbResult("IDProdukt")).MinimalniMarzeHladina = dbResult("Marze_Procenta_Min_Hladina")
                    ListOfProducts.ItemByIDProdukt(dbResult("IDProdukt")).MinimalniMarzeHladinaNastaveno = True
                End If
                ' TypSlevy decides in Cena whether the catalog discount formula is used.
                ListOfProducts.ItemByIDProdukt(dbResult("IDProdukt")).TypSlevy = dbResult("TypSlevy")
                ' 02.08.2011 cena pultovni se bude prepocitavat z minimalnich marzi
                If Not IsDBNull(dbResult("Marze_Procenta_Min")) Then
                    ListOfProducts.ItemByIDProdukt(dbResult("IDProdukt")).MinimalniMarzeReferencni = dbResult("Marze_Procenta_Min")
                End If

                ' The reference minimum is then lowered to the reference level's minimum when that
                ' is smaller. A supplier minimum of 15 with a reference minimum of 12 gives 12,
                ' while a reference minimum of 18 leaves 15. Without a supplier minimum, the
                ' comparison is made against the value the item already holds.
                If Not IsDBNull(dbResult("Marze_Procenta_Min_Hladina_Ref")) Then
                    If dbResult("Marze_Procenta_Min_Hladina_Ref") < ListOfProducts.ItemByIDProdukt(dbResult("IDProdukt")).MinimalniMarzeReferencni Then
                        ListOfProducts.ItemByIDProdukt(dbResult("IDProdukt")).MinimalniMarzeReferencni = dbResult("Marze_Procenta_Min_Hladina_Ref")
                    End If
                End If

            End While
            Database.Close(dbResult, cmd)

        End Sub

        ''' <summary>
        ''' Fills the fields that every later loader depends on. These are the parent (IDSkupina),
        ''' supplier, controlling product and controlling supplier, the two discount methods, the
        ''' global pricing flag, and the product and group purchase prices. It must run first in
        ''' Cena. Instead of an inline table, it filters SKLAD_Produkty with ID=a OR ID=b and so on,
        ''' so a duplicated ID returns only one row.
        ''' </summary>
        Private Shared Sub GetMasterProductList(ByRef ListOfProducts As RALMETEC.CatalogItemPriceResult)
            Dim sql As String = ""
            For i As Integer = 1 To ListOfProducts.Count
                sql = sql & "ID=" & ListOfProducts.Item(i).IDProdukt & " OR "
            Next
            ' Drops the trailing " OR " (four characters). Like the UNION lists, this needs at
            ' least one item.
            sql = Left(sql, sql.Length - 4)

            ' The inner select limits the work to the requested products before the joins to
            ' suppliers, sibling products and parent rows.
            Dim InnerSelect As String = "(SELECT ID, ID_Parent, ID_Dodavatel, ExtraIndivCeny, Cena_Nakupni FROM  SKLAD_Produkty with (nolock) WHERE " & sql & ")"
            ' For a supplier without global pricing, the controlling product is the product itself
            ' when ExtraIndivCeny is 1. Otherwise, if the supplier's TvorbaCen_Podle is 0, it is
            ' the sibling under the same parent (ID_Level 2) supplied by the supplier's
            ' ID_RidiciDodavatel, falling back to the product itself. Example: product 500 under
            ' parent 40 from supplier 7, whose controlling supplier 9 sells 510 under 40, gets 510
            ' and supplier 9. With global pricing, the controlling product is the parent and both
            ' supplier IDs become -1.
            Dim sqlquery As String = "" & _
                                     "SELECT             Produkty.ID ," & _
                                     "           Produkty.ID_Parent as IDSkupina ," & _
                                     "           CASE WHEN isnull(Dodavatele.Price_GlobalPricing,0) = 0 THEN Produkty.ID_Dodavatel ELSE -1 END as IDDodavatel ," & _
                                     "           isnull(Produkty.Cena_Nakupni,0.0)  as Nakupni_Cena ," & _
                                     "           isnull(Skupiny.Cena_Nakupni,0.0)  as Nakupni_Cena_Skupina ," & _
                                     "           isnull(Dodavatele.Price_GlobalPricing,0) as GlobalPricing ," & _
                                     "           CASE WHEN isnull(Dodavatele.Price_GlobalPricing,0) = 0 THEN isnull(" & _
                                     "           CASE " & _
                                     "               WHEN isnull(Produkty.ExtraIndivCeny,0)=1 THEN Produkty.ID" & _
                                     "               WHEN isnull(Produkty.ExtraIndivCeny,0)=0 AND Dodavatele.VlastniNastaveni=0 THEN ProduktyRidici.ID" & _
                                     "           END , Produkty.ID) ELSE Produkty.ID_Parent END as IDProduktRidici," & _
                                     "           CASE WHEN isnull(Dodavatele.Price_GlobalPricing,0) = 0 THEN  isnull(" & _
                                     "           CASE " & _
                                     "               WHEN isnull(Produkty.ExtraIndivCeny,0)=1 THEN Produkty.ID_Dodavatel" & _
                                     "               WHEN isnull(Produkty.ExtraIndivCeny,0)=0 AND Dodavatele.VlastniNastaveni=0 THEN ProduktyRidici.ID_Dodavatel" & _
                                     "           END , Produkty.ID_Dodavatel) " & _
                                     " ELSE -1 END as IDDodavatelRidici," & _
                                     "           CASE WHEN isnull(Dodavatele.Price_GlobalPricing,0) = 0 THEN  CASE WHEN isnull(Dodavatele.TvorbaCen_DeditSlevy_Zakladni,0)=1 AND isnull(Produkty.ExtraIndivCeny,0)=0 AND isnull(ProduktyRidici.ID,-1) > 0 THEN " & RALMETEC.CatalogItemPrice.ZpusobyStanoveniZakladniSlevy.SlevaRidicihoProduktu & " ELSE " & RALMETEC.CatalogItemPrice.ZpusobyStanoveniZakladniSlevy.SlevaProdavanehoProduktu & " END ELSE " & RALMETEC.CatalogItemPrice.ZpusobyStanoveniZakladniSlevy.SlevaRidicihoProduktu & " END as StanoveniZakladniSlevy ," & _
                                     "          CASE WHEN isnull(Dodavatele.Price_GlobalPricing,0) = 0 THEN  CASE WHEN isnull(Dodavatele.TvorbaCen_DeditSlevy,0)=1 AND isnull(Produkty.ExtraIndivCeny,0)=0 AND isnull(ProduktyRidici.ID,-1) > 0 THEN " & RALMETEC.CatalogItemPrice.ZpusobyStanoveniDodatecneSlevy.SlevaRidicihoProduktu & " ELSE " & RALMETEC.CatalogItemPrice.ZpusobyStanoveniDodatecneSlevy.SlevaProdavanehoProduktu & " END ELSE " & RALMETEC.CatalogItemPrice.ZpusobyStanoveniDodatecneSlevy.SlevaRidicihoProduktu & " END as StanoveniDodatecneSlevy " & _
                                     "FROM       " & InnerSelect & " Produkty" & _
                                     "            LEFT JOIN " & _
                                     "           (SELECT ID, isnull(TvorbaCen_Podle,0) as VlastniNastaveni ,ID_RidiciDodavatel, TvorbaCen_DeditSlevy_Zakladni, TvorbaCen_DeditSlevy, Price_GlobalPricing FROM  SYSTEM_Kontakty with (nolock)) Dodavatele" & _
                                     "           ON Produkty.ID_Dodavatel=Dodavatele.ID" & _
                                     "           LEFT JOIN " & _
                                     "            (SELECT ID, ID_Parent, ID_Dodavatel FROM  SKLAD_Produkty with (nolock) WHERE ID_Level=2) ProduktyRidici" & _
                                     "           ON ProduktyRidici.ID_Parent=Produkty.ID_Parent AND Dodavatele.ID_RidiciDodavatel=ProduktyRidici.ID_Dodavatel" & _
                                     "           LEFT JOIN " & _
                                     "            (SELECT ID, Cena_Nakupni FROM  SKLAD_Produkty with (nolock) WHERE ID_Level=1) Skupiny" & _
                                     "           ON Produkty.ID_Parent=Skupiny.ID" & _
                                     "           " & _
                                     ""
            ' The two discount methods point to the controlling product only when three things
            ' hold. The supplier inherits that kind of discount (TvorbaCen_DeditSlevy_Zakladni or
            ' TvorbaCen_DeditSlevy is 1), the product has no ExtraIndivCeny, and a controlling
            ' sibling was found. Under global pricing both methods always point to the controlling
            ' product, which is then the parent.
            Dim cmd As New SqlClient.SqlCommand(sqlquery, Database.Connection)
            Dim dbResult As SqlClient.SqlDataReader = cmd.ExecuteReader()
            While dbResult.Read
                ' Any non-zero Price_GlobalPricing counts as global here, and Val(x & "") maps
                ' NULL to 0.
                ListOfProducts.ItemByIDProdukt(dbResult("ID")).GlobalniCenovaPolitika = IIf(Val(dbResult("GlobalPricing") & "") = 0, False, True)
                ' These IDs become the values that the later loaders put into their inline tables.
                ListOfProducts.ItemByIDProdukt(dbResult("ID")).IDProduktRidici = Val(dbResult("IDProduktRidici") & "")
                ListOfProducts.ItemByIDProdukt(dbResult("ID")).IDDodavatel = Val(dbResult("IDDodavatel") & "")
                ListOfProducts.ItemByIDProdukt(dbResult("ID")).IDDodavatelRidici = Val(dbResult("IDDodavatelRidici") & "")
                ' IDSkupina holds the parent product ID, which the classification, individual
                ' price and promotion loaders join on.
                ListOfProducts.ItemByIDProdukt(dbResult("ID")).IDSkupina = Val(dbResult("IDSkupina") & "")

                ' A product that is its own controlling product always uses its own discounts,
                ' whatever the supplier settings returned. The value written for both methods is
                ' SlevaProdavanehoProduktu from this class's StanoveniZakladniSlevy enum, which is
                ' 1.
                ListOfProducts.ItemByIDProdukt(dbResult("ID")).StanoveniZakladniSlevy = IIf(dbResult("ID") = Val(dbResult("IDProduktRidici") & ""), Zakaznika.StanoveniZakladniSlevy.SlevaProdavanehoProduktu, Val(dbResult("StanoveniZakladniSlevy") & ""))
                ListOfProducts.ItemByIDProdukt(dbResult("ID")).StanoveniDodatecneSlevy = IIf(dbResult("ID") = Val(dbResult("IDProduktRidici") & ""), Zakaznika.StanoveniZakladniSlevy.SlevaProdavanehoProduktu, Val(dbResult("StanoveniDodatecneSlevy") & ""))

                ' The product and group purchase prices feed the base price in Cena. The group
                ' price is used only for global pricing when group margin protection is
                ' configured.
                ListOfProducts.ItemByIDProdukt(dbResult("ID")).CenaNakupni_Produktu = dbResult("Nakupni_Cena")
                ListOfProducts.ItemByIDProdukt(dbResult("ID")).CenaNakupni_Skupina = dbResult("Nakupni_Cena_Skupina")

            End While
            Database.Close(dbResult, cmd)
        End Sub

        ''' <summary>
        ''' Prices a single product without the e-shop day discount.
        ''' </summary>
        Public Shared Function Cena(ByVal IDZakaznik As Integer, ByVal IDProdukt As Integer) As RALMETEC.CatalogItemPrice
            Return Zakaznika.Cena(IDZakaznik, IDProdukt, False)
        End Function

        ''' <summary>
        ''' Wraps the product in a one-element Collection and returns the only item of the batch
        ''' result.
        ''' </summary>
        Public Shared Function Cena(ByVal IDZakaznik As Integer, ByVal IDProdukt As Integer, ByVal UseEshopDiscount As Boolean) As RALMETEC.CatalogItemPrice
            Dim ProductIDs As New Collection
            ProductIDs.Add(IDProdukt)
            Return Zakaznika.Cena(IDZakaznik, ProductIDs, UseEshopDiscount).Item(1)
        End Function

        ''' <summary>
        ''' Builds the final price of each requested product for customer IDZakaznik. The customer's
        ''' price level, area and pricing mode are read once, the nine loaders fill the items, and
        ''' the loop below computes each selling price from them. UseEshopDiscount adds the current
        ''' day's e-shop discount, but only in the ordinary discount branch of the Rabat_z_MOC mode.
        ''' </summary>
        Public Shared Function Cena(ByVal IDZakaznik As Integer, ByVal ProductIDs As Collection, ByVal UseEshopDiscount As Boolean) As RALMETEC.CatalogItemPriceResult
            ' An empty request returns an empty result before any SQL is built. The loaders rely
            ' on this, because their string trimming needs at least one item.
            If ProductIDs.Count = 0 Then
                Return New RALMETEC.CatalogItemPriceResult
            End If


            Dim objCatalogItemPriceResult As RALMETEC.CatalogItemPriceResult
            Dim IDProduct As Integer
            Dim IDHladina As Integer
            Dim IDArea As Integer
            Dim i As Integer
            Dim objCena As RALMETEC.CatalogItemPrice
            Dim void As New Collection
            Dim zCena_ProdukuNaOstro As Double
            Dim mSleva As Double

            ' Level, area and pricing mode are properties of the customer. They are read once per
            ' call and shared by every item of the batch.
            IDHladina = Partneri.Partner.CenovaHladina(IDZakaznik)
            IDArea = Partneri.Partner.CenovaOblast(IDZakaznik)
            Dim CenovyRezim As Partneri.Partner.CenovyRezimZakaznika = Partneri.Partner.CenovyRezim(IDZakaznik)
            Dim EshopDiscount As Double

            ' inicializace objektu
            objCatalogItemPriceResult = New RALMETEC.CatalogItemPriceResult
            ' Items are created in the order of the given IDs, and later lookups find them again
            ' by product ID.
            For Each IDProduct In ProductIDs
                objCatalogItemPriceResult.Add(New RALMETEC.CatalogItemPrice(IDProduct))
            Next

            ' nacteni cen
            GetMasterProductList(objCatalogItemPriceResult)
            ' The call order matters. GetMasterProductList supplies the parent, controlling
            ' product and suppliers. The classification must exist before the discount and margin
            ' loaders run. The counter price from GetPriceList_EndPrice is the starting point for
            ' every later step, and surcharges are added last.
            GetPriceList_Zarazeni(objCatalogItemPriceResult)
            GetPriceList_EndPrice(objCatalogItemPriceResult, IDArea)
            GetPriceList_IndividualPrice(objCatalogItemPriceResult, IDZakaznik)
            GetPriceList_DiscountDefault(objCatalogItemPriceResult, IDHladina, IDArea)
            GetPriceList_DiscountAdditional(objCatalogItemPriceResult, IDZakaznik, IDHladina)
            GetPriceList_ActionPrice(objCatalogItemPriceResult, IDZakaznik)
            GetPriceList_MinimalniMarze(objCatalogItemPriceResult, IDHladina)
            GetPriceList_Priplatky(objCatalogItemPriceResult, IDHladina, IDArea)

            ' Stays 0 unless requested. DenniSleva_Eshop itself returns 0 when neither a weekday
            ' discount nor the all-days discount is enabled.
            EshopDiscount = 0
            If UseEshopDiscount Then
                EshopDiscount = DenniSleva_Eshop()
            End If
            ' Read once for the whole batch. It decides whether products under global pricing
            ' measure margins against the group's purchase price.
            Dim OchranaMarzeSkupiny As Setting.SettingForSkladProdukty.OchranaMinMarzeSkupiny = Setting.SettingForSkladProdukty.OchranaMinimalniMarzeSkupiny

            'nacteni ceny podle dalsich kriterii a vypocet konecne ceny


            For i = 1 To objCatalogItemPriceResult.Count
                objCena = objCatalogItemPriceResult.Item(i)
                ' Reset for each item so that a base price from the previous product cannot carry
                ' over.
                zCena_ProdukuNaOstro = 0
                ' This is the base for all margin checks below: normally the product's purchase
                ' price. Under global pricing with ProtiNCSkupiny protection, the group's purchase
                ' price is used if it is positive, and the product's otherwise. A base of 0 turns
                ' off the catalog formula and every margin check, since they all require it to be
                ' above 0.
                If objCena.GlobalniCenovaPolitika Then
                    If OchranaMarzeSkupiny = Setting.SettingForSkladProdukty.OchranaMinMarzeSkupiny.ProtiNCSkupiny Then
                        If objCena.CenaNakupni_Skupina > 0 Then
                            zCena_ProdukuNaOstro = objCena.CenaNakupni_Skupina
                        Else
                            zCena_ProdukuNaOstro = objCena.CenaNakupni_Produktu ' jestlize nema vyplnenou cenu skupina, tak se vezme zase cena produktu jako vstupni kritérium
                        End If

                    Else
                        zCena_ProdukuNaOstro = objCena.CenaNakupni_Produktu
                    End If
                Else
                    zCena_ProdukuNaOstro = objCena.CenaNakupni_Produktu
                End If


                ' In the Rabat_z_MOC mode, prices start from the counter price and are lowered by
                ' discounts. They are then bounded, in this order, by the minimum margin, the
                ' counter price, the maximum margin and the minimum customer discount.
                If CenovyRezim = Partneri.Partner.CenovyRezimZakaznika.Rabat_z_MOC Then
                    ' cenotvorba podle rabatu

                    If objCena.TypSlevy = InterfaceDefinition.Enums.TypSlevy.KatalogovaSleva And zCena_ProdukuNaOstro > 0 And objCena.CenaPultova > zCena_ProdukuNaOstro And IDHladina > 0 Then

                        ' vlozeni rabatu do pultovni ceny = cena nakupni + podil slev z rozdilu pultovni a nakupni ceny

                        ' procentualni zmena pultovni ceny vuci cene nakupni ( o kolik % je pultovni cena vyssi nez nakupni)
                        mSleva = 100 / zCena_ProdukuNaOstro * (objCena.CenaPultova - zCena_ProdukuNaOstro)

                        ' suma vsech slev, ktere se podilely na konecne cene
                        Dim Sleva As Double
                        ' Catalog formula: the summed discount is the percentage of the markup,
                        ' between purchase and counter price, that is kept on top of the purchase
                        ' price. Example: base 100, counter 150 and discounts 25 + 15 give 100 +
                        ' 50 × 40 / 100 = 120, RabatCelkem 20 and mSleva 50. The e-shop discount
                        ' is not added on this path, and the formula needs a positive price level.
                        Sleva = objCena.RabatZakladni + objCena.RabatDodatecny + objCena.RabatMnozstevni + objCena.RabatSpecialni

                        ' prepocitam celkovou zmenu ceny produktu s uvazenim vsech slev (rabat)
                        objCena.CenaProdejni = zCena_ProdukuNaOstro + (objCena.CenaPultova - zCena_ProdukuNaOstro) / 100 * Sleva
                        ' The result is then expressed as one special discount off the counter
                        ' price. The individual parts are zeroed, so RabatCelkem still equals the
                        ' sum of the parts.
                        objCena.RabatCelkem = (100 / objCena.CenaPultova) * (objCena.CenaPultova - objCena.CenaProdejni)
                        objCena.RabatSpecialni = objCena.RabatCelkem

                        objCena.RabatZakladni = 0
                        objCena.RabatDodatecny = 0
                        objCena.RabatMnozstevni = 0

                        ' PodilMarze keeps the discount sum used as the markup share. The two
                        ' total-margin fields report the full markup before that share is applied.
                        objCena.PodilMarze = Sleva
                        objCena.CelkovaMarzeProcenta = mSleva ' navyseni pultovni ceny vuci nakupni cene (zCena_ProdukuNaOstro) v %
                        objCena.CelkovaMarzeCastka = objCena.CenaPultova - zCena_ProdukuNaOstro 'castka pultovniho navyseni vuci nakupni cene

                    Else
                        ' Ordinary discounts: the e-shop day discount is added to the additional
                        ' part, then all four parts are summed and taken off the counter price.
                        ' Example: a counter price of 200 with discounts of 10 and 5 gives
                        ' RabatCelkem 15 and a price of 170.
                        objCena.RabatDodatecny = IIf(UseEshopDiscount = False, objCena.RabatDodatecny, objCena.RabatDodatecny + EshopDiscount)
                        objCena.RabatCelkem = objCena.RabatZakladni + objCena.RabatDodatecny + objCena.RabatMnozstevni + objCena.RabatSpecialni
                        objCena.CenaProdejni = objCena.CenaPultova - ((objCena.CenaPultova / 100) * objCena.RabatCelkem)
                    End If

                    ' kontrola vuci minimalni marzi (pouze u katalogovych cen)
                    ' pokud je pultovni cena nizsi nez nakupni cena, nastavi se cena podle minimalni marze

                    If objCena.CenaPultova < zCena_ProdukuNaOstro Then


                        ' When the counter price is below the purchase price, the first minimum
                        ' margin that is set replaces both prices with the base plus that margin,
                        ' so the discount becomes 0. The customer minimum comes before the level
                        ' minimum, which comes before the supplier minimum. Example: base 100 and
                        ' a customer minimum of 8 give 108 for both prices. If no minimum is set,
                        ' both prices stay below the base.
                        If objCena.MinimalniMarzeZakaznikNastaveno Then

                            objCena.CenaProdejni = zCena_ProdukuNaOstro + ((zCena_ProdukuNaOstro / 100) * objCena.MinimalniMarzeZakaznik)
                            ' The counter price is raised to the same value, so the later
                            ' counter-price ceiling keeps this price.
                            objCena.CenaPultova = objCena.CenaProdejni
                            ' With counter price and selling price equal, this always computes 0.
                            objCena.RabatCelkem = (100 / objCena.CenaPultova) * (objCena.CenaPultova - objCena.CenaProdejni)
                            objCena.RabatSpecialni = objCena.RabatCelkem

                            objCena.RabatZakladni = 0
                            objCena.RabatDodatecny = 0
                            objCena.RabatMnozstevni = 0

                            ' The Pouzito flags tell the caller which limit set the final price.
                            ' This method only ever sets them to True.
                            objCena.MinimalniMarzeZakaznikPouzito = True


                        ElseIf objCena.MinimalniMarzeHladinaNastaveno Then


                            objCena.CenaProdejni = zCena_ProdukuNaOstro + ((zCena_ProdukuNaOstro / 100) * objCena.MinimalniMarzeHladina)
                            objCena.CenaPultova = objCena.CenaProdejni
                            objCena.RabatCelkem = (100 / objCena.CenaPultova) * (objCena.CenaPultova - objCena.CenaProdejni)
                            objCena.RabatSpecialni = objCena.RabatCelkem

                            objCena.RabatZakladni = 0
                            objCena.RabatDodatecny = 0
                            objCena.RabatMnozstevni = 0

                            objCena.MinimalniMarzeHladinaPouzito = True


                        ElseIf objCena.MinimalniMarzeNastaveno Then
                            '' pokud je pultovni cena je nizsi nez nakup cena, tak je pultovni a prodejni cena = minimalni marzi

                            objCena.CenaProdejni = zCena_ProdukuNaOstro + ((zCena_ProdukuNaOstro / 100) * objCena.MinimalniMarze)
                            objCena.CenaPultova = objCena.CenaProdejni
                            objCena.RabatCelkem = (100 / objCena.CenaPultova) * (objCena.CenaPultova - objCena.CenaProdejni)
                            objCena.RabatSpecialni = objCena.RabatCelkem

                            objCena.RabatZakladni = 0
                            objCena.RabatDodatecny = 0
                            objCena.RabatMnozstevni = 0

                            objCena.MinimalniMarzePouzito = True
                        End If
                    End If

                    ' kontrola prodejni ceny vuci minimalni marzi

                    If zCena_ProdukuNaOstro > 0 And objCena.CenaPultova > 0 And objCena.MinimalniMarzeZakaznikNastaveno Then
                        ' The margin of the selling price over the base, in percent, is 100 / base
                        ' × price − 100. Because of ElseIf, only the first minimum that is set
                        ' gets tested, so a customer minimum of 3 overrides a supplier minimum of
                        ' 10. Example: base 100, price 105 and customer minimum 8 give 5 < 8, so
                        ' the price is raised to 108 and the discount is recomputed against the
                        ' counter price.
                        If 100 / zCena_ProdukuNaOstro * objCena.CenaProdejni - 100 < objCena.MinimalniMarzeZakaznik Then

                            objCena.CenaProdejni = zCena_ProdukuNaOstro + ((zCena_ProdukuNaOstro / 100) * objCena.MinimalniMarzeZakaznik)
                            ' The discount is recomputed against the unchanged counter price. It
                            ' becomes negative if the raised price exceeds the counter price, and
                            ' the ceiling step that follows removes that case.
                            objCena.RabatCelkem = (100 / objCena.CenaPultova) * (objCena.CenaPultova - objCena.CenaProdejni)
                            objCena.RabatSpecialni = objCena.RabatCelkem

                            objCena.RabatZakladni = 0
                            objCena.RabatDodatecny = 0
                            objCena.RabatMnozstevni = 0
                            objCena.MinimalniMarzeZakaznikPouzito = True

                        End If

                    ElseIf zCena_ProdukuNaOstro > 0 And objCena.CenaPultova > 0 And objCena.MinimalniMarzeHladinaNastaveno Then
                        ' The level minimum is checked only when no customer minimum is set.
                        If 100 / zCena_ProdukuNaOstro * objCena.CenaProdejni - 100 < objCena.MinimalniMarzeHladina Then

                            objCena.CenaProdejni = zCena_ProdukuNaOstro + ((zCena_ProdukuNaOstro / 100) * objCena.MinimalniMarzeHladina)
                            objCena.RabatCelkem = (100 / objCena.CenaPultova) * (objCena.CenaPultova - objCena.CenaProdejni)
                            objCena.RabatSpecialni = objCena.RabatCelkem

                            objCena.RabatZakladni = 0
                            objCena.RabatDodatecny = 0
                            objCena.RabatMnozstevni = 0
                            objCena.MinimalniMarzeHladinaPouzito = True

                        End If
                    ElseIf zCena_ProdukuNaOstro > 0 And objCena.CenaPultova > 0 And objCena.MinimalniMarzeNastaveno Then
                        ' The supplier minimum is checked only when neither a customer nor a level
                        ' minimum is set.
                        If 100 / zCena_ProdukuNaOstro * objCena.CenaProdejni - 100 < objCena.MinimalniMarze Then

                            objCena.CenaProdejni = zCena_ProdukuNaOstro + ((zCena_ProdukuNaOstro / 100) * objCena.MinimalniMarze)
                            objCena.RabatCelkem = (100 / objCena.CenaPultova) * (objCena.CenaPultova - objCena.CenaProdejni)
                            objCena.RabatSpecialni = objCena.RabatCelkem

                            objCena.RabatZakladni = 0
                            objCena.RabatDodatecny = 0
                            objCena.RabatMnozstevni = 0
                            objCena.MinimalniMarzePouzito = True
                        End If
                    End If

                    ' The counter price is a ceiling that overrides a minimum margin raised above
                    ' it. Base 100, counter 104 and minimum 8 give 108, which is cut back to 104
                    ' with every discount part at 0.
                    If objCena.CenaProdejni > objCena.CenaPultova Then
                        objCena.CenaProdejni = objCena.CenaPultova
                        objCena.RabatCelkem = 0
                        objCena.RabatSpecialni = 0

                        objCena.RabatZakladni = 0
                        objCena.RabatDodatecny = 0
                        objCena.RabatMnozstevni = 0
                    End If


                    ' volitelne , maximalni marze
                    If zCena_ProdukuNaOstro > 0 And objCena.CenaPultova > 0 And objCena.MaximalniMarzeNastaveno Then
                        ' The maximum margin is checked after the ceiling and can only lower the
                        ' price. Example: base 100, price 140 and maximum 30 give 40 > 30, so the
                        ' price becomes 130.
                        If 100 / zCena_ProdukuNaOstro * objCena.CenaProdejni - 100 > objCena.MaximalniMarze Then

                            objCena.CenaProdejni = zCena_ProdukuNaOstro + ((zCena_ProdukuNaOstro / 100) * objCena.MaximalniMarze)
                            objCena.RabatCelkem = (100 / objCena.CenaPultova) * (objCena.CenaPultova - objCena.CenaProdejni)
                            objCena.RabatSpecialni = objCena.RabatCelkem

                            objCena.RabatZakladni = 0
                            objCena.RabatDodatecny = 0
                            objCena.RabatMnozstevni = 0
                            objCena.MaximalniMarzePouzito = True

                        End If
                    End If


                    ' volitelne , kontrola vuci minimalnimu rabatu zakaznika
                    If objCena.CenaPultova > 0 And objCena.MinimalniRabatZakaznikNastaveno Then
                        ' The minimum customer discount is checked last. If the total discount is
                        ' below it, the whole discount is replaced by that minimum taken off the
                        ' counter price. Example: counter 200, total discount 4 and minimum 10
                        ' give 180.
                        If objCena.RabatCelkem < objCena.MinimalniRabatZakaznik Then
                            objCena.RabatZakladni = 0
                            objCena.RabatDodatecny = 0
                            objCena.RabatMnozstevni = 0
                            ' The minimum becomes the special part and the other parts are zeroed,
                            ' so RabatCelkem equals it exactly.
                            objCena.RabatSpecialni = objCena.MinimalniRabatZakaznik
                            objCena.RabatCelkem = objCena.RabatZakladni + objCena.RabatDodatecny + objCena.RabatMnozstevni + objCena.RabatSpecialni
                            objCena.CenaProdejni = objCena.CenaPultova - ((objCena.CenaPultova / 100) * objCena.RabatCelkem)
                            ' jestlize byl pritazen minimalni rabat zakaznika, tak konecna cena muze byt nizsi nez minimalni marze, minimalni marze tuto cenu nezmeni
                            objCena.MinimalniRabatZakaznikPouzito = True

                        End If
                    End If

                ElseIf CenovyRezim = Partneri.Partner.CenovyRezimZakaznika.Marze_k_NC Then
                    '' cenotvorba podle navysovaci marze a NC
                    If zCena_ProdukuNaOstro > 0 And objCena.MarzeProVypocet_zNC > 0 Then
                        ' Marze_k_NC mode: the selling price is the base raised by
                        ' MarzeProVypocet_zNC percent; for example, base 80 and markup 25 give
                        ' 100. Without a positive base and markup, the prices stay as loaded. Any
                        ' other pricing mode also keeps the loaded counter price as the selling
                        ' price.
                        objCena.CenaProdejni = zCena_ProdukuNaOstro + ((zCena_ProdukuNaOstro / 100) * objCena.MarzeProVypocet_zNC)

                        ' With no counter price, the computed price becomes the counter price as
                        ' well. Otherwise the discount is measured against the counter price and
                        ' turns negative when the price is above it: counter 120 and price 100
                        ' give 16.67, while counter 90 gives −11.11.
                        If objCena.CenaPultova = 0 Then
                            objCena.CenaPultova = objCena.CenaProdejni
                            ' Selling and counter price are now equal, so the discount is 0.
                            objCena.RabatCelkem = 0
                            objCena.RabatSpecialni = 0

                        Else
                            objCena.RabatCelkem = (100 / objCena.CenaPultova) * (objCena.CenaPultova - objCena.CenaProdejni)
                            objCena.RabatSpecialni = objCena.RabatCelkem

                        End If

                        ' In this mode the loaded discount parts are dropped. Only the special
                        ' part reflects the distance to the counter price.
                        objCena.RabatZakladni = 0
                        objCena.RabatDodatecny = 0
                        objCena.RabatMnozstevni = 0

                    End If

                End If

                ' AKCE pro katalogové ceny
                ' jestlize je akce nizsi nez prodejni cena, projevi se akce i na cenu pultovni

                If objCena.CenaAkcniNastavena Then
                    ' A promotion is applied only when it is positive and either cheaper than the
                    ' current selling price or no selling price exists. It then also becomes the
                    ' counter price, so every discount is 0. Example: selling price 170 and
                    ' promotion 150 give 150 for both. A promotion of 180 is not applied, but
                    ' CenaAkcniNastavena stays True.
                    If objCena.CenaAkcni > 0 And (objCena.CenaAkcni < objCena.CenaProdejni Or objCena.CenaProdejni = 0) Then
                        objCena.CenaPultova = objCena.CenaAkcni
                        objCena.CenaProdejni = objCena.CenaAkcni
                        objCena.RabatZakladni = 0
                        objCena.RabatDodatecny = 0
                        objCena.RabatMnozstevni = 0
                        objCena.RabatSpecialni = 0
                        ' Summing four zeros keeps RabatCelkem consistent with its parts.
                        objCena.RabatCelkem = objCena.RabatZakladni + objCena.RabatDodatecny + objCena.RabatMnozstevni + objCena.RabatSpecialni

                        ' With margin protection turned off, the minimum-margin flags and values
                        ' are cleared on the item, so later readers of the returned item see no
                        ' minimums.
                        If objCena.CenaAkcniVypnoutOchranuMarze Then
                            objCena.MinimalniMarzeHladinaNastaveno = False
                            objCena.MinimalniMarzeNastaveno = False
                            objCena.MinimalniMarzeZakaznikNastaveno = False

                            objCena.MinimalniMarze = 0
                            objCena.MinimalniMarzeHladina = 0
                            objCena.MinimalniMarzeReferencni = 0
                            objCena.MinimalniMarzeZakaznik = 0
                        End If
                    End If
                End If


                ' INDIVIDUALNI CENY
                'kontrola podminek indiviudalniCena
                If objCena.CenaIndividualniNastavena Then
                    ' When a promotion flag is also present, the individual price wins only if it
                    ' is lower than the promotion price, and then no minimum-margin check runs.
                    ' Example: promotion 150 and individual 140 give 140 and clear the promotion
                    ' flag, while an individual price of 160 leaves the current price. The
                    ' comparison uses the promotion price even when that promotion was not applied
                    ' above.
                    If objCena.CenaAkcniNastavena Then
                        '' pokud existuji indivudalni ceny a ceny po akci, tak porovnat (vybrat cenu nizsi)
                        If objCena.CenaAkcni > objCena.CenaIndividualni Then
                            objCena.CenaAkcniNastavena = False
                            ' Clearing CenaAkcniNastavena tells the caller that the promotion no
                            ' longer sets the price.
                            objCena.CenaProdejni = objCena.CenaIndividualni
                            objCena.RabatZakladni = 0
                            objCena.RabatDodatecny = 0
                            objCena.RabatMnozstevni = 0
                            ' Measured against the counter price, which an applied promotion has
                            ' already replaced with the promotion price.
                            objCena.RabatSpecialni = 100 / (objCena.CenaPultova) * (objCena.CenaPultova - objCena.CenaProdejni)
                            objCena.RabatCelkem = objCena.RabatZakladni + objCena.RabatDodatecny + objCena.RabatMnozstevni + objCena.RabatSpecialni
                        End If
                    Else

                        ' Without a promotion, the individual price replaces the selling price
                        ' outright. Unlike the discount path, it is not capped by the counter
                        ' price, but the minimum-margin checks below can still raise it.
                        objCena.CenaProdejni = objCena.CenaIndividualni
                        objCena.RabatZakladni = 0
                        objCena.RabatDodatecny = 0
                        objCena.RabatMnozstevni = 0
                        ' With a counter price of 0, this Double division gives an infinite value
                        ' instead of throwing, and the 9999 limit below then replaces it.
                        objCena.RabatSpecialni = 100 / (objCena.CenaPultova) * (objCena.CenaPultova - objCena.CenaProdejni)
                        objCena.RabatCelkem = objCena.RabatZakladni + objCena.RabatDodatecny + objCena.RabatMnozstevni + objCena.RabatSpecialni


                        ' kontrola individualni ceny vuci minimalni marzi

                        If zCena_ProdukuNaOstro > 0 And objCena.CenaPultova > 0 And objCena.MinimalniMarzeZakaznikNastaveno Then
                            ' The same first-set-minimum rule applies as for discounted prices:
                            ' customer, then level, then supplier. Example: base 100, individual
                            ' price 102 and level minimum 5 give a price of 105.
                            If 100 / zCena_ProdukuNaOstro * objCena.CenaProdejni - 100 < objCena.MinimalniMarzeZakaznik Then

                                objCena.CenaProdejni = zCena_ProdukuNaOstro + ((zCena_ProdukuNaOstro / 100) * objCena.MinimalniMarzeZakaznik)
                                objCena.RabatCelkem = (100 / objCena.CenaPultova) * (objCena.CenaPultova - objCena.CenaProdejni)
                                objCena.RabatSpecialni = objCena.RabatCelkem

                                objCena.RabatZakladni = 0
                                objCena.RabatDodatecny = 0
                                objCena.RabatMnozstevni = 0
                                objCena.MinimalniMarzeZakaznikPouzito = True


                            End If
                        ElseIf zCena_ProdukuNaOstro > 0 And objCena.CenaPultova > 0 And objCena.MinimalniMarzeHladinaNastaveno Then
                            If 100 / zCena_ProdukuNaOstro * objCena.CenaProdejni - 100 < objCena.MinimalniMarzeHladina Then

                                objCena.CenaProdejni = zCena_ProdukuNaOstro + ((zCena_ProdukuNaOstro / 100) * objCena.MinimalniMarzeHladina)
                                objCena.RabatCelkem = (100 / objCena.CenaPultova) * (objCena.CenaPultova - objCena.CenaProdejni)
                                objCena.RabatSpecialni = objCena.RabatCelkem

                                objCena.RabatZakladni = 0
                                objCena.RabatDodatecny = 0
                                objCena.RabatMnozstevni = 0
                                objCena.MinimalniMarzeHladinaPouzito = True

                            End If
                        ElseIf zCena_ProdukuNaOstro > 0 And objCena.CenaPultova > 0 And objCena.MinimalniMarzeNastaveno Then
                            If 100 / zCena_ProdukuNaOstro * objCena.CenaProdejni - 100 < objCena.MinimalniMarze Then

                                objCena.CenaProdejni = zCena_ProdukuNaOstro + ((zCena_ProdukuNaOstro / 100) * objCena.MinimalniMarze)
                                objCena.RabatCelkem = (100 / objCena.CenaPultova) * (objCena.CenaPultova - objCena.CenaProdejni)
                                objCena.RabatSpecialni = objCena.RabatCelkem

                                objCena.RabatZakladni = 0
                                objCena.RabatDodatecny = 0
                                objCena.RabatMnozstevni = 0
                                objCena.MinimalniMarzePouzito = True

                            End If
                        End If

                    End If
                End If

                ' korekce navratove hodnoty
                ' jestlize je rabat na katalogove cene vyssi nez 9999, tak rabat bude 9999
                ' duvod - DB.rabat je numeric o velikosti (8,2), tudiz jestlize se ulozi rabat vyssi nez 9999 tak zde nastane preteceni
                If Math.Abs(objCena.RabatCelkem) > 9999 Then
                    ' Because of Math.Abs, a large negative discount also triggers the limit; that
                    ' happens when the price is more than 100.99 times the counter price. Both
                    ' signs end up as +9999, and so do infinite values from a zero counter price.
                    objCena.RabatCelkem = 9999
                    objCena.RabatSpecialni = 9999

                    ' The parts are zeroed so that they do not contradict the capped total.
                    objCena.RabatZakladni = 0
                    objCena.RabatMnozstevni = 0
                    objCena.RabatDodatecny = 0

                End If

                objCena = Nothing
            Next

            ' Each item now carries its selling price, counter price, discount parts and the flags
            ' showing which limits were applied.
            Return objCatalogItemPriceResult

        End Function

        ''' <summary>
        ''' Returns the e-shop discount for today's weekday from the web settings. It takes the
        ''' weekday's own value when that day is enabled, otherwise the all-days value when that is
        ''' enabled. Otherwise it returns 0, the default of a Double function that ends without a
        ''' Return. Den1 is Monday, and so on through Den7, which is Sunday.
        ''' </summary>
        Public Shared Function DenniSleva_Eshop() As Double
            ' Now.DayOfWeek follows the local clock of the machine running the code.
            Select Case Now.DayOfWeek()
                Case DayOfWeek.Monday
                    If Setting.SettingForIxlezaWeb.Sleva_Den1 = True Then
                        Return Setting.SettingForIxlezaWeb.Sleva_Den1_Hodnota
                    End If
                Case DayOfWeek.Tuesday
                    If Setting.SettingForIxlezaWeb.Sleva_Den2 = True Then
                        Return Setting.SettingForIxlezaWeb.Sleva_Den2_Hodnota
                    End If
                Case DayOfWeek.Wednesday
                    If Setting.SettingForIxlezaWeb.Sleva_Den3 = True Then
                        Return Setting.SettingForIxlezaWeb.Sleva_Den3_Hodnota
                    End If
                Case DayOfWeek.Thursday
                    If Setting.SettingForIxlezaWeb.Sleva_Den4 = True Then
                        Return Setting.SettingForIxlezaWeb.Sleva_Den4_Hodnota
                    End If
                Case DayOfWeek.Friday
                    If Setting.SettingForIxlezaWeb.Sleva_Den5 = True Then
                        Return Setting.SettingForIxlezaWeb.Sleva_Den5_Hodnota
                    End If
                Case DayOfWeek.Saturday
                    If Setting.SettingForIxlezaWeb.Sleva_Den6 = True Then
                        Return Setting.SettingForIxlezaWeb.Sleva_Den6_Hodnota
                    End If
                Case DayOfWeek.Sunday
                    If Setting.SettingForIxlezaWeb.Sleva_Den7 = True Then
                        Return Setting.SettingForIxlezaWeb.Sleva_Den7_Hodnota
                    End If
            End Select
            ' Reached only when today's own discount is disabled, so an enabled weekday value
            ' takes precedence even when the all-days value is larger.
            If Setting.SettingForIxlezaWeb.Sleva_VsechnyDny = True Then
                Return Setting.SettingForIxlezaWeb.Sleva_VsechnyDny_Hodnota
            End If
        End Function

        ' Dodavatel
        Enum StanoveniZakladniSlevy
            ''' <summary>
            ''' Values for a supplier's basic discount method: 1 uses the sold product's own
            ''' discounts, and 2 uses those of the controlling product. GetMasterProductList also
            ''' writes 1 from this enum into both discount methods for a product that is its own
            ''' controlling product.
            ''' </summary>
            SlevaProdavanehoProduktu = 1
            SlevaRidicihoProduktu = 2
        End Enum

        ''' <summary>
        ''' Reads and writes the supplier's TvorbaCen_DeditSlevy_Zakladni flag, the same column
        ''' GetMasterProductList uses to decide whether basic discounts are inherited. Only the
        ''' stored value 1 reads as SlevaRidicihoProduktu; 0, NULL or a missing supplier read as
        ''' SlevaProdavanehoProduktu. The setter writes 0 or 1 and does nothing for any other value.
        ''' </summary>
        Public Shared Property PrevzitSlevyRidicihoDodavatele_Zakladni(ByVal IDDodavatel As Integer) As StanoveniZakladniSlevy
            Get
                Dim cmd As New SqlClient.SqlCommand("SELECT TvorbaCen_DeditSlevy_Zakladni FROM SYSTEM_Kontakty with (nolock) WHERE ID=" & IDDodavatel, Database.Connection)
                Dim hodnota As Double
                ' ExecuteScalar returns Nothing when the supplier row does not exist, and & ""
                ' followed by Val turns both that and NULL into 0.
                hodnota = Val(cmd.ExecuteScalar() & "")
                Dim out As StanoveniZakladniSlevy
                If hodnota = 1 Then
                    out = StanoveniZakladniSlevy.SlevaRidicihoProduktu
                Else
                    out = StanoveniZakladniSlevy.SlevaProdavanehoProduktu
                End If
                Database.Close(cmd)
                Return out
            End Get
            Set(value As StanoveniZakladniSlevy)
                ' Database errors are reported through UI.RaiseErr with Err.Description and are
                ' not rethrown to the caller.
                Try
                    Select Case value
                        Case StanoveniZakladniSlevy.SlevaProdavanehoProduktu
                            Dim cmd As New SqlClient.SqlCommand("UPDATE SYSTEM_Kontakty SET TvorbaCen_DeditSlevy_Zakladni=0 WHERE ID=" & IDDodavatel, Database.Connection)
                            cmd.ExecuteNonQuery()
                            Database.Close(cmd)
                        Case StanoveniZakladniSlevy.SlevaRidicihoProduktu
                            Dim cmd As New SqlClient.SqlCommand("UPDATE SYSTEM_Kontakty SET TvorbaCen_DeditSlevy_Zakladni=1 WHERE ID=" & IDDodavatel, Database.Connection)
                            cmd.ExecuteNonQuery()
                            Database.Close(cmd)
                    End Select
                Catch ex As Exception
                    Core.NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, False)
                End Try
            End Set
        End Property

        ''' <summary>
        ''' The supplier-level global pricing flag, Price_GlobalPricing. The getter returns True
        ''' only for the stored value 1, while GetMasterProductList treats any non-zero value as
        ''' global. The setter stores 1 or 0.
        ''' </summary>
        Public Shared Property GlobalniCenovaPolitika(ByVal IDDodavatel As Integer) As Boolean
            Get
                Dim cmd As New SqlClient.SqlCommand("SELECT Price_GlobalPricing FROM SYSTEM_Kontakty with (nolock) WHERE ID=" & IDDodavatel, Database.Connection)
                Dim hodnota As Double
                hodnota = Val(cmd.ExecuteScalar() & "")
                Dim out As Boolean
                out = IIf(hodnota = 1, True, False)
                Database.Close(cmd)
                Return out
            End Get
            Set(value As Boolean)
                Try

                    Dim cmd As New SqlClient.SqlCommand("UPDATE SYSTEM_Kontakty SET Price_GlobalPricing=" & IIf(value = True, 1, 0) & " WHERE ID=" & IDDodavatel, Database.Connection)
                    cmd.ExecuteNonQuery()
                    Database.Close(cmd)

                Catch ex As Exception
                    Core.NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, False)
                End Try
            End Set
        End Property

        ''' <summary>
        ''' Whether the supplier takes prices from its controlling supplier, stored inverted in
        ''' TvorbaCen_Podle: 0 means True, and 1 or NULL means False. GetMasterProductList looks for
        ''' a controlling sibling product only when TvorbaCen_Podle is 0, and it reads NULL as 0.
        ''' </summary>
        Public Shared Property PrevzitCenyRidicihoDodavatele(ByVal IDDodavatel As Integer) As Boolean
            Get
                Dim cmd As New SqlClient.SqlCommand("SELECT isnull(TvorbaCen_Podle,1) FROM SYSTEM_Kontakty with (nolock) WHERE ID=" & IDDodavatel, Database.Connection)
                Dim hodnota As Double
                hodnota = Val(cmd.ExecuteScalar() & "")
                Dim out As Boolean
                out = IIf(hodnota = 1, False, True)
                Database.Close(cmd)
                Return out
            End Get
            Set(value As Boolean)
                ' True stores 0 and False stores 1. Unlike the neighbouring setters, there is no
                ' Try, so a database error reaches the caller.
                Dim cmd As New SqlClient.SqlCommand("UPDATE SYSTEM_Kontakty SET TvorbaCen_Podle=" & IIf(value = False, 1, 0) & " WHERE ID=" & IDDodavatel, Database.Connection)
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
            End Set
        End Property

        ''' <summary>
        ''' The supplier's controlling supplier, ID_RidiciDodavatel, which GetMasterProductList
        ''' matches against the suppliers of sibling products. A stored 0, NULL or a missing
        ''' supplier reads as -1. The setter writes the given value unchanged, so setting 0 reads
        ''' back as -1.
        ''' </summary>
        Public Shared Property IDRidiciDodavatel(ByVal IDDodavatel As Integer) As Integer
            Get
                Dim cmd As New SqlClient.SqlCommand("SELECT ID_RidiciDodavatel FROM SYSTEM_Kontakty with (nolock) WHERE ID=" & IDDodavatel, Database.Connection)
                Dim hodnota As Integer
                hodnota = Val(cmd.ExecuteScalar() & "")
                If hodnota = 0 Then
                    hodnota = -1
                End If
                Database.Close(cmd)
                Return hodnota
            End Get
            Set(value As Integer)
                Try
                    Dim cmd As New SqlClient.SqlCommand("UPDATE SYSTEM_Kontakty SET ID_RidiciDodavatel=" & value & " WHERE ID=" & IDDodavatel, Database.Connection)
                    cmd.ExecuteNonQuery()
                    Database.Close(cmd)
                Catch ex As Exception
                    Core.NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, False)
                End Try
            End Set
        End Property


        ' Dodavatel - Dodatecne

        Enum StanoveniDodatecneSlevy
            ''' <summary>
            ''' Values for the additional discount method, with the same meanings and numbers as
            ''' StanoveniZakladniSlevy.
            ''' </summary>
            SlevaProdavanehoProduktu = 1
            SlevaRidicihoProduktu = 2
        End Enum

        ''' <summary>
        ''' Urcuje, zda se dodatecne slevy prebiraji z ridiciho produktu (ridiciho dodavatele) nebo z prodavaneho produktu
        ''' </summary>
        ''' <remarks></remarks>
        Public Shared Property PrevzitSlevyRidicihoDodavatele_Dodatecne(ByVal IDDodavatel As Integer) As StanoveniDodatecneSlevy
            Get
                ' Stored in TvorbaCen_DeditSlevy. The value 1 reads as SlevaRidicihoProduktu;
                ' anything else, including NULL or a missing supplier, reads as
                ' SlevaProdavanehoProduktu. The setter writes 0 or 1 and ignores other values.
                Dim cmd As New SqlClient.SqlCommand("SELECT TvorbaCen_DeditSlevy FROM SYSTEM_Kontakty with (nolock) WHERE ID=" & IDDodavatel, Database.Connection)
                Dim hodnota As Double
                hodnota = Val(cmd.ExecuteScalar() & "")
                Dim out As StanoveniDodatecneSlevy
                If hodnota = 1 Then
                    out = StanoveniDodatecneSlevy.SlevaRidicihoProduktu
                Else
                    out = StanoveniDodatecneSlevy.SlevaProdavanehoProduktu
                End If
                Database.Close(cmd)
                Return out
            End Get
            Set(value As StanoveniDodatecneSlevy)
                Try
                    Select Case value
                        Case StanoveniDodatecneSlevy.SlevaProdavanehoProduktu
                            Dim cmd As New SqlClient.SqlCommand("UPDATE SYSTEM_Kontakty SET TvorbaCen_DeditSlevy=0 WHERE ID=" & IDDodavatel, Database.Connection)
                            cmd.ExecuteNonQuery()
                            Database.Close(cmd)
                        Case StanoveniDodatecneSlevy.SlevaRidicihoProduktu
                            Dim cmd As New SqlClient.SqlCommand("UPDATE SYSTEM_Kontakty SET TvorbaCen_DeditSlevy=1 WHERE ID=" & IDDodavatel, Database.Connection)
                            cmd.ExecuteNonQuery()
                            Database.Close(cmd)

                    End Select
                Catch ex As Exception
                    Core.NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, False)
                End Try
            End Set
        End Property

        'Dodatecne slevy
        Public Shared Function RabatProcenta_Dodatecny(ByVal IDZakaznik As Integer, ByVal IDProdukt As Integer) As Double
            ' Looks up one product's additional discount for a customer with up to ten queries,
            ' stopping at the first row found, in the same tier order as
            ' GetPriceList_DiscountAdditional. Unlike that loader, it uses the product's own
            ' supplier and parent group rather than the controlling product, and it ignores
            ' ValidTo. It returns only the discount, or 0 when no tier has a row.
            Try
                ' urceni kriterii
                Dim IDProduktovaSkupina As Integer = NETCore.Produkty.Produkt.IDSkupina(IDProdukt)
                Dim IDHladina As Integer = Partner.CenovaHladina(IDZakaznik)
                Dim IDDodavatel As Integer = NETCore.Produkty.Produkt.IDDodavatel(IDProdukt)

                ' zarazeni produktu
                Dim objZarazeniSkupiny As NETCore.Produkty.Skupina.ZarazeniSkupiny = NETCore.Produkty.Skupina.Zarazeni(IDProduktovaSkupina)

                ' navratova hodnota
                Dim Rabat As Double = 0

                '===========
                ' (4) Rabaty pro NAZEV OBCHODNIHO PRODUKTU + DODAVATEL
                '===========
                Dim cmd As New SqlClient.SqlCommand("SELECT isnull(Rabat_Procenta,0.00) as Rabat_Procenta FROM SYSTEM_Kontakty_Slevy with (nolock) WHERE ID_Skupina_Typ=" & CatalogGroup.CatalogGroupEnum.NazeveObchodnichProduktu & " AND ID_Skupina=" & objZarazeniSkupiny.IDNazev & " AND ID_Hladina=" & IDHladina & " AND ID_Zakaznik=" & IDZakaznik & " AND ID_Dodavatel=" & IDDodavatel, Database.Connection)
                ' A matching row ends the search even when its discount is NULL, because isnull
                ' turns it into 0.00 for this tier.
                Dim dbResult As SqlClient.SqlDataReader = cmd.ExecuteReader()
                ' Each tier closes its reader and command before the next one is opened on the
                ' same connection. SqlClient allows only one open reader per connection unless
                ' multiple active result sets are enabled.
                If dbResult.Read Then
                    Rabat = dbResult("Rabat_Procenta")
                    Database.Close(dbResult, cmd)
                Else
                    Database.Close(dbResult, cmd)

                    '===========
                    ' (3) Rabaty pro SORTIMENT + DODAVATEL
                    '===========
                    cmd = New SqlClient.SqlCommand("SELECT isnull(Rabat_Procenta,0.00) as Rabat_Procenta FROM SYSTEM_Kontakty_Slevy with (nolock) WHERE ID_Skupina_Typ=" & CatalogGroup.CatalogGroupEnum.Sortimentu & " AND ID_Skupina=" & objZarazeniSkupiny.IDSortiment & " AND ID_Hladina=" & IDHladina & " AND ID_Zakaznik=" & IDZakaznik & " AND ID_Dodavatel=" & IDDodavatel, Database.Connection)
                    dbResult = cmd.ExecuteReader()
                    If dbResult.Read Then
                        Rabat = dbResult("Rabat_Procenta")
                        Database.Close(dbResult, cmd)
                    Else
                        Database.Close(dbResult, cmd)

                        '===========
                        ' (2) Rabaty pro PODSKUPINY + DODAVATEL
                        '===========
                        cmd = New SqlClient.SqlCommand("SELECT isnull(Rabat_Procenta,0.00) as Rabat_Procenta FROM SYSTEM_Kontakty_Slevy with (nolock) WHERE ID_Skupina_Typ=" & CatalogGroup.CatalogGroupEnum.Podskupiny & " AND ID_Skupina=" & objZarazeniSkupiny.IDPPodskupina & " AND ID_Hladina=" & IDHladina & " AND ID_Zakaznik=" & IDZakaznik & " AND ID_Dodavatel=" & IDDodavatel, Database.Connection)
                        dbResult = cmd.ExecuteReader()
                        If dbResult.Read Then
                            Rabat = dbResult("Rabat_Procenta")
                            Database.Close(dbResult, cmd)
                        Else
                            Database.Close(dbResult, cmd)

                            '===========
                            ' (1) Rabaty pro SKUPINY + DODAVATEL
                            '===========
                            cmd = New SqlClient.SqlCommand("SELECT isnull(Rabat_Procenta,0.00) as Rabat_Procenta FROM SYSTEM_Kontakty_Slevy with (nolock) WHERE ID_Skupina_Typ=" & CatalogGroup.CatalogGroupEnum.Skupiny & " AND ID_Skupina=" & objZarazeniSkupiny.IDPSkupina & " AND ID_Hladina=" & IDHladina & " AND ID_Zakaznik=" & IDZakaznik & " AND ID_Dodavatel=" & IDDodavatel, Database.Connection)
                            dbResult = cmd.ExecuteReader()
                            If dbResult.Read Then
                                Rabat = dbResult("Rabat_Procenta")
                                Database.Close(dbResult, cmd)
                            Else
                                Database.Close(dbResult, cmd)

                                '===========
                                ' (-1) Rabaty pro ZAKLADNI + DODAVATEL
                                '===========
                                cmd = New SqlClient.SqlCommand("SELECT isnull(Rabat_Procenta,0.00) as Rabat_Procenta FROM SYSTEM_Kontakty_Slevy with (nolock) WHERE ID_Skupina_Typ=" & CatalogGroup.CatalogGroupEnum.Obecna & " AND ID_Skupina=-1 AND ID_Hladina=" & IDHladina & " AND ID_Zakaznik=" & IDZakaznik & " AND ID_Dodavatel=" & IDDodavatel, Database.Connection)
                                ' This is the general tier for the product's supplier, where
                                ' ID_Skupina -1 stands for every group.
                                dbResult = cmd.ExecuteReader()
                                If dbResult.Read Then
                                    Rabat = dbResult("Rabat_Procenta")
                                    Database.Close(dbResult, cmd)
                                Else
                                    Database.Close(dbResult, cmd)

                                    '===========
                                    ' (4) Rabaty pro NAZEV OBCHODNIHO PRODUKTU - vsichni dodavatele
                                    '===========
                                    cmd = New SqlClient.SqlCommand("SELECT isnull(Rabat_Procenta,0.00) as Rabat_Procenta FROM SYSTEM_Kontakty_Slevy with (nolock) WHERE ID_Skupina_Typ=" & CatalogGroup.CatalogGroupEnum.NazeveObchodnichProduktu & " AND ID_Skupina=" & objZarazeniSkupiny.IDNazev & " AND ID_Hladina=" & IDHladina & " AND ID_Zakaznik=" & IDZakaznik & " AND ID_Dodavatel=-1", Database.Connection)
                                    ' From here on, only rows stored with ID_Dodavatel -1 are
                                    ' searched; these apply to any supplier.
                                    dbResult = cmd.ExecuteReader()
                                    If dbResult.Read Then
                                        Rabat = dbResult("Rabat_Procenta")
                                        Database.Close(dbResult, cmd)
                                    Else
                                        Database.Close(dbResult, cmd)

                                        '===========
                                        ' (3) Rabaty pro SORTIMENT - vsichni dodavatele
                                        '===========
                                        cmd = New SqlClient.SqlCommand("SELECT isnull(Rabat_Procenta,0.00) as Rabat_Procenta FROM SYSTEM_Kontakty_Slevy with (nolock) WHERE ID_Skupina_Typ=" & CatalogGroup.CatalogGroupEnum.Sortimentu & " AND ID_Skupina=" & objZarazeniSkupiny.IDSortiment & " AND ID_Hladina=" & IDHladina & " AND ID_Zakaznik=" & IDZakaznik & " AND ID_Dodavatel=-1", Database.Connection)
                                        dbResult = cmd.ExecuteReader()
                                        If dbResult.Read Then
                                            Rabat = dbResult("Rabat_Procenta")
                                            Database.Close(dbResult, cmd)
                                        Else
                                            Database.Close(dbResult, cmd)

                                            '===========
                                            ' (2) Rabaty pro PODSKUPINY - vsichni dodavatele
                                            '===========
                                            cmd = New SqlClient.SqlCommand("SELECT Rabat_Procenta FROM SYSTEM_Kontakty_Slevy with (nolock) WHERE ID_Skupina_Typ=" & CatalogGroup.CatalogGroupEnum.Podskupiny & " AND ID_Skupina=" & objZarazeniSkupiny.IDPPodskupina & " AND ID_Hladina=" & IDHladina & " AND ID_Zakaznik=" & IDZakaznik & " AND ID_Dodavatel=-1", Database.Connection)
                                            dbResult = cmd.ExecuteReader()
                                            If dbResult.Read Then
                                                Rabat = Database.cSysnum(dbResult("Rabat_Procenta") & "")
                                                Database.Close(dbResult, cmd)
                                            Else
                                                Database.Close(dbResult, cmd)

                                                '===========
                                                ' (1) Rabaty pro SKUPINU - vsichni dodavatele
                                                '===========
                                                cmd = New SqlClient.SqlCommand("SELECT Rabat_Procenta FROM SYSTEM_Kontakty_Slevy with (nolock) WHERE ID_Skupina_Typ=" & CatalogGroup.CatalogGroupEnum.Skupiny & " AND ID_Skupina=" & objZarazeniSkupiny.IDPSkupina & " AND ID_Hladina=" & IDHladina & " AND ID_Zakaznik=" & IDZakaznik & " AND ID_Dodavatel=-1", Database.Connection)
                                                dbResult = cmd.ExecuteReader()
                                                If dbResult.Read Then
                                                    Rabat = dbResult("Rabat_Procenta")
                                                    Database.Close(dbResult, cmd)
                                                Else
                                                    Database.Close(dbResult, cmd)

                                                    '===========
                                                    ' (-1) Rabaty pro ZAKLADNI
                                                    '===========
                                                    cmd = New SqlClient.SqlCommand("SELECT Rabat_Procenta FROM SYSTEM_Kontakty_Slevy with (nolock) WHERE ID_Skupina_Typ=" & CatalogGroup.CatalogGroupEnum.Obecna & " AND ID_Skupina=-1 AND ID_Hladina=" & IDHladina & " AND ID_Zakaznik=" & IDZakaznik & " AND ID_Dodavatel=-1", Database.Connection)
                                                    dbResult = cmd.ExecuteReader()
                                                    If dbResult.Read Then
                                                        Rabat = dbResult("Rabat_Procenta")
                                                        Database.Close(dbResult, cmd)
                                                    Else
                                                        Database.Close(dbResult, cmd)

                                                    End If
                                                End If
                                            End If

                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
                ' Rabat is still 0 unless some tier returned a row.
                Return Rabat
            Catch ex As Exception
                ' Any error is reported, as an event in the Events interface or a message box otherwise,
                ' and 0 is returned, the same value as no discount.
                If CurrentConnection.mdCurrent.User.InterfaceType = InterfaceTypes.Events Then
                    EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
                Return 0
            End Try

        End Function

        'Mnozstevni slevy

        Public Shared Function RabatProcenta_Mnozstevni(ByVal IDPodprodukt As Integer, ByVal IDZakaznik As Integer, ByVal Mnozstvi As Double) As Double
            ' Returns the quantity discount for a contact and product: the Sleva of the
            ' SYSTEM_Kontakty_Indivceny_Ms row whose quantity band MJ_Od to MJ_Do contains
            ' Mnozstvi, with both ends inclusive. The quantity is formatted with the invariant
            ' culture so that the SQL text always carries a decimal point, for example 2.5 rather
            ' than 2,5 under a Czech culture.
            Try
                Dim cmd As New SqlClient.SqlCommand("SELECT Sleva  " & _
                             "FROM       SYSTEM_Kontakty_Indivceny_Ms with (nolock) " & _
                             "WHERE      ID_Kontakt=" & IDZakaznik & " AND " & _
                             "           ID_Podprodukt = " & IDPodprodukt & " AND " & _
                             "           MJ_Od<=" & Mnozstvi.ToString(System.Globalization.CultureInfo.InvariantCulture) & " AND" & _
                             "           MJ_Do>=" & Mnozstvi.ToString(System.Globalization.CultureInfo.InvariantCulture) & "    " & _
                             "", Database.Connection)
                Dim Rabat As Double
                ' ExecuteScalar gives the first column of the first row, or Nothing when no band
                ' matches. & "" turns Nothing or DBNull into an empty string before
                ' Database.cSysnum converts it.
                Rabat = Database.cSysnum(cmd.ExecuteScalar() & "")
                Database.Close(cmd)
                Return Rabat
            Catch ex As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = InterfaceTypes.Events Then
                    EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
                Return 0
            End Try

        End Function

        ''' <summary>
        ''' Resolves the partner's price level and area, then delegates to the three-argument
        ''' overload.
        ''' </summary>
        Public Shared ReadOnly Property Priplatky(ByVal IDProdukt As Integer, ByVal IDPartner As Integer) As Double
            Get
                Return Priplatky(IDProdukt, Partneri.Partner.CenovaHladina(IDPartner), Partneri.Partner.CenovaOblast(IDPartner))
            End Get
        End Property

        ''' <summary>
        ''' Uses level 0 and the default area -1, the same level that the counter price is read
        ''' from.
        ''' </summary>
        Public Shared ReadOnly Property Priplatky(ByVal IDProdukt As Integer) As Double
            Get
                Return Priplatky(IDProdukt, 0, -1)
            End Get
        End Property

        ''' <summary>
        ''' Returns the sum of the price-list prices, at IDHladina and IDArea, of all products of
        ''' type Vazba linked to IDProdukt. Unlike GetPriceList_Priplatky, only Vazba products
        ''' count, the link's own Cena is never used, and the product's own surcharge slots are not
        ''' added. Any error is reported and 0 is returned.
        ''' </summary>
        Public Shared ReadOnly Property Priplatky(ByVal IDProdukt As Integer, ByVal IDHladina As Integer, ByVal IDArea As Integer) As Double
            Get
                Try
                    ' The inner joins drop linked products that have no price row at this level
                    ' and area, or that are not of type Vazba.
                    Dim cmd As New SqlClient.SqlCommand("SELECT Cena " & _
                                       "FROM (SELECT sum(isnull(SKLAD_Produkty_Ceny.Cena_Prodejni,0.0)) as Cena , SKLAD_Produkty_VazaneProdukty.ID_Produkt " & _
                                       "FROM (SELECT * FROM SKLAD_Produkty_Ceny with (nolock) WHERE ID_Hladina=" & IDHladina & " and isnull(ID_Area,-1)=" & IDArea & ") SKLAD_Produkty_Ceny JOIN (SELECT * FROM SKLAD_Produkty with (nolock) where ID_Typ=" & NETCore.Produkty.Produkt.Enums.TypeOfPLU.Vazba & ") SKLAD_Produkty ON SKLAD_Produkty_Ceny.ID_Produkt=SKLAD_Produkty.ID JOIN SKLAD_Produkty_VazaneProdukty with (nolock) ON SKLAD_Produkty.ID=SKLAD_Produkty_VazaneProdukty.ID_Produkt_Vazany " & _
                                       "GROUP BY SKLAD_Produkty_VazaneProdukty.ID_Produkt) Priplatky " & _
                                       "WHERE      ID_Produkt=" & IDProdukt & _
                                       "", Database.Connection)
                    Dim Price As Double
                    Price = Database.cSysnum(cmd.ExecuteScalar() & "")
                    Database.Close(cmd)
                    Return Price
                Catch ex As Exception
                    If CurrentConnection.mdCurrent.User.InterfaceType = InterfaceTypes.Events Then
                        EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
                    Else
                        MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                    End If
                    Return 0
                End Try
            End Get
        End Property

        ''' <summary>
        ''' The result of AkcniCena. IDAkce -1, JevAkci False, an empty name and a price of 0
        ''' together mean that there is no usable promotion.
        ''' </summary>
        Public Structure AkceNaProdukt
            Dim IDAkce As Integer
            Dim JevAkci As Boolean
            Dim NazevAkce As String
            Dim AkcniCena As Double

        End Structure

        ''' <summary>
        ''' Returns the promotion for a single product and partner. It looks up promotions on the
        ''' product's parent that are current today, takes the first row, and then applies the
        ''' partner's state from StavAkce_Odberatel. Unlike GetPriceList_ActionPrice, it ignores
        ''' DestUserType, and a state other than _NA, Povoleno or Zakazano keeps the promotion.
        ''' </summary>
        Public Shared ReadOnly Property AkcniCena(ByVal IDProdukt As Integer, ByVal IDPartner As Integer) As AkceNaProdukt
            Get

                Try
                    Dim IDSkupina As Integer
                    ' Promotions are stored against the parent product, so the parent ID is looked
                    ' up first.
                    IDSkupina = NETCore.Produkty.Produkt.IDSkupina(IDProdukt)
                    Dim cmd As New SqlClient.SqlCommand("" & _
                            "SELECT     SKLAD_Produkty_Akce.ID, " & _
                            "           SKLAD_Produkty_Akce_Polozky.ID_Typ, " & _
                            "           SKLAD_Produkty_Akce_Polozky.Cena, " & _
                            "           SKLAD_Produkty_Akce_Polozky.Sleva, " & _
                            "           SKLAD_Produkty_Akce.Potvrdit_Dodavatele , " & _
                            "           SKLAD_Produkty_Akce.Potvrdit_Odberatele, " & _
                            "           SKLAD_Produkty_Akce_Polozky.ID_Produkt , " & _
                            "           SKLAD_Produkty_Akce.ID , " & _
                            "           SKLAD_Produkty_Akce.Nazev " & _
                            "FROM       SKLAD_Produkty_Akce with (nolock) " & _
                            "           JOIN " & _
                            "           SKLAD_Produkty_Akce_Polozky with (nolock) ON SKLAD_Produkty_Akce_Polozky.ID_Akce=SKLAD_Produkty_Akce.ID " & _
                            "WHERE      SKLAD_Produkty_Akce_Polozky.ID_Produkt=" & IDSkupina & " " & _
                            "           AND " & _
                            "           SKLAD_Produkty_Akce.Datum_Od<='" & Format(Now, "dd.MM.yyyy") & " 00:00:00' AND SKLAD_Produkty_Akce.Datum_Do>='" & Format(Now, "dd.MM.yyyy") & " 00:00:00'" & _
                            "           " & _
                            "", Database.Connection)
                    Dim dbResult As SqlClient.SqlDataReader = cmd.ExecuteReader()

                    ' Values are assigned to AkcniCena, which acts as the return variable inside
                    ' the Get. If several current promotions exist, only the first row read is
                    ' used, and no ORDER BY decides which one that is.
                    If dbResult.Read Then
                        ' na produkt je aplikovana akce platna pro aktualni den

                        AkcniCena.IDAkce = dbResult("ID")
                        AkcniCena.JevAkci = True
                        AkcniCena.NazevAkce = dbResult("Nazev") & ""
                        AkcniCena.AkcniCena = Database.cSysnum(dbResult("Cena") & "")


                        ' With no state row (_NA), the promotion is withdrawn if it requires
                        ' confirmation by the customer (Potvrdit_Odberatele is 1) and kept
                        ' otherwise. Povoleno keeps it, and Zakazano withdraws it.
                        Select Case StavAkce_Odberatel(AkcniCena.IDAkce, IDPartner)

                            Case StavAkce._NA
                                'Ziskavani povoleni na akci
                                ' pokud partner nema stav na akci a akce je povolena automaticky, tak se povoli akce
                                ' jestlize je v akci nastaveno, ze akce musi byt vzdy potvrzena, tak se nepovoli

                                If Val(dbResult("Potvrdit_Odberatele") & "") = 1 Then
                                    ' A withdrawn promotion uses the same empty values as the case
                                    ' where no promotion exists.
                                    AkcniCena.IDAkce = -1
                                    AkcniCena.JevAkci = False
                                    AkcniCena.NazevAkce = ""
                                    AkcniCena.AkcniCena = 0
                                Else
                                    ' cena bude povolena
                                End If

                            Case StavAkce.Povoleno
                                ' cena bude povolena
                            Case StavAkce.Zakazano
                                AkcniCena.IDAkce = -1
                                AkcniCena.JevAkci = False
                                AkcniCena.NazevAkce = ""
                                AkcniCena.AkcniCena = 0
                            Case Else
                                ' cena bude povolena
                        End Select


                    Else
                        AkcniCena.IDAkce = -1
                        AkcniCena.JevAkci = False
                        AkcniCena.NazevAkce = ""
                        AkcniCena.AkcniCena = 0
                    End If
                    Database.Close(dbResult, cmd)

                Catch ex As Exception
                    If CurrentConnection.mdCurrent.User.InterfaceType = InterfaceTypes.Events Then
                        EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
                    Else
                        MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                    End If
                    ' After an error is reported, the empty promotion is returned.
                    AkcniCena.IDAkce = -1
                    AkcniCena.JevAkci = False
                    AkcniCena.NazevAkce = ""
                    AkcniCena.AkcniCena = 0
                End Try
            End Get
        End Property

        'zakaznikovo povoleni na akci
        Enum StavAkce
            ''' <summary>
            ''' The partner's state for a promotion. _NA (-1) is what the getters return when no
            ''' state row exists, and setting _NA deletes the row.
            ''' </summary>
            _NA = -1
            Povoleno = 1
            Zakazano = 2

        End Enum

        ''' <summary>
        ''' Reads and writes a customer's state for a promotion in SKLAD_Produkty_Akce_Odberatele.
        ''' Stav is converted with Val, so a NULL reads as 0, which is none of the enum's named
        ''' values.
        ''' </summary>
        Public Shared Property StavAkce_Odberatel(ByVal IDAkce As Integer, ByVal IDPartner As Integer) As StavAkce
            Get
                Dim cmd As New SqlClient.SqlCommand("" & _
                                    "SELECT Stav FROM SKLAD_Produkty_Akce_Odberatele WHERE ID_Akce=" & IDAkce & " AND ID_Kontakt=" & IDPartner & _
                                    "", Database.Connection)
                Dim dbResult As SqlClient.SqlDataReader = cmd.ExecuteReader()
                If dbResult.Read Then
                    StavAkce_Odberatel = Val(dbResult("Stav") & "")
                Else
                    StavAkce_Odberatel = StavAkce._NA
                End If
                Database.Close(dbResult, cmd)
            End Get
            Set(value As StavAkce)
                Dim cmd As SqlClient.SqlCommand
                Select Case value
                    ' _NA is stored as the absence of a row, so the getter reads it back as _NA.
                    Case StavAkce._NA
                        cmd = New SqlClient.SqlCommand("" & _
                                    "DELETE SKLAD_Produkty_Akce_Odberatele WHERE ID_Akce=" & IDAkce & " AND ID_Kontakt=" & IDPartner & _
                                    "", Database.Connection)
                        cmd.ExecuteNonQuery()
                        Database.Close(cmd)
                    Case Else
                        ' Any other value first updates an existing state row for the promotion
                        ' and contact.
                        cmd = New SqlClient.SqlCommand("" & _
                                    "UPDATE SKLAD_Produkty_Akce_Odberatele SET Stav=" & value & " WHERE ID_Akce=" & IDAkce & " AND ID_Kontakt=" & IDPartner & _
                                    "", Database.Connection)
                        ' When no row was updated, the second UPDATE fills in action, contact and
                        ' state on the row whose ID Database.NewID returns for the table. Being an
                        ' UPDATE, it changes nothing unless a row with that ID exists.
                        If cmd.ExecuteNonQuery() = 0 Then
                            Database.Close(cmd)
                            cmd = New SqlClient.SqlCommand("" & _
                                        "UPDATE SKLAD_Produkty_Akce_Odberatele SET Stav=" & value & ",ID_Akce=" & IDAkce & " , ID_Kontakt=" & IDPartner & " WHERE ID=" & Database.NewID("SKLAD_Produkty_Akce_Odberatele") & _
                                        "", Database.Connection)
                            cmd.ExecuteNonQuery()
                        End If
                        Database.Close(cmd)
                End Select
            End Set
        End Property

        ''' <summary>
        ''' Handles a supplier's state for a promotion in SKLAD_Produkty_Akce_Dodavatele, the same
        ''' way StavAkce_Odberatel handles a customer's.
        ''' </summary>
        Public Shared Property StavAkce_Dodavatel(ByVal IDAkce As Integer, ByVal IDPartner As Integer) As StavAkce
            Get

                Dim cmd As New SqlClient.SqlCommand("" & _
                                    "SELECT Stav FROM SKLAD_Produkty_Akce_Dodavatele WHERE ID_Akce=" & IDAkce & " AND ID_Kontakt=" & IDPartner & _
                                    "", Database.Connection)
                Dim dbResult As SqlClient.SqlDataReader = cmd.ExecuteReader()
                If dbResult.Read Then
                    StavAkce_Dodavatel = Val(dbResult("Stav") & "")
                Else
                    StavAkce_Dodavatel = StavAkce._NA
                End If
                Database.Close(dbResult, cmd)
            End Get
            Set(value As StavAkce)
                Dim cmd As SqlClient.SqlCommand
                Select Case value
                    Case StavAkce._NA
                        cmd = New SqlClient.SqlCommand("" & _
                                    "DELETE SKLAD_Produkty_Akce_Dodavatele WHERE ID_Akce=" & IDAkce & " AND ID_Kontakt=" & IDPartner & _
                                    "", Database.Connection)
                        cmd.ExecuteNonQuery()
                        Database.Close(cmd)
                    Case Else
                        cmd = New SqlClient.SqlCommand("" & _
                                   "UPDATE SKLAD_Produkty_Akce_Dodavatele SET Stav=" & value & " WHERE ID_Akce=" & IDAkce & " AND ID_Kontakt=" & IDPartner & _
                                   "", Database.Connection)
                        ' Falls back to the row from Database.NewID, exactly as in the customer
                        ' version.
                        If cmd.ExecuteNonQuery() = 0 Then
                            Database.Close(cmd)
                            cmd = New SqlClient.SqlCommand("" & _
                                        "UPDATE SKLAD_Produkty_Akce_Dodavatele SET Stav=" & value & ",ID_Akce=" & IDAkce & " , ID_Kontakt=" & IDPartner & " WHERE ID=" & Database.NewID("SKLAD_Produkty_Akce_Dodavatele") & _
                                        "", Database.Connection)
                            cmd.ExecuteNonQuery()
                        End If
                        Database.Close(cmd)
                End Select
            End Set
        End Property

    End Class

End Namespace
