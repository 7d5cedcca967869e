' The StockTests of the product structure (Produkty/Struktura.vb), product names and cross numbers
' (Prevodniky/Cross.vb), a supplier price list's structure and groups (Import/Struktura.vb) and the carrier
' export (Doprava/Exporter.vb).
Imports System.Data
Imports System.IO
Imports System.Windows.Forms
Imports Xunit
Imports Core
Imports Core.NETCore

Namespace Tests

    Partial Public Class StockTests

        <Fact>
        Public Sub StructureOfFourLevelsMovesAndMerges()
            ' Each Add call takes a four-level path (group, subgroup, assortment, name) and
            ' returns the ID of the name at the bottom, which must be positive for all three
            ' paths.
            Connect()
            Dim t As String = Tag()
            Dim n1 As Integer = Produkty.Struktura.Add("Brzdy " & t, "Kotouče " & t, "Přední " & t, "Kotouč " & t)
            Dim n2 As Integer = Produkty.Struktura.Add("Filtry " & t, "Olejové " & t, "Šroubovací " & t, "Filtr " & t)
            Dim n3 As Integer = Produkty.Struktura.Add("Kapaliny " & t, "Brzdové " & t, "DOT4 " & t, "Kapalina " & t)
            Assert.True(n1 > 0 AndAlso n2 > 0 AndAlso n3 > 0)
            ' The ID chain runs upward: IDSortiment gives the name's assortment, IDPodskupina
            ' gives that assortment's subgroup, and IDSkupina gives the subgroup's group.
            Dim pod1 As Integer = Produkty.Struktura.IDPodskupina(Produkty.Struktura.IDSortiment(n1))
            Dim sk1 As Integer = Produkty.Struktura.IDSkupina(pod1)
            Assert.Equal("Brzdy " & t, Produkty.Struktura.NazevSkupiny(sk1))
            ' the same path again finds the same name
            Assert.Equal(n1, Produkty.Struktura.Add("Brzdy " & t, "Kotouče " & t, "Přední " & t, "Kotouč " & t))

            ' move the subgroup "Kotouče" under "Filtry"
            Dim sk2 As Integer = Produkty.Struktura.IDSkupina(Produkty.Struktura.IDPodskupina(Produkty.Struktura.IDSortiment(n2)))
            ' IDSkupina is settable, so assigning a group ID to a subgroup moves the subgroup
            ' under that group; the following assert reads the parent back by name.
            Produkty.Struktura.IDSkupina(pod1) = sk2
            Assert.Equal("Filtry " & t, Produkty.Struktura.NazevSkupiny(Produkty.Struktura.IDSkupina(pod1)))

            ' merge "Kapaliny" into "Brzdy": its subgroups move, the group goes
            Dim pod3 As Integer = Produkty.Struktura.IDPodskupina(Produkty.Struktura.IDSortiment(n3))
            Dim sk3 As Integer = Produkty.Struktura.IDSkupina(pod3)
            ' The second argument is the group that takes over the removed group's subgroups, so
            ' pod3 is expected under sk1 and sk3's row is expected to be gone.
            Produkty.Struktura.OdstranitSkupinu(sk3, sk1)
            Assert.Equal(sk1, Produkty.Struktura.IDSkupina(pod3))
            ' Groups and subgroups share one table, so the count by ID alone shows whether the
            ' merged group's row still exists.
            Assert.Equal(0, CInt(Scalar("SELECT count(*) FROM SKLAD_CIS_Produktoveskupiny WHERE ID=" & sk3)))

            ' a group without a name is refused
            Assert.Equal(-1, Produkty.Struktura.AddSkupina(""))
        End Sub

        <Fact>
        Public Sub GroupRemovedWithoutASubstituteTakesItsSubgroups()
            Connect()
            Dim t As String = Tag()
            Dim n As Integer = Produkty.Struktura.Add("Výfuky " & t, "Tlumiče " & t, "Zadní " & t, "Tlumič " & t)
            Dim pod As Integer = Produkty.Struktura.IDPodskupina(Produkty.Struktura.IDSortiment(n))
            Dim sk As Integer = Produkty.Struktura.IDSkupina(pod)
            ' With no second argument there is no group to take over the subgroups, so the test
            ' expects the removal to reach down through the hierarchy.
            Produkty.Struktura.OdstranitSkupinu(sk)
            ' the group goes with its subgroup and the subgroup's assortment; no subgroup is left under it
            Assert.Equal(0, CInt(Scalar("SELECT count(*) FROM SKLAD_CIS_Produktoveskupiny WHERE ID=" & sk & " OR ID_Parent=" & sk)))
            ' Assortment rows refer to their subgroup through ID_Skupina, so a zero count means
            ' the subgroup's assortment went too.
            Assert.Equal(0, CInt(Scalar("SELECT count(*) FROM SKLAD_CIS_Sortimenty WHERE ID_Skupina=" & pod)))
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
            ' The expected text is the group code, a space, then the supplier code; for example, t
            ' = "X1234567" would give "K1X1234567 DX123".
            Assert.Equal("K1" & t & " D" & t.Substring(0, 4), Produkty.Produkt.KodSkupiny_ZkratkaDodavatele(p1))

            ' Zarazeni reports where a group card sits in the structure: IDNazev is the bottom
            ' level, TextSortiment is the third level, and TextPSkupina is the top group.
            Dim z As Produkty.Skupina.ZarazeniSkupiny = Produkty.Skupina.Zarazeni(g2)
            Assert.Equal(IDNazev, z.IDNazev)
            Assert.Equal("Přední " & t, z.TextSortiment)
            Assert.Equal("Brzdy " & t, z.TextPSkupina)

            Dim oem As Integer = Prevodniky.Cross.Create("OE" & t, "BMW", "Kotouč přední")
            Dim c1 As Integer = Prevodniky.Cross.CreateConnection(oem, g1)
            Assert.True(c1 > 0)
            ' Creating the same cross connection a second time must return the first connection's
            ' ID instead of adding a second one.
            Assert.Equal(c1, Prevodniky.Cross.CreateConnection(oem, g1))
            Assert.Equal(oem, Prevodniky.Cross.GetID("OE" & t, "BMW"))

            ' no product for a group that does not exist
            Assert.Equal(-1, Produkty.Produkt.GetID(99999999, IDDod, True))
        End Sub

        <Fact>
        Public Sub SupplierPriceListStructureAndGroups()
            Connect()
            Dim t As String = Tag()
            Dim IDImport As Integer = Import.ImportSessions.CreateSession("Ceník " & t, "test", "cenik.csv")
            Assert.True(IDImport > 0)
            Import.DifferencialDatabase.InsertImportRow(IDImport, "A" & t, "", "BOSCH", "Kotouč " & t, "Přední " & t, "Kotouče " & t, "Import " & t, "", "", 0, 650.5, "OA" & t, False, "", "", "", 0)
            Import.DifferencialDatabase.InsertImportRow(IDImport, "B" & t, "", "BOSCH", "Filtr " & t, "Šroubovací " & t, "Olejové " & t, "Import " & t, "", "", 0, 120.25, "OB" & t, False, "", "", "", 0)
            Import.DifferencialDatabase.InsertImportRow(IDImport, "C" & t, "", "BOSCH", "Filtr " & t, "Šroubovací " & t, "Olejové " & t, "Import " & t, "", "", 0, 99, "OC" & t, False, "", "", "", 0)
            ' a row without a brand is not taken
            Import.DifferencialDatabase.InsertImportRow(IDImport, "D" & t, "", "", "Bez značky", "", "", "", "", "", 0, 1, "", False, "", "", "", 0)
            ' Four rows were offered but three are expected, because the row with no brand is not
            ' stored.
            Assert.Equal(3, CInt(Scalar("SELECT count(*) FROM IMPORT_KartySkupin WHERE ID_Import=" & IDImport)))
            ' The last argument of xUnit's Assert.Equal for doubles is the precision in decimal
            ' places, here 2.
            Assert.Equal(650.5, CDbl(Scalar("SELECT Cena_Nakupni FROM IMPORT_KartySkupin WHERE ID_Import=" & IDImport & " AND Kod_Zbozi='A" & t & "'")), 2)

            ' the structure of the rows: one group, two subgroups, two names
            Dim rs As Import.ImportResult = Import.Struktura.CreateStructureByImportDifferentialDatabase(IDImport, False)
            Assert.True(rs.OK, rs.ErrText)
            ' Rows B and C share the subgroup "Olejové", so the group "Import t" ends up with
            ' exactly two subgroups.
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
        Public Sub ReplacementsFromAnImportTakeOnlyThatImportsRows()
            Connect()
            Dim t As String = Tag()
            Dim IDNazev As Integer = Produkty.Struktura.Add("Náhrady " & t, "Kotouče " & t, "Přední " & t, "Kotouč " & t)
            Dim a1 As Integer = AddGroupCard("NA1" & t, "BOSCH", IDNazev)
            Dim a2 As Integer = AddGroupCard("NA2" & t, "BOSCH", IDNazev)
            Dim b1 As Integer = AddGroupCard("NB1" & t, "BOSCH", IDNazev)
            Dim b2 As Integer = AddGroupCard("NB2" & t, "BOSCH", IDNazev)
            ' two imports, each pairing a code with an order code of the same brand
            Dim IDImportA As Integer = Import.ImportSessions.CreateSession("Náhrady A " & t, "test", "nahrady.csv")
            Dim IDImportB As Integer = Import.ImportSessions.CreateSession("Náhrady B " & t, "test", "nahrady.csv")
            ' The rows are written with SQL so that each one carries an order code and an order
            ' brand, which become the replacement pair.
            Execute("INSERT INTO IMPORT_KartySkupin (ID_Import, Kod_Zbozi, Znacka, Kod_Objednaci, ObjednaciZnacka) VALUES (" & IDImportA & ", 'NA1" & t & "', 'BOSCH', 'NA2" & t & "', 'BOSCH')")
            Execute("INSERT INTO IMPORT_KartySkupin (ID_Import, Kod_Zbozi, Znacka, Kod_Objednaci, ObjednaciZnacka) VALUES (" & IDImportB & ", 'NB1" & t & "', 'BOSCH', 'NB2" & t & "', 'BOSCH')")

            ' only import A's pair becomes a replacement
            Dim r As Import.ImportResult = Import.Zameny.CreateByImportDifferentialDatabase(IDImportA, False)
            Assert.True(r.OK, r.ErrText)
            Assert.Equal(1, r.RowsAffected)
            ' The code NA1 becomes the product and the order code NA2 becomes its replacement, and
            ' the row records import A as its source.
            Assert.Equal(1, CInt(Scalar("SELECT count(*) FROM SKLAD_Produkty_Nahrady WHERE ID_Produkt=" & a1 & " AND ID_Nahrada=" & a2 & " AND ID_Import=" & IDImportA)))
            Assert.Equal(0, CInt(Scalar("SELECT count(*) FROM SKLAD_Produkty_Nahrady WHERE ID_Produkt IN (" & b1 & ", " & b2 & ") OR ID_Nahrada IN (" & b1 & ", " & b2 & ")")))
        End Sub

        <Fact>
        Public Sub CarrierExportWritesPplLines()
            Connect()
            Dim t As New DataTable
            ' Every column is a string, so the numbers and postcodes reach the exporter as raw
            ' text, for example "1234,5" with a decimal comma.
            For Each c As String In {"EAN_Dynamic", "Cena_Zasilky", "PSC", "Prijemce", "Ulice", "Mesto", "Telefon", "Slozenka_Variabil"}
                t.Columns.Add(c, GetType(String))
            Next
            t.Rows.Add("40012345678", "1234,5", "110 00", "Autoservis Novák, s.r.o.", "Dlouhá 12", "Praha 1", "+420602111222", "2024001")
            t.Rows.Add("40012345679", "99", "602 00", "Jan Dvořák", "Masarykova 3", "Brno", "", "2024002")
            ' Placing the grid on a form gives it the binding context that WinForms data binding
            ' uses when DataSource is set.
            Dim f As New Form
            Dim g As New Infragistics.Win.UltraWinGrid.UltraGrid
            f.Controls.Add(g)
            g.DataSource = t
            Dim soubor As String = Path.Combine(Path.GetTempPath(), "c16_ppl_" & Tag() & ".txt")
            ' the exporter ends with a message box; OK it as a user would
            Using closer As New System.Threading.Timer(Sub(o)
                                                           ' Every 300 ms the timer closes each open form
                                                           ' except f, and BeginInvoke runs the close on the
                                                           ' form's own thread; the Using disposes the timer
                                                           ' once the constructor returns.
                                                           For Each fm As Form In Application.OpenForms.Cast(Of Form).ToList
                                                               If fm IsNot f Then fm.BeginInvoke(Sub() fm.Close())
                                                           Next
                                                       End Sub, Nothing, 300, 300)
                ' The export runs inside the constructor, so the instance is not used afterwards.
                Dim e As New Doprava.Exporter(Doprava.Dopravci.PPL, soubor, g)
            End Using
            Dim lines As String() = File.ReadAllLines(soubor)
            Assert.Equal(2, lines.Length)
            Assert.Equal("40012345678" & vbTab & "1234.50" & vbTab & "11000" & vbTab & "Autoservis Novák s.r.o.,Dlouhá 12,12,Praha 1" & vbTab & "+420602111222" & vbTab & "2024001" & vbTab & "CR" & vbTab, lines(0))
            ' The second row has an empty phone, so only the start of its line is checked,
            ' including "99" formatted as "99.00".
            Assert.StartsWith("40012345679" & vbTab & "99.00" & vbTab & "60200" & vbTab, lines(1))
            File.Delete(soubor)
        End Sub

    End Class

End Namespace
