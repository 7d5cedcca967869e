' Tests of 003 Core's stock, product, price, partner, import and transport classes,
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

    Partial Public Class StockTests

        ''' <summary>
        ''' Connects through CoreTests.Connect, then puts a fixed administrator in as the session's
        ''' user, so each test runs under the same user whatever an earlier test logged in;
        ''' SyncTests connects through here too.
        ''' </summary>
        Friend Shared Sub Connect()
            CoreTests.Connect()
            ' the administrator, whatever user an earlier test left logged in
            CurrentConnection.mdCurrent.User = New Core.Login.ActiveUser(1, 2, 1, "Správce", "Administratori", True, "admin", 0, 99, Core.Login.Enums.LoginTypes.NamePassword, Core.Login.Enums.InterfaceTypes.Standard, New Microsoft.VisualBasic.Collection)
        End Sub

        ''' <summary>
        ''' Returns what ExecuteScalar gives for the first column of the first row: Nothing when no
        ''' row comes back and DBNull for a NULL value, which is why callers convert with CInt, CDbl
        ''' or CStr or append "" to the result.
        ''' </summary>
        Friend Shared Function Scalar(ByVal Sql As String) As Object
            Dim cmd As New SqlClient.SqlCommand(Sql, Database.Connection)
            Try
                Return cmd.ExecuteScalar()
            Finally
                ' Database.Close is called in Finally, so it runs whether the query succeeds or
                ' throws.
                Database.Close(cmd)
            End Try
        End Function

        ''' <summary>
        ''' Same pattern as Scalar, for the inserts, updates and deletes whose result is not needed.
        ''' </summary>
        Friend Shared Sub Execute(ByVal Sql As String)
            Dim cmd As New SqlClient.SqlCommand(Sql, Database.Connection)
            Try
                cmd.ExecuteNonQuery()
            Finally
                Database.Close(cmd)
            End Try
        End Sub

        Friend Shared Function NextID(ByVal Table As String) As Integer
            ' isnull turns the NULL Max of an empty table into 0, so the first ID there is 1;
            ' otherwise the result is the highest ID plus one.
            Return CInt(Scalar("SELECT isnull(Max(ID),0)+1 FROM " & Table))
        End Function

        ''' <summary>A unique suffix, so names and codes of one run do not meet those of another.</summary>
        Friend Shared Function Tag() As String
            ' The "N" format gives the GUID's 32 hex digits without hyphens; callers cut the eight
            ' kept here further, as seven for an ICO after a one-digit prefix or four or five for
            ' a shortcut.
            Return Guid.NewGuid.ToString("N").Substring(0, 8)
        End Function

        ''' <summary>A partner row (SYSTEM_Kontakty) as the partner screens leave it.</summary>
        Private Shared Function AddPartner(ByVal Nazev As String, ByVal ICO As String, ByVal Zkratka As String, ByVal Hladina As Integer) As Integer
            ' A non-empty Zkratka makes a supplier and an empty one a customer, since the two IIf
            ' flags are always opposite; Hladina is stored as CenovaSkupina, and 0 is passed for
            ' partners without a level.
            Dim ID As Integer = NextID("SYSTEM_Kontakty")
            Execute("INSERT INTO SYSTEM_Kontakty (ID, Nazev, NazevFirmy, ICO, JeDodavatel, JeOdberatel, JeDodavatel_Zkratka, Je_Provozovna, CenovaSkupina, ID_Area, CenovyRezim) VALUES (" &
                    ID & ", '" & Nazev & "', '" & Nazev & "', '" & ICO & "', " & IIf(Zkratka <> "", 1, 0) & ", " & IIf(Zkratka = "", 1, 0) & ", '" & Zkratka & "', 0, " & Hladina & ", -1, 0)")
            Return ID
        End Function

        ''' <summary>Group, subgroup, assortment and name rows as the structure editor leaves them; returns the name ID.</summary>
        Private Shared Function AddStructureRows(ByVal Skupina As String, ByVal Podskupina As String, ByVal Sortiment As String, ByVal Nazev As String) As Integer
            Dim IDSk As Integer = NextID("SKLAD_CIS_Produktoveskupiny")
            ' The level-1 group has parent -1 and the level-2 subgroup takes IDSk + 1 with IDSk as
            ' parent; IDSk + 1 is free because IDSk is already the table's maximum plus one.
            Execute("INSERT INTO SKLAD_CIS_Produktoveskupiny (ID, Nazev, ID_Level, ID_Parent) VALUES (" & IDSk & ", '" & Skupina & "', 1, -1)")
            Execute("INSERT INTO SKLAD_CIS_Produktoveskupiny (ID, Nazev, ID_Level, ID_Parent) VALUES (" & IDSk + 1 & ", '" & Podskupina & "', 2, " & IDSk & ")")
            Dim IDSo As Integer = NextID("SKLAD_CIS_Sortimenty")
            ' The assortment hangs on the subgroup and the name on the assortment, so the returned
            ' name ID reaches group, subgroup and assortment through these parent links.
            Execute("INSERT INTO SKLAD_CIS_Sortimenty (ID, Nazev, ID_Skupina) VALUES (" & IDSo & ", '" & Sortiment & "', " & IDSk + 1 & ")")
            Dim IDNa As Integer = NextID("SKLAD_CIS_Nazvy")
            Execute("INSERT INTO SKLAD_CIS_Nazvy (ID, Nazev, ID_Sortiment) VALUES (" & IDNa & ", '" & Nazev & "', " & IDSo & ")")
            Return IDNa
        End Function

        ''' <summary>A product group card (SKLAD_Produkty, level 1) with a name from the structure.</summary>
        Private Shared Function AddGroupCard(ByVal Kod As String, ByVal Znacka As String, ByVal IDNazev As Integer) As Integer
            ' The UPDATE below fills the card by its ID, so it relies on NewID having left a row
            ' with that ID in SKLAD_Produkty.
            Dim ID As Integer = Database.NewID("SKLAD_Produkty")
            Execute("UPDATE SKLAD_Produkty SET ID_Level=1, ID_Parent=-1, ID_Typ=1, Kod_Zbozi='" & Kod & "', TecDoc_BrandName='" & Znacka & "', Nazev='karta " & Kod & "', ID_Nazev=" & IDNazev & " WHERE ID=" & ID)
            ' Called only after ID_Nazev is written, so the name assignment is refreshed before
            ' the card's placement is read or products are made under it.
            Produkty.Skupina.AktulizovatPrirazeniNazvu()
            Return ID
        End Function

        <Fact>
        Public Sub CustomerPriceForEachDiscountType()
            Connect()
            Dim t As String = Tag()
            Dim IDDod As Integer = AddPartner("Dodavatel " & t, "8" & t.Substring(0, 7), "C" & t.Substring(0, 4), 0)
            Dim IDHladina As Integer = NextID("GLOBAL_CenoveHladiny")
            Execute("INSERT INTO GLOBAL_CenoveHladiny (ID, Nazev, Rabat_Procenta, Referencni) VALUES (" & IDHladina & ", 'Hladina " & t & "', 10, 0)")
            ' No shortcut is passed, so this partner is stored as a customer, with the new 10 %
            ' level as its price level.
            Dim IDZak As Integer = AddPartner("Zákazník " & t, "7" & t.Substring(0, 7), "", IDHladina)
            Dim IDNazev As Integer = AddStructureRows("Ceny " & t, "Kotouče " & t, "Přední " & t, "Kotouč " & t)
            Dim g As Integer = AddGroupCard("P" & t, "BOSCH", IDNazev)
            ' The supplier's product under group card g; its purchase price is set to 600 next and
            ' every price below is computed for it.
            Dim p As Integer = Produkty.Produkt.GetID(g, IDDod, True)
            Execute("UPDATE SKLAD_Produkty SET Cena_Nakupni=600 WHERE ID=" & p)
            Dim IDCena As Integer = NextID("SKLAD_Produkty_Ceny")
            ' The level-0 row holds the list price 1000 with no discount, and the next row holds
            ' 900 and 10 % for the customer's level; the asserts expect 1000 as CenaPultova and 10
            ' as RabatZakladni.
            Execute("INSERT INTO SKLAD_Produkty_Ceny (ID, ID_Produkt, ID_Hladina, Cena_Prodejni, Rabat_Procenta, ID_Area) VALUES (" & IDCena & ", " & p & ", 0, 1000, 0, -1)")
            Execute("INSERT INTO SKLAD_Produkty_Ceny (ID, ID_Produkt, ID_Hladina, Cena_Prodejni, Rabat_Procenta, ID_Area) VALUES (" & IDCena + 1 & ", " & p & ", " & IDHladina & ", 900, 10, -1)")
            ' The customer's row for the card's product group with supplier -1: 5 % extra
            ' discount, and a 40 % markup that the markup regime uses further down.
            Dim IDSleva As Integer = NextID("SYSTEM_Kontakty_Slevy")
            Execute("INSERT INTO SYSTEM_Kontakty_Slevy (ID, ID_Zakaznik, ID_Hladina, ID_Skupina_Typ, ID_Skupina, ID_Dodavatel, Rabat_Procenta, Marze_Procenta) VALUES (" &
                    IDSleva & ", " & IDZak & ", " & IDHladina & ", 1, " & Produkty.Skupina.Zarazeni(g).IDPSkupina & ", -1, 5, 40)")

            ' discounts off the list price: 10 % of the level and 5 % of the customer
            Dim c As InterfaceDefinition.RALMETEC.CatalogItemPrice = Ceny.Prodejni.Zakaznika.Cena(IDZak, p)
            ' No margin row exists yet, so the plain discount type applies.
            Assert.Equal(InterfaceDefinition.Enums.TypSlevy.RabatovaSleva, c.TypSlevy)
            Assert.Equal(1000, c.CenaPultova, 2)
            Assert.Equal(10, c.RabatZakladni, 2)
            Assert.Equal(5, c.RabatDodatecny, 2)
            ' The discounts add rather than compound: 1000 × (1 − 15 %) = 850, where compounding
            ' would give 855.
            Assert.Equal(850, c.CenaProdejni, 2)

            ' an e-shop discount of 3 % for today and for all days; the old settings come back after
            Dim Den As Integer = If(Now.DayOfWeek = DayOfWeek.Sunday, 7, CInt(Now.DayOfWeek))
            ' The e-shop settings are Shared properties, reached by reflection with Nothing as the
            ' instance; Den maps Monday to 1 and Sunday to 7, naming Sleva_Den1 to Sleva_Den7.
            Dim Web As Type = GetType(Core.Setting.SettingForIxlezaWeb)
            Dim Props As String() = {"Sleva_VsechnyDny", "Sleva_VsechnyDny_Hodnota", "Sleva_Den" & Den, "Sleva_Den" & Den & "_Hodnota"}
            ' The old values are captured before any change so the Finally can put each back; the
            ' settings are shared and would otherwise change prices in later tests.
            Dim Stare As Object() = Props.Select(Function(n) Web.GetProperty(n).GetValue(Nothing)).ToArray
            Try
                For Each n As String In Props
                    ' Names ending in _Hodnota get the 3.0 percentage and the others the True
                    ' switch, for both the every-day and today's discount.
                    Web.GetProperty(n).SetValue(Nothing, If(n.EndsWith("_Hodnota"), CObj(3.0), CObj(True)))
                Next
                ' level 10 %, customer 5 % and the e-shop's 3 % off the list price
                Dim e As InterfaceDefinition.RALMETEC.CatalogItemPrice = Ceny.Prodejni.Zakaznika.Cena(IDZak, p, True)
                ' Although both the every-day and today's discount are 3, only 3 is added:
                ' RabatDodatecny is 5 + 3 = 8, and the total 18 % gives 1000 × 0.82 = 820.
                Assert.Equal(10, e.RabatZakladni, 2)
                Assert.Equal(8, e.RabatDodatecny, 2)
                Assert.Equal(820, e.CenaProdejni, 2)
            Finally
                ' Restores by index, since Stare was built in the same order as Props.
                For i As Integer = 0 To Props.Length - 1
                    Web.GetProperty(Props(i)).SetValue(Nothing, Stare(i))
                Next
            End Try

            ' catalogue discount: the discounts are the share of the markup (1000 - 600) kept
            Dim IDMarze As Integer = NextID("SYSTEM_Kontakty_Ceny_Marze")
            ' A margin row for the supplier with ID_Skupina_Typ and ID_Skupina both -1 and
            ' TypSlevy 1; while it exists the price takes the catalogue discount type, as the next
            ' assert checks.
            Execute("INSERT INTO SYSTEM_Kontakty_Ceny_Marze (ID, ID_Kontakt, ID_Skupina_Typ, ID_Skupina, Marze_Procenta, TypSlevy) VALUES (" & IDMarze & ", " & IDDod & ", -1, -1, 30, 1)")
            Dim k As InterfaceDefinition.RALMETEC.CatalogItemPrice = Ceny.Prodejni.Zakaznika.Cena(IDZak, p)
            Assert.Equal(InterfaceDefinition.Enums.TypSlevy.KatalogovaSleva, k.TypSlevy)
            ' The markup is 1000 − 600 = 400 and PodilMarze is 15, the level's 10 plus the
            ' customer's 5: 600 + 400 × 15 % = 660.
            Assert.Equal(660, k.CenaProdejni, 2)
            Assert.Equal(15, k.PodilMarze, 2)
            Assert.Equal(400, k.CelkovaMarzeCastka, 2)
            ' Removed so that the markup regime below is not priced by the catalogue discount.
            Execute("DELETE FROM SYSTEM_Kontakty_Ceny_Marze WHERE ID=" & IDMarze)

            ' the markup regime: purchase price 600 plus 40 %
            Partneri.Partner.CenovyRezim(IDZak) = Partneri.Partner.CenovyRezimZakaznika.Marze_k_NC
            ' In this regime the 40 % Marze_Procenta of the customer's discount row goes onto the
            ' purchase price: 600 × 1.4 = 840.
            Dim m As InterfaceDefinition.RALMETEC.CatalogItemPrice = Ceny.Prodejni.Zakaznika.Cena(IDZak, p)
            Assert.Equal(840, m.CenaProdejni, 2)

            ' a customer without a level pays the list price
            Dim c0 As InterfaceDefinition.RALMETEC.CatalogItemPrice = Ceny.Prodejni.Zakaznika.Cena(-1, p)
            ' -1 names no partner, so no level, discount or regime applies and the list price of
            ' 1000 stays.
            Assert.Equal(1000, c0.CenaProdejni, 2)
        End Sub

        <Fact>
        Public Sub ServiceCodeWithAnApostropheIsStoredAsTypedAndFoundAgain()
            Connect()
            ' An apostrophe ends a SQL string literal, so the code is stored and searched with one
            ' inside; the asserts check that it comes back unchanged and that GetID finds the same
            ' ID by it.
            Dim Kod As String = "S'" & Tag()
            Dim ID As Integer = Produkty.Sluzba.Create(Kod, "Služba " & Kod, "")
            Assert.True(ID > 0)
            Assert.Equal(Kod, CStr(Scalar("SELECT Kod_Zbozi FROM SKLAD_Produkty WHERE ID=" & ID)))
            Assert.Equal(ID, Produkty.Sluzba.GetID(Kod, -1))
        End Sub

        <Fact>
        Public Sub PriceLevelPickerPreselectsTheGivenLevel()
            Connect()
            ' Core gets a main window, a ProgressHost, before the picker form is built.
            Core.NETCore.UserInterface.MainForm.SetNew(New ProgressHost)
            Dim t As String = Tag()
            Dim IDHladina As Integer = NextID("GLOBAL_CenoveHladiny")
            ' Both levels carry the run's tag; the form is opened with the second one's ID, so
            ' preselecting the first row would fail the test.
            Execute("INSERT INTO GLOBAL_CenoveHladiny (ID, Nazev, Rabat_Procenta, Referencni) VALUES (" & IDHladina & ", 'A Hladina " & t & "', 5, 0)")
            Execute("INSERT INTO GLOBAL_CenoveHladiny (ID, Nazev, Rabat_Procenta, Referencni) VALUES (" & IDHladina + 1 & ", 'B Hladina " & t & "', 15, 0)")
            Using f As New frmListCenoveHladiny(IDHladina + 1)
                ' Exactly one selected row, and it holds the ID passed to the constructor.
                Assert.Equal(1, f.Grd.Selected.Rows.Count)
                Assert.Equal(IDHladina + 1, CInt(f.Grd.Selected.Rows(0).Cells("ID").Value))
            End Using
        End Sub

        <Fact>
        Public Sub PriceAreaPickerPreselectsTheGivenArea()
            Connect()
            Core.NETCore.UserInterface.MainForm.SetNew(New ProgressHost)
            Dim IDOblast As Integer = NextID("GLOBAL_PriceAreas")
            Execute("INSERT INTO GLOBAL_PriceAreas (ID, Nazev, Popis) VALUES (" & IDOblast & ", 'Oblast " & Tag() & "', '')")
            ' Checked the same way as the level picker, with one new area passed to the
            ' constructor.
            Using f As New frmListCenoveOblasti(IDOblast)
                Assert.Equal(1, f.Grd.Selected.Rows.Count)
                Assert.Equal(IDOblast, CInt(f.Grd.Selected.Rows(0).Cells("ID").Value))
            End Using
        End Sub

        <Fact>
        Public Sub PartnerLookupByIcoShortcutAndContact()
            Connect()
            Dim t As String = Tag()
            ' An eight-character ICO; the last assert shows that a three-character one is not
            ' looked up and gives -1.
            Dim ICO As String = "6" & t.Substring(0, 7)
            Dim IDZak As Integer = AddPartner("Autoservis " & t, ICO, "", 0)
            Dim IDDod As Integer = AddPartner("Dodavatel " & t, "5" & t.Substring(0, 7), "S" & t.Substring(0, 5), 0)
            Dim Email As String = "servis." & t & "@example.cz"
            ' The e-mail is stored as a contact of type 1, in plain and in Unicode-formatted form,
            ' for FindByKontakt to match.
            Execute("INSERT INTO SYSTEM_Kontakty_SeznamKontaktu (ID, KontaktID, TypKontaktuID, ObsahKontaktu, ObsahKontaktu_Unicode) VALUES (" &
                    NextID("SYSTEM_Kontakty_SeznamKontaktu") & ", " & IDZak & ", 1, '" & Email & "', '" & MdCore.df.STRING_UnicodeFormat(Email, False) & "')")

            Assert.Equal(IDZak, Partneri.UI.FindByICO(ICO))
            Assert.Equal(IDDod, Partneri.UI.FindBySupplierShortcut("S" & t.Substring(0, 5)))
            Dim r As Partneri.UI.PartnerSearchResult = Partneri.UI.FindByKontakt(Email)
            Assert.Equal(IDZak, r.IDKontakt)
            ' The customer is not a branch (Je_Provozovna 0), so the result carries -1 as its
            ' branch ID.
            Assert.Equal(-1, r.IDProvozovna)
            ' too short to look up
            Assert.Equal(-1, Partneri.UI.FindByICO("123"))
        End Sub

        <Fact>
        Public Sub CompetitorPriceOfACodeWithAnUnderscoreGetsItsOwnRow()
            Connect()
            Dim t As String = Tag()
            Dim IDKon As Integer = AddPartner("Konkurent " & t, "4" & t.Substring(0, 7), "", 0)
            ' The first code has X where the second has an underscore; in a SQL LIKE pattern "_"
            ' matches any one character, so a LIKE match on "A_…" would also hit this row.
            Dim a As Integer = Partneri.Konkurence.Cenik.Create(IDKon, "AX" & t, "BOSCH", 5, "100", 1, 100, True)
            Assert.True(a > 0)
            ' the underscore is a character of the code: a row of its own, the other code keeps its price
            Dim b As Integer = Partneri.Konkurence.Cenik.Create(IDKon, "A_" & t, "BOSCH", 5, "200", 1, 200, True)
            ' A distinct ID for the second code and the first row's price still at 100 show that
            ' the codes are kept apart.
            Assert.True(b > 0 AndAlso b <> a)
            Assert.Equal(100, CDbl(Scalar("SELECT Cena FROM SYSTEM_Kontakty_ConcurencyPriceList WHERE ID=" & a)), 2)
            ' the same code again updates its own row
            Assert.Equal(b, Partneri.Konkurence.Cenik.Create(IDKon, "A_" & t, "BOSCH", 5, "250", 1, 250, True))
            ' Create with an existing code returns that row's ID and overwrites its price, 200 to
            ' 250.
            Assert.Equal(250, CDbl(Scalar("SELECT Cena FROM SYSTEM_Kontakty_ConcurencyPriceList WHERE ID=" & b)), 2)
        End Sub

        <Fact>
        Public Sub SupplierPriceListIntoTheDifferentialDatabase()
            Connect()
            Dim t As String = Tag()
            Dim IDImport As Integer = Import.ImportSessions.CreateSession("Ceník " & t, "test", "cenik.csv")
            Assert.True(IDImport > 0)
            ' The twelfth argument is the purchase price; it is read back from IMPORT_KartySkupin
            ' as Cena_Nakupni.
            Import.DifferencialDatabase.InsertImportRow(IDImport, "A" & t, "", "BOSCH", "Kotouč " & t, "Přední " & t, "Kotouče " & t, "Import " & t, "", "", 0, 650.5, "OA" & t, False, "", "", "", 0)
            Import.DifferencialDatabase.InsertImportRow(IDImport, "B" & t, "", "BOSCH", "Filtr " & t, "Šroubovací " & t, "Olejové " & t, "Import " & t, "", "", 0, 120.25, "OB" & t, False, "", "", "", 0)
            Import.DifferencialDatabase.InsertImportRow(IDImport, "C" & t, "", "BOSCH", "Filtr " & t, "Šroubovací " & t, "Olejové " & t, "Import " & t, "", "", 0, 99, "OC" & t, False, "", "", "", 0)
            ' a row without a brand is not taken
            Import.DifferencialDatabase.InsertImportRow(IDImport, "D" & t, "", "", "Bez značky", "", "", "", "", "", 0, 1, "", False, "", "", "", 0)
            ' Four rows were passed and three are stored, so the brandless row was dropped.
            Assert.Equal(3, CInt(Scalar("SELECT count(*) FROM IMPORT_KartySkupin WHERE ID_Import=" & IDImport)))
            Assert.Equal(650.5, CDbl(Scalar("SELECT Cena_Nakupni FROM IMPORT_KartySkupin WHERE ID_Import=" & IDImport & " AND Kod_Zbozi='A" & t & "'")), 2)

        End Sub

        <Fact>
        Public Sub PriceLockFromAnImportSkipsLockedProductsAndCountsEach()
            Connect()
            Dim t As String = Tag()
            Dim IDDod As Integer = AddPartner("Dodavatel " & t, "3" & t.Substring(0, 7), "L" & t.Substring(0, 4), 0)
            Dim IDNazev As Integer = AddStructureRows("Zámky " & t, "Kotouče " & t, "Přední " & t, "Kotouč " & t)
            Dim g1 As Integer = AddGroupCard("L1" & t, "BOSCH", IDNazev)
            Dim g2 As Integer = AddGroupCard("L2" & t, "BOSCH", IDNazev)
            Dim p1 As Integer = Produkty.Produkt.GetID(g1, IDDod, True)
            Dim p2 As Integer = Produkty.Produkt.GetID(g2, IDDod, True)
            ' p1's price was locked earlier by user 7
            Execute("UPDATE SKLAD_Produkty SET Price_Locked=1, Price_Locked_IDUser=7 WHERE ID=" & p1)
            Dim IDImport As Integer = Import.ImportSessions.CreateSession("Zámky " & t, "test", "cenik.csv")
            ' These rows tie each code to its group card and the supplier's product, which is how
            ' the lock step reaches p1 and p2.
            Execute("INSERT INTO IMPORT_KartySkupin (ID_Import, Kod_Zbozi, Znacka, ID_Skupina, ID_Produkt) VALUES (" & IDImport & ", 'L1" & t & "', 'BOSCH', " & g1 & ", " & p1 & ")")
            Execute("INSERT INTO IMPORT_KartySkupin (ID_Import, Kod_Zbozi, Znacka, ID_Skupina, ID_Produkt) VALUES (" & IDImport & ", 'L2" & t & "', 'BOSCH', " & g2 & ", " & p2 & ")")

            ' without rewriting locked ones only p2 is locked, and p1 keeps its lock's user
            Dim r As Import.ImportResult = Import.Produkty.SetPriceLockByImportDifferentialDatabase(IDImport, IDDod, True, False)
            Assert.True(r.OK, r.ErrText)
            ' Locking without rewriting counts only the product not locked yet, p2.
            Assert.Equal(1, r.RowsAffected)
            ' The existing lock of user 7 is left as it was.
            Assert.Equal(7, CInt(Scalar("SELECT Price_Locked_IDUser FROM SKLAD_Produkty WHERE ID=" & p1)))
            Assert.Equal(1, CInt(Scalar("SELECT Price_Locked FROM SKLAD_Produkty WHERE ID=" & p2)))
            ' unlocking with rewriting counts both products
            Assert.Equal(2, Import.Produkty.SetPriceLockByImportDifferentialDatabase(IDImport, IDDod, False, True).RowsAffected)
        End Sub

        <Fact>
        Public Sub CzechPostFeesOfACarrierWithoutThemAreZero()
            Connect()
            ' a carrier whose Czech Post fees and declared value were never filled in
            Dim ID As Integer = NextID("DOPRAVA_CIS_SeznamDoprav")
            ' Only the name is filled, so the fee and declared-value columns stay NULL, and the
            ' getters return 0 for them.
            Execute("INSERT INTO DOPRAVA_CIS_SeznamDoprav (ID, NazevDopravy) VALUES (" & ID & ", 'Pošta " & Tag() & "')")
            Assert.Equal(0D, Dopravy.Doprava.CzechPost.GetCzechPostVyplatnePrevodem(ID))
            Assert.Equal(0D, Dopravy.Doprava.CzechPost.GetCzechPostVyplatneDobirka(ID))
            Assert.Equal(0D, Dopravy.Doprava.CzechPost.GetCzechPostUdanaCena(ID))
            Execute("DELETE FROM DOPRAVA_CIS_SeznamDoprav WHERE ID=" & ID)
        End Sub

        <Fact>
        Public Sub CzechPostBarcodeCheckDigit()
            ' weights 1,8,6,4,2,3,5,9,7 over the last nine digits, mod 11; 0 gives 5, 1 gives 0
            Assert.Equal(4, Dopravy.Doprava.CzechPost.GetCzechPostControlCharModulo11("123456789"))
            ' For "123456789" the weighted sum is 1+16+18+16+10+18+35+72+63 = 249, 249 mod 11 = 7
            ' and 11 − 7 = 4; the leading letters are skipped, so "DR123456789" also gives 4.
            Assert.Equal(4, Dopravy.Doprava.CzechPost.GetCzechPostControlCharModulo11("DR123456789"))
            ' All zeros give sum 0 and remainder 0, which maps to 5.
            Assert.Equal(5, Dopravy.Doprava.CzechPost.GetCzechPostControlCharModulo11("000000000"))
            ' 8 × 7 = 56 leaves remainder 1, which maps to 0.
            Assert.Equal(0, Dopravy.Doprava.CzechPost.GetCzechPostControlCharModulo11("000000008"))
        End Sub

    End Class

End Namespace
