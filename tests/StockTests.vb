' Tests of 003 Core's stock, product, price, partner, import and transport classes (area c16),
' through Core's own code against the SQL Server stand-in (env IXLEZA_SQL, IXLEZA_SQL_DB; login
' from IXLEZA_SQL_USER / IXLEZA_SQL_PWD, default sa / sa). Each test makes its own rows, with names
' and codes of its own, so the tests do not depend on each other or on their order.
Imports System.Data
Imports System.IO
Imports System.Windows.Forms
Imports Xunit
Imports Core
Imports Core.NETCore

Namespace Tests

    Public Class StockTests

        Private Shared ReadOnly Lock As New Object
        Private Shared Connected As Boolean = False

        Private Shared Sub Connect()
            SyncLock Lock
                If Connected Then Return
                Dim Server As String = If(Environment.GetEnvironmentVariable("IXLEZA_SQL"), "127.0.0.1,14330")
                Dim Db As String = If(Environment.GetEnvironmentVariable("IXLEZA_SQL_DB"), "IXLEZA")
                Dim User As String = If(Environment.GetEnvironmentVariable("IXLEZA_SQL_USER"), "sa")
                Dim Pwd As String = If(Environment.GetEnvironmentVariable("IXLEZA_SQL_PWD"), "sa")
                Dim cf As New Core.DBConnector.DBConnector.ConnectFile
                cf.DBServerName = Server
                cf.DBDatabaseName = Db
                cf.DBUserName = User
                cf.DBUserPwd = Pwd
                Dim Ado As New ADODB.Connection
                Ado.Open("Provider=SQLOLEDB;Data Source=" & Server & ";Initial Catalog=" & Db & ";User ID=" & User & ";Password=" & Pwd)
                CurrentConnection.mdCurrent.SetConnection(Ado, cf)
                If CurrentConnection.mdCurrent.User Is Nothing Then
                    CurrentConnection.mdCurrent.User = New Core.Login.ActiveUser(1, 2, 1, "Správce", "Administratori", True, "admin", 0, 99, Core.Login.Enums.LoginTypes.NamePassword, Core.Login.Enums.InterfaceTypes.Standard, New Microsoft.VisualBasic.Collection)
                End If
                Connected = True
            End SyncLock
        End Sub

        Private Shared Function Scalar(ByVal Sql As String) As Object
            Dim cmd As New SqlClient.SqlCommand(Sql, Database.Connection)
            Try
                Return cmd.ExecuteScalar()
            Finally
                Database.Close(cmd)
            End Try
        End Function

        Private Shared Sub Execute(ByVal Sql As String)
            Dim cmd As New SqlClient.SqlCommand(Sql, Database.Connection)
            Try
                cmd.ExecuteNonQuery()
            Finally
                Database.Close(cmd)
            End Try
        End Sub

        Private Shared Function NextID(ByVal Table As String) As Integer
            Return CInt(Scalar("SELECT isnull(Max(ID),0)+1 FROM " & Table))
        End Function

        ''' <summary>A unique suffix, so names and codes of one run do not meet those of another.</summary>
        Private Shared Function Tag() As String
            Return Guid.NewGuid.ToString("N").Substring(0, 8)
        End Function

        ''' <summary>A partner row (SYSTEM_Kontakty) as the partner screens leave it.</summary>
        Private Shared Function AddPartner(ByVal Nazev As String, ByVal ICO As String, ByVal Zkratka As String, ByVal Hladina As Integer) As Integer
            Dim ID As Integer = NextID("SYSTEM_Kontakty")
            Execute("INSERT INTO SYSTEM_Kontakty (ID, Nazev, NazevFirmy, ICO, JeDodavatel, JeOdberatel, JeDodavatel_Zkratka, Je_Provozovna, CenovaSkupina, ID_Area, CenovyRezim) VALUES (" &
                    ID & ", '" & Nazev & "', '" & Nazev & "', '" & ICO & "', " & IIf(Zkratka <> "", 1, 0) & ", " & IIf(Zkratka = "", 1, 0) & ", '" & Zkratka & "', 0, " & Hladina & ", -1, 0)")
            Return ID
        End Function

        ''' <summary>A product group card (SKLAD_Produkty, level 1) with a name from the structure.</summary>
        Private Shared Function AddGroupCard(ByVal Kod As String, ByVal Znacka As String, ByVal IDNazev As Integer) As Integer
            Dim ID As Integer = Database.NewID("SKLAD_Produkty")
            Execute("UPDATE SKLAD_Produkty SET ID_Level=1, ID_Parent=-1, ID_Typ=1, Kod_Zbozi='" & Kod & "', TecDoc_BrandName='" & Znacka & "', Nazev='karta " & Kod & "', ID_Nazev=" & IDNazev & " WHERE ID=" & ID)
            Produkty.Skupina.AktulizovatPrirazeniNazvu()
            Return ID
        End Function

        <Fact>
        Public Sub StructureOfFourLevelsMovesAndMerges()
            Connect()
            Dim t As String = Tag()
            Dim n1 As Integer = Produkty.Struktura.Add("Brzdy " & t, "Kotouče " & t, "Přední " & t, "Kotouč " & t)
            Dim n2 As Integer = Produkty.Struktura.Add("Filtry " & t, "Olejové " & t, "Šroubovací " & t, "Filtr " & t)
            Dim n3 As Integer = Produkty.Struktura.Add("Kapaliny " & t, "Brzdové " & t, "DOT4 " & t, "Kapalina " & t)
            Assert.True(n1 > 0 AndAlso n2 > 0 AndAlso n3 > 0)
            Dim pod1 As Integer = Produkty.Struktura.IDPodskupina(Produkty.Struktura.IDSortiment(n1))
            Dim sk1 As Integer = Produkty.Struktura.IDSkupina(pod1)
            Assert.Equal("Brzdy " & t, Produkty.Struktura.NazevSkupiny(sk1))
            ' the same path again finds the same name
            Assert.Equal(n1, Produkty.Struktura.Add("Brzdy " & t, "Kotouče " & t, "Přední " & t, "Kotouč " & t))

            ' move the subgroup "Kotouče" under "Filtry"
            Dim sk2 As Integer = Produkty.Struktura.IDSkupina(Produkty.Struktura.IDPodskupina(Produkty.Struktura.IDSortiment(n2)))
            Produkty.Struktura.IDSkupina(pod1) = sk2
            Assert.Equal("Filtry " & t, Produkty.Struktura.NazevSkupiny(Produkty.Struktura.IDSkupina(pod1)))

            ' merge "Kapaliny" into "Brzdy": its subgroups move, the group goes
            Dim pod3 As Integer = Produkty.Struktura.IDPodskupina(Produkty.Struktura.IDSortiment(n3))
            Dim sk3 As Integer = Produkty.Struktura.IDSkupina(pod3)
            Produkty.Struktura.OdstranitSkupinu(sk3, sk1)
            Assert.Equal(sk1, Produkty.Struktura.IDSkupina(pod3))
            Assert.Equal(0, CInt(Scalar("SELECT count(*) FROM SKLAD_CIS_Produktoveskupiny WHERE ID=" & sk3)))

            ' a group without a name is refused
            Assert.Equal(-1, Produkty.Struktura.AddSkupina(""))
        End Sub

        <Fact>
        Public Sub ProductsGetNamesAndCrossNumbers()
            Connect()
            Dim t As String = Tag()
            Dim IDDod As Integer = AddPartner("Dodavatel " & t, "9" & t.Substring(0, 7), "D" & t.Substring(0, 4), 0)
            Dim IDNazev As Integer = Produkty.Struktura.Add("Brzdy " & t, "Kotouče " & t, "Přední " & t, "Kotouč " & t)
            Dim g1 As Integer = AddGroupCard("K1" & t, "BOSCH", IDNazev)
            Dim g2 As Integer = AddGroupCard("K2" & t, "BOSCH", IDNazev)
            Assert.Equal(g1, Produkty.Skupina.GetID("K1" & t, "BOSCH"))

            Dim p1 As Integer = Produkty.Produkt.GetID(g1, IDDod, True)
            Dim p2 As Integer = Produkty.Produkt.GetID(g2, IDDod, True)
            Assert.True(p1 > 0 AndAlso p2 > 0 AndAlso p1 <> p2)
            Assert.Equal(p1, Produkty.Produkt.GetID(g1, IDDod, False))
            Assert.Equal(g1, Produkty.Produkt.IDSkupina(p1))
            Assert.Equal(IDDod, Produkty.Produkt.IDDodavatel(p1))
            Assert.Equal("K1" & t & " D" & t.Substring(0, 4), Produkty.Produkt.KodSkupiny_ZkratkaDodavatele(p1))

            Dim z As Produkty.Skupina.ZarazeniSkupiny = Produkty.Skupina.Zarazeni(g2)
            Assert.Equal(IDNazev, z.IDNazev)
            Assert.Equal("Přední " & t, z.TextSortiment)
            Assert.Equal("Brzdy " & t, z.TextPSkupina)

            Dim oem As Integer = Prevodniky.Cross.Create("OE" & t, "BMW", "Kotouč přední")
            Dim c1 As Integer = Prevodniky.Cross.CreateConnection(oem, g1)
            Assert.True(c1 > 0)
            Assert.Equal(c1, Prevodniky.Cross.CreateConnection(oem, g1))
            Assert.Equal(oem, Prevodniky.Cross.GetID("OE" & t, "BMW"))

            ' no product for a group that does not exist
            Assert.Equal(-1, Produkty.Produkt.GetID(99999999, IDDod, True))
        End Sub

        <Fact>
        Public Sub CustomerPriceForEachDiscountType()
            Connect()
            Dim t As String = Tag()
            Dim IDDod As Integer = AddPartner("Dodavatel " & t, "8" & t.Substring(0, 7), "C" & t.Substring(0, 4), 0)
            Dim IDHladina As Integer = NextID("GLOBAL_CenoveHladiny")
            Execute("INSERT INTO GLOBAL_CenoveHladiny (ID, Nazev, Rabat_Procenta, Referencni) VALUES (" & IDHladina & ", 'Hladina " & t & "', 10, 0)")
            Dim IDZak As Integer = AddPartner("Zákazník " & t, "7" & t.Substring(0, 7), "", IDHladina)
            Dim IDNazev As Integer = Produkty.Struktura.Add("Ceny " & t, "Kotouče " & t, "Přední " & t, "Kotouč " & t)
            Dim g As Integer = AddGroupCard("P" & t, "BOSCH", IDNazev)
            Dim p As Integer = Produkty.Produkt.GetID(g, IDDod, True)
            Execute("UPDATE SKLAD_Produkty SET Cena_Nakupni=600 WHERE ID=" & p)
            Dim IDCena As Integer = NextID("SKLAD_Produkty_Ceny")
            Execute("INSERT INTO SKLAD_Produkty_Ceny (ID, ID_Produkt, ID_Hladina, Cena_Prodejni, Rabat_Procenta, ID_Area) VALUES (" & IDCena & ", " & p & ", 0, 1000, 0, -1)")
            Execute("INSERT INTO SKLAD_Produkty_Ceny (ID, ID_Produkt, ID_Hladina, Cena_Prodejni, Rabat_Procenta, ID_Area) VALUES (" & IDCena + 1 & ", " & p & ", " & IDHladina & ", 900, 10, -1)")
            Dim IDSleva As Integer = NextID("SYSTEM_Kontakty_Slevy")
            Execute("INSERT INTO SYSTEM_Kontakty_Slevy (ID, ID_Zakaznik, ID_Hladina, ID_Skupina_Typ, ID_Skupina, ID_Dodavatel, Rabat_Procenta, Marze_Procenta) VALUES (" &
                    IDSleva & ", " & IDZak & ", " & IDHladina & ", 1, " & Produkty.Skupina.Zarazeni(g).IDPSkupina & ", -1, 5, 40)")

            ' discounts off the list price: 10 % of the level and 5 % of the customer
            Dim c As InterfaceDefinition.RALMETEC.CatalogItemPrice = Ceny.Prodejni.Zakaznika.Cena(IDZak, p)
            Assert.Equal(InterfaceDefinition.Enums.TypSlevy.RabatovaSleva, c.TypSlevy)
            Assert.Equal(1000, c.CenaPultova, 2)
            Assert.Equal(10, c.RabatZakladni, 2)
            Assert.Equal(5, c.RabatDodatecny, 2)
            Assert.Equal(850, c.CenaProdejni, 2)

            ' catalogue discount: the discounts are the share of the markup (1000 - 600) kept
            Dim IDMarze As Integer = NextID("SYSTEM_Kontakty_Ceny_Marze")
            Execute("INSERT INTO SYSTEM_Kontakty_Ceny_Marze (ID, ID_Kontakt, ID_Skupina_Typ, ID_Skupina, Marze_Procenta, TypSlevy) VALUES (" & IDMarze & ", " & IDDod & ", -1, -1, 30, 1)")
            Dim k As InterfaceDefinition.RALMETEC.CatalogItemPrice = Ceny.Prodejni.Zakaznika.Cena(IDZak, p)
            Assert.Equal(InterfaceDefinition.Enums.TypSlevy.KatalogovaSleva, k.TypSlevy)
            Assert.Equal(660, k.CenaProdejni, 2)
            Assert.Equal(15, k.PodilMarze, 2)
            Assert.Equal(400, k.CelkovaMarzeCastka, 2)
            Execute("DELETE FROM SYSTEM_Kontakty_Ceny_Marze WHERE ID=" & IDMarze)

            ' the markup regime: purchase price 600 plus 40 %
            Partneri.Partner.CenovyRezim(IDZak) = Partneri.Partner.CenovyRezimZakaznika.Marze_k_NC
            Dim m As InterfaceDefinition.RALMETEC.CatalogItemPrice = Ceny.Prodejni.Zakaznika.Cena(IDZak, p)
            Assert.Equal(840, m.CenaProdejni, 2)

            ' a customer without a level pays the list price
            Dim c0 As InterfaceDefinition.RALMETEC.CatalogItemPrice = Ceny.Prodejni.Zakaznika.Cena(-1, p)
            Assert.Equal(1000, c0.CenaProdejni, 2)
        End Sub

        <Fact>
        Public Sub PartnerLookupByIcoShortcutAndContact()
            Connect()
            Dim t As String = Tag()
            Dim ICO As String = "6" & t.Substring(0, 7)
            Dim IDZak As Integer = AddPartner("Autoservis " & t, ICO, "", 0)
            Dim IDDod As Integer = AddPartner("Dodavatel " & t, "5" & t.Substring(0, 7), "S" & t.Substring(0, 5), 0)
            Dim Email As String = "servis." & t & "@example.cz"
            Execute("INSERT INTO SYSTEM_Kontakty_SeznamKontaktu (ID, KontaktID, TypKontaktuID, ObsahKontaktu, ObsahKontaktu_Unicode) VALUES (" &
                    NextID("SYSTEM_Kontakty_SeznamKontaktu") & ", " & IDZak & ", 1, '" & Email & "', '" & MdCore.df.STRING_UnicodeFormat(Email, False) & "')")

            Assert.Equal(IDZak, Partneri.UI.FindByICO(ICO))
            Assert.Equal(IDDod, Partneri.UI.FindBySupplierShortcut("S" & t.Substring(0, 5)))
            Dim r As Partneri.UI.PartnerSearchResult = Partneri.UI.FindByKontakt(Email)
            Assert.Equal(IDZak, r.IDKontakt)
            Assert.Equal(-1, r.IDProvozovna)
            ' too short to look up
            Assert.Equal(-1, Partneri.UI.FindByICO("123"))
        End Sub

        <Fact>
        Public Sub SupplierPriceListIntoTheDifferentialDatabase()
            Connect()
            Dim t As String = Tag()
            Dim IDImport As Integer = Import.ImportSessions.CreateSession("Ceník " & t, "test", "cenik.csv")
            Assert.True(IDImport > 0)
            Import.DifferencialDatabase.InsertImportRow(IDImport, "A" & t, "", "BOSCH", "Kotouč " & t, "Přední " & t, "Kotouče " & t, "Import " & t, "", "", 0, 650.5, "OA" & t, False, "", "", "", 0)
            Import.DifferencialDatabase.InsertImportRow(IDImport, "B" & t, "", "BOSCH", "Filtr " & t, "Šroubovací " & t, "Olejové " & t, "Import " & t, "", "", 0, 120.25, "OB" & t, False, "", "", "", 0)
            Import.DifferencialDatabase.InsertImportRow(IDImport, "C" & t, "", "BOSCH", "Filtr " & t, "Šroubovací " & t, "Olejové " & t, "Import " & t, "", "", 0, 99, "OC" & t, False, "", "", "", 0)
            ' a row without a brand is not taken
            Import.DifferencialDatabase.InsertImportRow(IDImport, "D" & t, "", "", "Bez značky", "", "", "", "", "", 0, 1, "", False, "", "", "", 0)
            Assert.Equal(3, CInt(Scalar("SELECT count(*) FROM IMPORT_KartySkupin WHERE ID_Import=" & IDImport)))
            Assert.Equal(650.5, CDbl(Scalar("SELECT Cena_Nakupni FROM IMPORT_KartySkupin WHERE ID_Import=" & IDImport & " AND Kod_Zbozi='A" & t & "'")), 2)

            ' the structure of the rows: one group, two subgroups, two names
            Dim rs As Import.ImportResult = Import.Struktura.CreateStructureByImportDifferentialDatabase(IDImport, False)
            Assert.True(rs.OK, rs.ErrText)
            Assert.Equal(2, CInt(Scalar("SELECT count(*) FROM SKLAD_CIS_Produktoveskupiny WHERE ID_Level=2 AND ID_Parent=(SELECT ID FROM SKLAD_CIS_Produktoveskupiny WHERE ID_Level=1 AND Nazev='Import " & t & "')")))

            ' a product group per code and brand
            Dim rg As Import.ImportResult = Import.Skupiny.CreateByImportDifferentialDatabase(IDImport)
            Assert.True(rg.OK, rg.ErrText)
            Assert.Equal(3, rg.RowsAffected)
            Assert.Equal(0, CInt(Scalar("SELECT count(*) FROM IMPORT_KartySkupin WHERE ID_Import=" & IDImport & " AND ID_Skupina=-1")))
            Dim gA As Integer = Produkty.Skupina.GetID("A" & t, "BOSCH")
            Assert.Equal("Kotouč " & t, Produkty.Skupina.Zarazeni(gA).TextNazev)
            ' run again: nothing new
            Assert.Equal(0, Import.Skupiny.CreateByImportDifferentialDatabase(IDImport).RowsAffected)
        End Sub

        <Fact>
        Public Sub CarrierExportWritesPplLines()
            Connect()
            Dim t As New DataTable
            For Each c As String In {"EAN_Dynamic", "Cena_Zasilky", "PSC", "Prijemce", "Ulice", "Mesto", "Telefon", "Slozenka_Variabil"}
                t.Columns.Add(c, GetType(String))
            Next
            t.Rows.Add("40012345678", "1234,5", "110 00", "Autoservis Novák, s.r.o.", "Dlouhá 12", "Praha 1", "+420602111222", "2024001")
            t.Rows.Add("40012345679", "99", "602 00", "Jan Dvořák", "Masarykova 3", "Brno", "", "2024002")
            Dim f As New Form
            Dim g As New Infragistics.Win.UltraWinGrid.UltraGrid
            f.Controls.Add(g)
            g.DataSource = t
            Dim soubor As String = Path.Combine(Path.GetTempPath(), "c16_ppl_" & Tag() & ".txt")
            ' the exporter ends with a message box; OK it as a user would
            Using closer As New System.Threading.Timer(Sub(o)
                                                           For Each fm As Form In Application.OpenForms.Cast(Of Form).ToList
                                                               If fm IsNot f Then fm.BeginInvoke(Sub() fm.Close())
                                                           Next
                                                       End Sub, Nothing, 300, 300)
                Dim e As New Doprava.Exporter(Doprava.Dopravci.PPL, soubor, g)
            End Using
            Dim lines As String() = File.ReadAllLines(soubor)
            Assert.Equal(2, lines.Length)
            Assert.Equal("40012345678" & vbTab & "1234.50" & vbTab & "11000" & vbTab & "Autoservis Novák s.r.o.,Dlouhá 12,12,Praha 1" & vbTab & "+420602111222" & vbTab & "2024001" & vbTab & "CR" & vbTab, lines(0))
            Assert.StartsWith("40012345679" & vbTab & "99.00" & vbTab & "60200" & vbTab, lines(1))
            File.Delete(soubor)
        End Sub

        <Fact>
        Public Sub CzechPostBarcodeCheckDigit()
            ' weights 1,8,6,4,2,3,5,9,7 over the last nine digits, mod 11; 0 gives 5, 1 gives 0
            Assert.Equal(4, Dopravy.Doprava.CzechPost.GetCzechPostControlCharModulo11("123456789"))
            Assert.Equal(4, Dopravy.Doprava.CzechPost.GetCzechPostControlCharModulo11("DR123456789"))
            Assert.Equal(5, Dopravy.Doprava.CzechPost.GetCzechPostControlCharModulo11("000000000"))
            Assert.Equal(0, Dopravy.Doprava.CzechPost.GetCzechPostControlCharModulo11("000000008"))
        End Sub

    End Class

End Namespace
