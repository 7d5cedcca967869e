' The StockTests of the area's jobs that run through screens and classes still out of Core's build
' (Sklad/Prevod.vb, NETCore/Sklad/Vydejka.vb, NETCore/Sklad/SkladoveKarty/Karta.vb, CoreOld.6.vb,
' NETCore/Produkty/Struktura.vb, frmMergeStructureGroup, frmSkladVyberPozice, sctlSetDopravyVyjimky):
' a receipt and an issue on a stock card, a structure merge through its dialog, a card's stock
' positions, the partner list with branches, and the warehouse checks the delete makes.
Imports System.Windows.Forms
Imports Xunit
Imports Core
Imports Core.NETCore

Namespace Tests

    Partial Public Class StockTests

        ''' <summary>A warehouse (level 1) or a sub-warehouse (level 2) row as Add_Sklad / Add_Podsklad leave it.</summary>
        Private Shared Function AddWarehouse(ByVal Cislo As String, ByVal Nazev As String, ByVal IDParent As Integer) As Integer
            Dim ID As Integer = Database.NewID("PROVOZOVNY_CIS_Sklady")
            Execute("UPDATE PROVOZOVNY_CIS_Sklady SET Number='" & Cislo & "', Name='" & Nazev & "', ID_Level=" & IIf(IDParent > 0, 2, 1) & ", ID_Parent=" & IDParent & " WHERE ID=" & ID)
            Return ID
        End Function

        <Fact>
        Public Sub StockCardCountsReceiptsAndIssues()
            Connect()
            Dim t As String = Tag()
            For Each s In {({"1", "PR"}), ({"3000", "VY"})}
                If CInt(Scalar("SELECT count(*) FROM GLOBAL_CiselneRady WHERE ID_Typ=" & s(0))) = 0 Then
                    Execute("INSERT INTO GLOBAL_CiselneRady (ID, ID_Typ, ID_Stredisko, Nazev, Prefix, Sufix, NCount, ID_Aktual, Datum_Od, Datum_Do) VALUES (" &
                            NextID("GLOBAL_CiselneRady") & ", " & s(0) & ", -1, 'Rada " & s(1) & "', '" & s(1) & "', '', 5, 0, '01.01.2020 00:00:00', '31.12.2035 00:00:00')")
                End If
            Next
            Dim IDSklad As Integer = AddWarehouse("S" & t.Substring(0, 4), "Sklad " & t, -1)
            Dim IDDod As Integer = AddPartner("Dodavatel " & t, "4" & t.Substring(0, 7), "R" & t.Substring(0, 4), 0)
            Dim IDOdb As Integer = AddPartner("Odběratel " & t, "3" & t.Substring(0, 7), "", 0)
            Dim g As Integer = AddGroupCard("K" & t, "BOSCH", AddStructureRows("Sklad " & t, "Kotouče " & t, "Přední " & t, "Kotouč " & t))
            Dim p As Integer = Produkty.Produkt.GetID(g, IDDod, True)
            Dim Karta As Integer = NETCore.Sklad.SkladoveKarty.Karta.GetID(p, IDSklad, True)
            Assert.Equal(Karta, NETCore.Sklad.SkladoveKarty.Karta.GetID(p, IDSklad))

            ' two receipt lines (10 + 5) and an issue of 12, which takes the older receipt first
            Dim IDPrijemka As Integer = Core.Sklad.Prijem.Create(IDDod, Core.Sklad.Enums.DruhPrijmu.BeznyPrijem, IDSklad, False)
            Assert.True(Core.Sklad.Prijem.CreateItem(IDPrijemka, p, Karta, -1, 10, "", 600, 600, 0) > 0)
            Assert.True(Core.Sklad.Prijem.CreateItem(IDPrijemka, p, Karta, -1, 5, "", 620, 620, 0) > 0)
            Dim IDVydejka, IDPolozka As Integer
            ProjectTests.WithDialogsAnswered(Nothing, Sub(f) f.Close(), Sub()
                                                                           IDVydejka = NETCore.Sklad.Vydejka.Create(IDOdb, -1, Core.Sklad.Enums.DruhVydeje.BeznyVydej, IDSklad, False, -1)
                                                                           IDPolozka = NETCore.Sklad.Vydejka.CreateItem(IDVydejka, p, Karta, -1, 12, "", 850, 850, 1000, 15)
                                                                           ' a line of no pieces is refused
                                                                           Assert.Equal(-1, NETCore.Sklad.Vydejka.CreateItem(IDVydejka, p, Karta, -1, 0, "", 850, 850, 1000, 0))
                                                                       End Sub)
            Assert.StartsWith("VY", NETCore.Sklad.Vydejka.Cislo(IDVydejka))

            ' the stock trigger: 10 at 600 and 2 at 620 went out, 3 at 620 are left
            Assert.Equal(3, NETCore.Sklad.SkladoveKarty.Karta.MJSkladem(Karta), 3)
            Assert.Equal(2, CInt(Scalar("SELECT count(*) FROM SKLAD_Karty_FIFO WHERE ItemIDOut=" & IDPolozka)))
            Assert.Equal(10, CDbl(Scalar("SELECT Items FROM SKLAD_Karty_FIFO WHERE ItemIDOut=" & IDPolozka & " AND ItemVal=600")), 3)
            Assert.Equal(7240 / 12, CDbl(Scalar("SELECT Cena_MJ_Nakupni FROM DOKLADY_Polozky WHERE ID=" & IDPolozka)), 3)
            Assert.Equal(1860, CDbl(Scalar("SELECT FIFO_Hodnota FROM SKLAD_Karty WHERE ID=" & Karta)), 3)

            ' the card's totals, as Core recounts them from the lines
            MdCore.df.ForDelete_SKLAD_PrepocetKarty(Karta, True)
            Assert.Equal(15, CDbl(Scalar("SELECT MJ_Prijem FROM SKLAD_Karty WHERE ID=" & Karta)), 3)
            Assert.Equal(12, CDbl(Scalar("SELECT MJ_Vydej FROM SKLAD_Karty WHERE ID=" & Karta)), 3)

            ' the issue line deleted: all 15 are back
            NETCore.Sklad.Vydejka.DeleteItem(IDPolozka)
            Assert.Equal(15, NETCore.Sklad.SkladoveKarty.Karta.MJSkladem(Karta), 3)
        End Sub

        <Fact>
        Public Sub StructureGroupMergesThroughItsDialog()
            Connect()
            Dim t As String = Tag()
            Dim n1 As Integer = Produkty.Struktura.Add("Brzdy " & t, "Kotouče " & t, "Přední " & t, "Kotouč " & t)
            Dim n2 As Integer = Produkty.Struktura.Add("Brzdový systém " & t, "Kapaliny " & t, "DOT4 " & t, "Kapalina " & t)
            Dim sk1 As Integer = Produkty.Struktura.IDSkupina(Produkty.Struktura.IDPodskupina(Produkty.Struktura.IDSortiment(n1)))
            Dim pod2 As Integer = Produkty.Struktura.IDPodskupina(Produkty.Struktura.IDSortiment(n2))
            Dim sk2 As Integer = Produkty.Struktura.IDSkupina(pod2)

            ' the dialog offers the groups; the user picks "Brzdy" and confirms
            Dim Merged As Boolean
            ProjectTests.WithDialogsAnswered(Nothing, Sub(f)
                                                          Dim m As frmMergeStructureGroup = TryCast(f, frmMergeStructureGroup)
                                                          If m Is Nothing Then f.Close() : Return
                                                          Assert.Equal("Brzdový systém " & t, m.lblPuvodniStruktura.Text)
                                                          m.cboSkupina.SelectedItem = m.cboSkupina.Items.Cast(Of Infragistics.Win.ValueListItem).First(Function(i) i.DisplayText = "Brzdy " & t)
                                                          m.BtnOK.PerformClick()
                                                      End Sub, Sub() Merged = Produkty.Struktura.MergeStructure(sk2, -1, Produkty.Enums.UrovenSkladu.ProduktovaSkupina))
            Assert.True(Merged)
            Assert.Equal(sk1, Produkty.Struktura.IDSkupina(pod2))
            Assert.Equal(0, CInt(Scalar("SELECT count(*) FROM SKLAD_CIS_Produktoveskupiny WHERE ID=" & sk2)))

            ' cancelled: nothing changes
            ProjectTests.WithDialogsAnswered(Nothing, Sub(f) If TypeOf f Is frmMergeStructureGroup Then CType(f, frmMergeStructureGroup).BtnStorno.PerformClick() Else f.Close(),
                                             Sub() Merged = Produkty.Struktura.MergeStructure(sk1, -1, Produkty.Enums.UrovenSkladu.ProduktovaSkupina))
            Assert.False(Merged)
            Assert.Equal(1, CInt(Scalar("SELECT count(*) FROM SKLAD_CIS_Produktoveskupiny WHERE ID=" & sk1)))
        End Sub

        <Fact>
        Public Sub StockCardTakesFreePositions()
            Connect()
            Dim t As String = Tag()
            Dim IDSklad As Integer = AddWarehouse("P" & t.Substring(0, 4), "Pozice " & t, -1)
            Dim IDPozice As New List(Of Integer)
            For Each r As String In {"A", "B"}
                Dim ID As Integer = NextID("SKLAD_CIS_Pozice")
                Execute("INSERT INTO SKLAD_CIS_Pozice (ID, ID_Sklad, Patro, rada, regal, Police, Oddil) VALUES (" & ID & ", " & IDSklad & ", '9', '" & r & t.Substring(0, 3) & "', '01', '1', '1')")
                IDPozice.Add(ID)
            Next
            Dim g As Integer = AddGroupCard("Q" & t, "BOSCH", AddStructureRows("Pozice " & t, "P " & t, "S " & t, "N " & t))
            Dim Karta As Integer = NETCore.Sklad.SkladoveKarty.Karta.GetID(Produkty.Produkt.GetID(g, AddPartner("D " & t, "2" & t.Substring(0, 7), "Z" & t.Substring(0, 4), 0), True), IDSklad, True)
            Assert.Equal("9-A" & t.Substring(0, 3) & "-01-1-1", SkladovePozice.SkladovePozice.GetPoziceNazev(IDPozice(0)))

            ' the card takes the first position; the picker of free positions no longer offers it
            NETCore.Sklad.SkladoveKarty.Karta.AddPozice(IDPozice(0), Karta)
            Dim Offered As New List(Of Integer)
            ProjectTests.WithDialogsAnswered(Nothing, Sub(f)
                                                          Dim v As frmSkladVyberPozice = TryCast(f, frmSkladVyberPozice)
                                                          If v Is Nothing Then f.Close() : Return
                                                          For Each r As Infragistics.Win.UltraWinGrid.UltraGridRow In v.grd.Rows
                                                              Offered.Add(CInt(r.Cells("ID").Value))
                                                          Next
                                                          v.BtnStorno.PerformClick()
                                                      End Sub, Sub() Assert.Equal(-1, NETCore.Sklad.SkladoveKarty.Karta.GetPositionList(True)))
            Assert.DoesNotContain(IDPozice(0), Offered)
            Assert.Contains(IDPozice(1), Offered)
            Assert.Equal("9-A" & t.Substring(0, 3) & "-01-1-1", NETCore.Sklad.SkladoveKarty.Karta.ZakladniPoziceDoZjednodusenePozice(Karta).TrimEnd(","c, " "c))
        End Sub

        <Fact>
        Public Sub PartnerListShowsCompaniesWithTheirBranches()
            Connect()
            Dim t As String = Tag()
            Dim IDZak As Integer = AddPartner("Seznam " & t, "1" & t.Substring(0, 7), "", 0)
            Dim IDPob As Integer = NextID("SYSTEM_Kontakty")
            Execute("INSERT INTO SYSTEM_Kontakty (ID, Nazev, NazevFirmy, Je_Provozovna, ID_Centraly) VALUES (" & IDPob & ", 'Pobočka " & t & "', 'Pobočka " & t & "', 1, " & IDZak & ")")
            Core.NETCore.UserInterface.MainForm.SetNew(New ProgressHost)
            Dim Messages As New List(Of String)
            Using f As New Partneri.FrmSeznamPartneru
                ProjectTests.WithDialogsAnswered(f, Sub(m)
                                                        Messages.Add(m.Text)
                                                        m.Close()
                                                    End Sub, Sub() f.Nacist())
                ' the list binds companies with a band of their branches, without an error message
                Assert.Empty(Messages)
                Dim g As Infragistics.Win.UltraWinGrid.UltraGrid = f.SeznamPartneri1.Grd
                Assert.Equal(2, g.DisplayLayout.Bands.Count)
                Assert.True(g.DisplayLayout.Bands(1).Columns.Exists("NazevFirmy"))
                Dim r As Infragistics.Win.UltraWinGrid.UltraGridRow = g.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).Single(Function(x) CInt(x.Cells("ID").Value) = IDZak)
                Assert.Equal("Pobočka " & t, CStr(r.ChildBands(0).Rows(0).Cells("NazevFirmy").Value))
            End Using
        End Sub

        <Fact>
        Public Sub WarehouseChecksBeforeDelete()
            Connect()
            Dim t As String = Tag()
            Dim IDSklad As Integer = AddWarehouse("W" & t.Substring(0, 4), "Hlavní " & t, -1)
            Dim IDPod As Integer = AddWarehouse("W" & t.Substring(0, 4) & "A", "Regál " & t, IDSklad)
            ' a warehouse with a sub-warehouse may not be deleted; an empty unlocked sub-warehouse may
            Assert.True(NETCore.Sklad.Sklady.MaPodsklady(IDSklad))
            Assert.False(NETCore.Sklad.Sklady.MaPodsklady(IDPod))
            Assert.False(NETCore.Sklad.Sklady.JeUzamceny(IDPod))
            Assert.True(NETCore.Sklad.Sklady.JePrazdny(IDPod))
        End Sub

    End Class

End Namespace
