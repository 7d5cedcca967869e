' Tests of the central catalogue sync's group steps (NETCore.Import.Skupiny), the product groups'
' turnover identifiers (NETCore.Produkty.Skupina.VypocetIndetifikatoruObratkovosti) and the Gemini
' bank statement import (Banky.Importer), through Core's own classes against the SQL Server stand-in
' (env IXLEZA_SQL, IXLEZA_SQL_DB; login IXLEZA_SQL_USER / IXLEZA_SQL_PWD, default sa / sa). Each test
' makes its own rows with codes of its own.
Imports System.IO
Imports Xunit
Imports Core
Imports Core.NETCore

Namespace Tests

    Public Class SyncTests

        ' the connection and SQL helpers of StockTests
        Private Shared Sub Connect()
            StockTests.Connect()
        End Sub

        Private Shared Function Scalar(ByVal Sql As String) As Object
            Return StockTests.Scalar(Sql)
        End Function

        Private Shared Sub Execute(ByVal Sql As String)
            StockTests.Execute(Sql)
        End Sub

        Private Shared Function NextID(ByVal Table As String) As Integer
            Return StockTests.NextID(Table)
        End Function

        Private Shared Function Tag() As String
            Return StockTests.Tag()
        End Function

        ''' <summary>A product group card (SKLAD_Produkty, ID_Level 1) as the group editor leaves it.</summary>
        Private Shared Function AddGroup(ByVal Kod As String, ByVal Znacka As String, ByVal Nazev As String, ByVal IdentA As String, ByVal IdentB As String, ByVal IdentC As String, ByVal RC As Double, ByVal Locked As Boolean) As Integer
            Dim ID As Integer = NextID("SKLAD_Produkty")
            Execute("INSERT INTO SKLAD_Produkty (ID, ID_Level, ID_Parent, ID_Typ, Kod_Zbozi, TecDoc_BrandName, Nazev, Nazev_2, IdentifA, IdentifB, IdentifC, Cena_Nakupni, Price_Locked, Archivace) VALUES (" &
                    ID & ", 1, -1, 1, '" & Kod & "', '" & Znacka & "', '" & Nazev & "', '', '" & IdentA & "', '" & IdentB & "', '" & IdentC & "', " & Str(RC) & ", " & IIf(Locked, 1, 0) & ", 0)")
            Return ID
        End Function

        Private Shared Function Col(ByVal Column As String, ByVal ID As Integer) As String
            Return Scalar("SELECT " & Column & " FROM SKLAD_Produkty WHERE ID=" & ID) & ""
        End Function

        <Fact>
        Public Sub SyncUpdatesGroupsIdentifiersAndReferencePrices()
            Connect()
            Dim t As String = Tag()
            Dim g1 As Integer = AddGroup("G1" & t, "BOSCH", "Starý název " & t, "X", "lokální", "B", 100, False)
            Dim g3 As Integer = AddGroup("G3" & t, "BOSCH", "Zamčená " & t, "", "", "", 80, True)

            ' the rows as the sync writes them from the central catalogue: the three identifiers merged
            ' into slot 2, MOC into Cena_Nakupni and the reference price (RC) last
            Dim IDImport As Integer = Import.ImportSessions.CreateSession("Sync " & t, "test", "on-line aktualizace")
            Dim b As New Import.DifferencialDatabase.InsertBatch
            b.AddRow_ImportGroups(False, IDImport, "G1" & t, "TD1" & t, "BOSCH", "Kotouč " & t, "", "", "", "druhý " & t, "popis " & t, 30, 999, "", False, "", "", "", 0, "", "AB1", "", 250)
            b.AddRow_ImportGroups(False, IDImport, "G2" & t, "TD2" & t, "BOSCH", "Filtr " & t, "", "", "", "", "", 30, 500, "", False, "", "", "", 0, "", "C", "", 120)
            b.AddRow_ImportGroups(False, IDImport, "G3" & t, "", "BOSCH", "Zamčená " & t, "", "", "", "", "", 0, 400, "", False, "", "", "", 0, "", "A", "", 90)
            Assert.True(b.SaveBatch(True))

            ' G1 and G3 exist and are linked, G2 is made (not flagged new), priced with its reference price
            Dim rc As Import.ImportResult = Import.Skupiny.CreateByImportDifferentialDatabase(IDImport, False)
            Assert.True(rc.OK, rc.ErrText)
            Assert.Equal(1, rc.RowsAffected)
            Dim g2 As Integer = Produkty.Skupina.GetID("G2" & t, "BOSCH")
            Assert.True(g2 > 0)
            Assert.Equal("0", Col("IsNew", g2))
            Assert.Equal(120.0, CDbl(Col("Cena_Nakupni", g2)), 2)
            Assert.Equal(g1, CInt(Scalar("SELECT ID_Skupina FROM IMPORT_KartySkupin WHERE ID_Import=" & IDImport & " AND Kod_Zbozi='G1" & t & "'")))

            ' names, TecDoc code and description follow the central card; only G1 differed
            Dim ru As Import.ImportResult = Import.Skupiny.UpdateByImportDifferentialDatabase(IDImport, True, True, True, True)
            Assert.True(ru.OK, ru.ErrText)
            Assert.Equal(1, ru.RowsAffected)
            Assert.Equal("Kotouč " & t, Col("Nazev", g1))
            Assert.Equal("druhý " & t, Col("Nazev_2", g1))
            Assert.Equal("TD1" & t, Col("TecDoc_Kod", g1))
            Assert.Equal("popis " & t, Col("Popis", g1))
            Assert.Equal("30", Col("TecDoc_BrandID", g1))

            ' merged into slot 2: only IdentifB is written, the local A and C stay
            Dim ri As Import.ImportResult = Import.Skupiny.UpdateIndetifikatorByImportDifferentialDatabase(IDImport, 2)
            Assert.True(ri.OK, ri.ErrText)
            Assert.Equal(3, ri.RowsAffected)
            Assert.Equal("X", Col("IdentifA", g1))
            Assert.Equal("AB1", Col("IdentifB", g1))
            Assert.Equal("B", Col("IdentifC", g1))
            ' a second run finds nothing to change
            Assert.Equal(0, Import.Skupiny.UpdateIndetifikatorByImportDifferentialDatabase(IDImport, 2).RowsAffected)
            ' not merged (-1): all three slots follow the import, the empty ones too (only G1 had a local A)
            Assert.Equal(1, Import.Skupiny.UpdateIndetifikatorByImportDifferentialDatabase(IDImport, -1).RowsAffected)
            Assert.Equal("", Col("IdentifA", g1))
            Assert.Equal("AB1", Col("IdentifB", g1))

            ' the reference price comes from the RC column, not from the MOC; the locked group keeps its price
            Dim rp As Import.ImportResult = Import.Skupiny.UpdateReferencePriceByImportDifferentialDatabase(IDImport)
            Assert.True(rp.OK, rp.ErrText)
            Assert.Equal(1, rp.RowsAffected)
            Assert.Equal(250.0, CDbl(Col("Cena_Nakupni", g1)), 2)
            Assert.Equal(80.0, CDbl(Col("Cena_Nakupni", g3)), 2)
        End Sub

        <Fact>
        Public Sub WholeSyncRunAsScheduledTask()
            Connect()
            Dim t As String = Tag()
            Dim Znacka As String = "ZN" & t
            ' the central catalogue (the same stand-in database): two group cards of a brand of this run, a
            ' supplier's price list with its converter to those cards and its stock
            Dim g1 As Integer = AddGroup("C1" & t, Znacka, "Kotouč " & t, "A", "", "", 100, False)
            Dim g2 As Integer = AddGroup("C2" & t, Znacka, "Filtr " & t, "", "", "", 50, False)
            Dim Centralni As Integer = NextID("SYSTEM_Kontakty")
            Execute("INSERT INTO SYSTEM_Kontakty (ID, Nazev, JeDodavatel, Je_Provozovna) VALUES (" & Centralni & ", 'Centrální " & t & "', 1, 0)")
            Dim Mistni As Integer = Centralni + 1
            Execute("INSERT INTO SYSTEM_Kontakty (ID, Nazev, JeDodavatel, Je_Provozovna) VALUES (" & Mistni & ", 'Místní " & t & "', 1, 0)")
            Dim c As Integer = NextID("SYSTEM_Kontakty_Cenik")
            Execute("INSERT INTO SYSTEM_Kontakty_Cenik (ID, ID_Kontakt, Cizi_Kod, Znacka, Cena) VALUES (" & c & ", " & Centralni & ", 'X1" & t & "', 'SUP', 120)")
            Execute("INSERT INTO SYSTEM_Kontakty_Cenik (ID, ID_Kontakt, Cizi_Kod, Znacka, Cena) VALUES (" & c + 1 & ", " & Centralni & ", 'X2" & t & "', 'SUP', 60)")
            Dim x As Integer = NextID("SYSTEM_Kontakty_Cross")
            Execute("INSERT INTO SYSTEM_Kontakty_Cross (ID, ID_Kontakt, Cizi_Kod, Znacka, Cizi_Nazev, ID_Produkt) VALUES (" & x & ", " & Centralni & ", 'X1" & t & "', 'SUP', 'Kotouč', " & g1 & ")")
            Execute("INSERT INTO SYSTEM_Kontakty_Cross (ID, ID_Kontakt, Cizi_Kod, Znacka, Cizi_Nazev, ID_Produkt) VALUES (" & x + 1 & ", " & Centralni & ", 'X2" & t & "', 'SUP', 'Filtr', " & g2 & ")")
            Execute("INSERT INTO SYSTEM_Kontakty_Dodavatele_StavSkladu (ID_Partner, ID_Skupina, Kod_Zbozi, Znacka, Pobocka, MJ_Skladem) VALUES (" & Centralni & ", " & g1 & ", 'X1" & t & "', 'SUP', 'Praha', 7)")
            ' this customer's login on the central server, allowed to see the central supplier's stock; locally
            ' that stock comes under the primary supplier
            Dim Zakaznik As Integer = Centralni + 2
            Execute("INSERT INTO SYSTEM_Kontakty (ID, Nazev, JeOdberatel, Je_Provozovna) VALUES (" & Zakaznik & ", 'Zákazník " & t & "', 1, 0)")
            Execute("INSERT INTO SYSTEM_Kontakty_Settings (IDPartner, CentralSyncLogin, CentralSyncPwd, CentralSyncEnabled) VALUES (" & Zakaznik & ", 'u" & t & "', 'heslo', 1)")
            Execute("INSERT INTO SYSTEM_Kontakty_AllowSupplier (ID_Customer, ID_Supplier, ID_Typ) VALUES (" & Zakaznik & ", " & Centralni & ", 1)")
            Dim Primarni As Integer = Centralni + 3
            Execute("INSERT INTO SYSTEM_Kontakty (ID, Nazev, JeDodavatel, JeDodavatel_Zkratka, Je_Provozovna) VALUES (" & Primarni & ", 'Centrála " & t & "', 1, 'CE', 0)")

            ' the configuration as the sync settings save it: groups of the brand, the supplier's converter,
            ' price list and stock
            Dim Server As String = If(Environment.GetEnvironmentVariable("IXLEZA_SQL"), "127.0.0.1,14330")
            Dim cfg As New IxlezaSyncManagerConfiguration(-1)
            cfg.ConnectionSetting = New IxlezaSyncManagerConfiguration.ConnectionConfiguration(Server, If(Environment.GetEnvironmentVariable("IXLEZA_SQL_USER"), "sa"), If(Environment.GetEnvironmentVariable("IXLEZA_SQL_PWD"), "sa"), If(Environment.GetEnvironmentVariable("IXLEZA_SQL_DB"), "IXLEZA"), "", "")
            cfg.chkOmezitZnacky = True
            cfg.Brands.Add(Znacka)
            cfg.chkSkupiny_Aktualizovat = True
            cfg.chkSkupiny_Identifikatory = True
            cfg.chkSkupiny_IdentifikatorySloucit = True
            cfg.nmSkupiny_IdentifikatorySloucitCislo = 2
            cfg.SyncRefferencePrice = True
            cfg.chkDodavatele_Dostupnost = True
            cfg.ConnectionSetting.SyncServerLogin = "u" & t
            cfg.ConnectionSetting.SyncServerPwd = "heslo"
            cfg.PrimarySupplierSync = True
            cfg.PrimarySupplierID = Primarni
            cfg.PrimarySupplierPercentAdd = 10
            cfg.SyncReplacing = True
            cfg.chkSkupiny_UniDily = True
            cfg.chkReindex = True
            cfg.Suppliers.Add(New IxlezaSyncManagerConfiguration.SupplierConfig With {.IDOnCentral = Centralni, .IDOnLocal = Mistni, .Selected = True})
            Dim ID As Integer = cfg.ConfigurationSaveAs("Sync " & t, "test")

            ' the scheduled task, in a program whose main window takes the progress
            NETCore.UserInterface.MainForm.SetNew(New ProgressHost)
            Core.df.TASK_Run("SYNC", ID)

            Dim IDImport As Integer = CInt(Scalar("SELECT Max(ID) FROM CROSS_Import WHERE Soubor='on-line aktualizace'"))
            Dim Report As String = Scalar("SELECT Report FROM CROSS_Import WHERE ID=" & IDImport) & ""
            Assert.DoesNotContain("Chyba", Report, StringComparison.OrdinalIgnoreCase)
            ' the card's identifiers merged into slot 2
            Assert.Equal("A", Col("IdentifB", g1))
            ' the local supplier gets the converter to the central cards, its price list and its stock
            Assert.Equal(g1, CInt(Scalar("SELECT ID_Produkt FROM SYSTEM_Kontakty_Cross WHERE ID_Kontakt=" & Mistni & " AND Cizi_Kod='X1" & t & "'")))
            Assert.Equal(g2, CInt(Scalar("SELECT ID_Produkt FROM SYSTEM_Kontakty_Cross WHERE ID_Kontakt=" & Mistni & " AND Cizi_Kod='X2" & t & "'")))
            Assert.Equal(120.0, CDbl(Scalar("SELECT Cena FROM SYSTEM_Kontakty_Cenik WHERE ID_Kontakt=" & Mistni & " AND Cizi_Kod='X1" & t & "'")), 2)
            Assert.Equal(2, CInt(Scalar("SELECT count(*) FROM SYSTEM_Kontakty_Cenik WHERE ID_Kontakt=" & Mistni)))
            Assert.Equal(g1, CInt(Scalar("SELECT ID_Skupina FROM SYSTEM_Kontakty_Dodavatele_StavSkladu WHERE ID_Partner=" & Mistni & " AND Kod_Zbozi='X1" & t & "'")))
            ' the customer's stock figures: the central supplier's stock of the group card, under the primary
            ' supplier, priced at the card's price plus 10 %
            Assert.Equal(g1, CInt(Scalar("SELECT ID_Skupina FROM SYSTEM_Kontakty_Dodavatele_StavSkladu WHERE ID_Partner=" & Primarni & " AND Kod_Zbozi='C1" & t & "'")))
            Assert.Equal(110.0, CDbl(Scalar("SELECT Cena FROM SYSTEM_Kontakty_Cenik WHERE ID_Kontakt=" & Primarni & " AND Cizi_Kod='C1" & t & "'")), 2)
            ' nothing of this run is left in the differential database
            Assert.Equal(0, CInt(Scalar("SELECT count(*) FROM IMPORT_KartySkupin WHERE ID_Import=" & IDImport)))
        End Sub

        <Fact>
        Public Sub UniversalPartsTopFolderIsNotASubfolderOfTheSameName()
            Connect()
            Dim t As String = Tag()
            ' the universal parts import asks for each folder by name under its parent (-1 on the top level)
            Dim m As New IxlezaSyncManager(New IxlezaSyncManagerConfiguration(-1))
            Dim GetFolder = GetType(IxlezaSyncManager).GetMethod("GetEshopStructure", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Dim Koren As Integer = CInt(GetFolder.Invoke(m, New Object() {"Díly " & t, -1}))
            Dim Pod As Integer = CInt(GetFolder.Invoke(m, New Object() {"Brzdy " & t, Koren}))
            ' a top-level folder of the same name as that subfolder is a folder of its own
            Dim Horni As Integer = CInt(GetFolder.Invoke(m, New Object() {"Brzdy " & t, -1}))
            Assert.True(Koren > 0 AndAlso Pod > 0)
            Assert.NotEqual(Pod, Horni)
            Assert.Equal(-1, CInt(Scalar("SELECT ID_Parent FROM SKLAD_Produkty_EshopStructure WHERE ID=" & Horni)))
            Assert.Equal(Koren, CInt(Scalar("SELECT ID_Parent FROM SKLAD_Produkty_EshopStructure WHERE ID=" & Pod)))
        End Sub

        <Fact>
        Public Sub SyncConfigurationKeepsItsPercentageInAnotherCulture()
            Connect()
            Dim t As String = Tag()
            Dim Kultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
            Try
                ' saved by a task that runs in an English culture, read on a Czech workstation
                Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
                Dim cfg As New IxlezaSyncManagerConfiguration(-1)
                cfg.PrimarySupplierPercentAdd = 2.5
                Dim ID As Integer = cfg.ConfigurationSaveAs("Sync " & t, "test")
                Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("cs-CZ")
                Assert.Equal(2.5, New IxlezaSyncManagerConfiguration(ID).PrimarySupplierPercentAdd, 3)
            Finally
                Threading.Thread.CurrentThread.CurrentCulture = Kultura
            End Try
        End Sub

        <Fact>
        Public Sub TurnoverIdentifiersOfGroups()
            Connect()
            Dim t As String = Tag()
            Dim busy As Integer = AddGroup("T1" & t, "FEBI", "Obrátková " & t, "", "", "", 0, False)
            Dim idle As Integer = AddGroup("T2" & t, "FEBI", "Ležák " & t, "", "", "stará", 0, False)
            Dim archived As Integer = AddGroup("T3" & t, "FEBI", "Archiv " & t, "", "", "Z", 0, False)
            Execute("UPDATE SKLAD_Produkty SET Archivace=1 WHERE ID=" & archived)
            ' a supplier's product under the busy group, issued 30 times this month; one cancelled issue
            ' of the idle group does not count
            Dim prod As Integer = NextID("SKLAD_Produkty")
            Execute("INSERT INTO SKLAD_Produkty (ID, ID_Level, ID_Parent, ID_Typ, Kod_Zbozi) VALUES (" & prod & ", 2, " & busy & ", 1, 'P" & t & "')")
            Dim vydejka As Integer = NextID("DOKLADY_Prijemky")
            Execute("INSERT INTO DOKLADY_Prijemky (ID, ID_Typ, Datum, Je_Storno) VALUES (" & vydejka & ", 2, GetDate(), 0)")
            Execute("INSERT INTO DOKLADY_Prijemky (ID, ID_Typ, Datum, Je_Storno) VALUES (" & vydejka + 1 & ", 2, GetDate(), 1)")
            Dim pol As Integer = NextID("DOKLADY_Polozky")
            For i As Integer = 0 To 29
                Execute("INSERT INTO DOKLADY_Polozky (ID, ID_Prijemka, ID_Produkt, Mnozstvi_Vydej) VALUES (" & pol + i & ", " & vydejka & ", " & prod & ", 1)")
            Next
            Execute("INSERT INTO DOKLADY_Polozky (ID, ID_Prijemka, ID_Produkt, Mnozstvi_Vydej) VALUES (" & pol + 30 & ", " & vydejka + 1 & ", " & idle & ", 5)")

            Dim n As Integer = Produkty.Skupina.VypocetIndetifikatoruObratkovosti(True)
            Assert.True(n >= 2)
            Assert.Contains(Col("IdentifC", busy), New String() {"A", "B", "C"})
            Assert.Equal("N", Col("IdentifC", idle))
            Assert.Equal("Z", Col("IdentifC", archived))
        End Sub

        <Fact>
        Public Sub GeminiStatementImport()
            Connect()
            Dim t As String = Tag()
            Dim Ucet As String = "24" & t.GetHashCode.ToString("X8").Substring(0, 6) & "/2010"
            Dim Protiucet As String = "19-" & t.GetHashCode.ToString("X8").Substring(2, 6) & "/0100"
            ' our own account in EUR (currency 2) and a partner with the counter account
            Dim IDUcet As Integer = NextID("GLOBAL_BankovniUcty")
            Execute("INSERT INTO GLOBAL_BankovniUcty (ID, CisloUctu, CisloUctu_System, ID_Mena) VALUES (" & IDUcet & ", '" & Ucet & "', '" & Ucet & "', 2)")
            Dim IDPartner As Integer = NextID("SYSTEM_Kontakty")
            Execute("INSERT INTO SYSTEM_Kontakty (ID, Nazev, Je_Provozovna) VALUES (" & IDPartner & ", 'Plátce " & t & "', 0)")
            Execute("INSERT INTO SYSTEM_Kontakty_CislaUctu (ID, KontaktID, CisloUctu_Text, Hlavni) VALUES (" & NextID("SYSTEM_Kontakty_CislaUctu") & ", " & IDPartner & ", '" & Protiucet & "', 1)")

            Dim Dir As String = Path.Combine(Path.GetTempPath(), "gemini_" & t)
            Directory.CreateDirectory(Dir)
            Dim Soubor As String = Path.Combine(Dir, "vypis_" & t & ".txt")
            File.WriteAllLines(Soubor, New String() {
                "Cislo;Ucet;Datum;DatumPohybu;Castka;VS;Reference;Protiucet;Text",
                "12;" & Ucet & ";31.01.2026;30.01.2026;1 250,50;2026001;REF" & t & ";" & Protiucet & ";Úhrada faktury",
                "12;" & Ucet & ";31.01.2026;31.01.2026;-99.90;;;;Poplatek za vedení",
                "12;" & Ucet & ";31.01.2026;32.01.2026;10;;;;špatné datum"}, New Text.UTF8Encoding(False))
            Try
                Dim imp As New Banky.Importer
                Assert.Equal(2, imp.Import_Gemini(Dir, False))

                Assert.Equal(2, CInt(Scalar("SELECT count(*) FROM BANKA_Vypisy_Polozky WHERE CisloUctu='" & Ucet & "'")))
                Dim ID As Integer = CInt(Scalar("SELECT ID FROM BANKA_Vypisy_Polozky WHERE RefCisloiBanky='REF" & t & "'"))
                Assert.Equal(1250.5, Banka.BankovniDoklad.Castka(ID), 2)
                Assert.Equal(2, CInt(Scalar("SELECT ID_Mena FROM BANKA_Vypisy_Polozky WHERE ID=" & ID)))
                Assert.Equal(New Date(2026, 1, 30), Banka.BankovniDoklad.DatumVystaveni(ID).Date)
                Assert.Equal("2026001", Scalar("SELECT VarSymbol FROM BANKA_Vypisy_Polozky WHERE ID=" & ID) & "")
                Assert.Equal(IDPartner, CInt(Scalar("SELECT ID_Kontakt FROM BANKA_Vypisy_Polozky WHERE ID=" & ID)))
                Assert.Equal(-99.9, CDbl(Scalar("SELECT Castka FROM BANKA_Vypisy_Polozky WHERE CisloUctu='" & Ucet & "' AND isnull(RefCisloiBanky,'')=''")), 2)
                Assert.Equal(-1, CInt(Scalar("SELECT ID_Kontakt FROM BANKA_Vypisy_Polozky WHERE CisloUctu='" & Ucet & "' AND isnull(RefCisloiBanky,'')=''")))

                ' the same statement again brings nothing new
                Assert.Equal(0, New Banky.Importer().Import_Gemini(Soubor, False))
                Assert.Equal(2, CInt(Scalar("SELECT count(*) FROM BANKA_Vypisy_Polozky WHERE CisloUctu='" & Ucet & "'")))

                ' a file that is not there is reported to the caller
                Assert.Throws(Of FileNotFoundException)(Function() New Banky.Importer().Import_Gemini(Path.Combine(Dir, "neni.txt"), False))

                ' the next day's statement through the scheduled task (IMPBANKVPGEM, Params = the folder)
                File.WriteAllLines(Path.Combine(Dir, "vypis_" & t & "_2.txt"), New String() {
                    "13;" & Ucet & ";01.02.2026;01.02.2026;500;2026002;REF2" & t & ";;Záloha"}, New Text.UTF8Encoding(False))
                Core.df.TASK_Run("IMPBANKVPGEM", Dir)
                Assert.Equal(3, CInt(Scalar("SELECT count(*) FROM BANKA_Vypisy_Polozky WHERE CisloUctu='" & Ucet & "'")))
                Assert.Equal("13", Scalar("SELECT Cislo FROM BANKA_Vypisy_Polozky WHERE RefCisloiBanky='REF2" & t & "'") & "")
            Finally
                Directory.Delete(Dir, True)
            End Try
        End Sub

    End Class

End Namespace
