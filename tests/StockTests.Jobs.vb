' The StockTests of the area's jobs that run through its screens and classes
' (Sklad/Prevod.vb, NETCore/Sklad/Vydejka.vb, NETCore/Sklad/SkladoveKarty/Karta.vb, CoreOld.ForDelete_SKLAD_PrepocetKarty,
' NETCore/Produkty/Struktura.vb, frmMergeStructureGroup, frmSkladVyberPozice, sctlSetDopravyVyjimky, sctlSetExportyDopravcu):
' a receipt and an issue on a stock card, a structure merge through its dialog, a card's stock
' positions, the partner list with branches, and the warehouse checks the delete makes.
Imports System.IO
Imports System.Windows.Forms
Imports Xunit
Imports Core
Imports Core.NETCore

Namespace Tests

    Partial Public Class StockTests

        ''' <summary>A warehouse (level 1) or a sub-warehouse (level 2) row as Add_Sklad / Add_Podsklad leave it.</summary>
        Private Shared Function AddWarehouse(ByVal Cislo As String, ByVal Nazev As String, ByVal IDParent As Integer) As Integer
            ' Database.NewID is relied on to create the row and return its ID, because the UPDATE
            ' below only fills in a row that already exists. The caller's Cislo and Nazev are
            ' written as given.
            Dim ID As Integer = Database.NewID("PROVOZOVNY_CIS_Sklady")
            ' IIf chooses the level from the parent. Any IDParent above zero gives level 2, a
            ' sub-warehouse. Zero or -1 gives level 1. ID_Parent is stored as passed, so top-level
            ' callers leave -1 in it.
            Execute("UPDATE PROVOZOVNY_CIS_Sklady SET Number='" & Cislo & "', Name='" & Nazev & "', ID_Level=" & IIf(IDParent > 0, 2, 1) & ", ID_Parent=" & IDParent & " WHERE ID=" & ID)
            Return ID
        End Function

        ''' <summary>
        ''' Follows one card through two receipt lines, one issue, a recount and the deletion of the
        ''' issue line. It checks the FIFO rows and prices at each stage.
        ''' </summary>
        <Fact>
        Public Sub StockCardCountsReceiptsAndIssues()
            ' Every test opens the database connection first, because all the helpers below run
            ' SQL through it.
            Connect()
            ' Every name and code built below carries t. The Substring(0, 7) calls need it to be
            ' at least seven characters long.
            Dim t As String = Tag()
            ' Number series of type 1 (prefix PR) and type 3000 (prefix VY) are added only when no
            ' series of that type exists. Later asserts check that document numbers start with
            ' these prefixes.
            For Each s In {({"1", "PR"}), ({"3000", "VY"})}
                If CInt(Scalar("SELECT count(*) FROM GLOBAL_CiselneRady WHERE ID_Typ=" & s(0))) = 0 Then
                    ' The row gets a fresh ID from NextID, centre -1, a counter of 0 and a
                    ' validity range wide enough to cover the documents made here.
                    Execute("INSERT INTO GLOBAL_CiselneRady (ID, ID_Typ, ID_Stredisko, Nazev, Prefix, Sufix, NCount, ID_Aktual, Datum_Od, Datum_Do) VALUES (" &
                            NextID("GLOBAL_CiselneRady") & ", " & s(0) & ", -1, 'Rada " & s(1) & "', '" & s(1) & "', '', 5, 0, '01.01.2020 00:00:00', '31.12.2035 00:00:00')")
                End If
            Next
            ' This is a top-level warehouse, because the parent is -1. Its number is "S" plus the
            ' first four characters of t.
            Dim IDSklad As Integer = AddWarehouse("S" & t.Substring(0, 4), "Sklad " & t, -1)
            ' The supplier and the customer get different leading digits in their second argument,
            ' so the two partners are not built from identical values.
            Dim IDDod As Integer = AddPartner("Dodavatel " & t, "4" & t.Substring(0, 7), "R" & t.Substring(0, 4), 0)
            Dim IDOdb As Integer = AddPartner("Odběratel " & t, "3" & t.Substring(0, 7), "", 0)
            ' AddStructureRows builds a four-level structure chain. AddGroupCard then puts a group
            ' card with code "K" & t on it, and later lookups search for that code.
            Dim g As Integer = AddGroupCard("K" & t, "BOSCH", AddStructureRows("Sklad " & t, "Kotouče " & t, "Přední " & t, "Kotouč " & t))
            ' Gets the product of group g for this supplier. The True argument lets the call
            ' create it, and the card lookup below relies on the same pattern.
            Dim p As Integer = Produkty.Produkt.GetID(g, IDDod, True)
            Dim Karta As Integer = NETCore.Sklad.SkladoveKarty.Karta.GetID(p, IDSklad, True)
            ' A second GetID without the True argument must find the same card, which shows that
            ' the first call stored it for this product and warehouse.
            Assert.Equal(Karta, NETCore.Sklad.SkladoveKarty.Karta.GetID(p, IDSklad))

            ' two receipt lines (10 + 5) and an issue of 12, which takes the older receipt first
            Dim IDPrijemka As Integer = Core.Sklad.Prijem.Create(IDDod, Core.Sklad.Enums.DruhPrijmu.BeznyPrijem, IDSklad, False)
            ' CreateItem returns the new line's ID. A value above zero means the 10 pieces at 600
            ' were booked.
            Assert.True(Core.Sklad.Prijem.CreateItem(IDPrijemka, p, Karta, -1, 10, "", 600, 600, 0) > 0)
            Assert.True(Core.Sklad.Prijem.CreateItem(IDPrijemka, p, Karta, -1, 5, "", 620, 620, 0) > 0)
            Dim IDVydejka, IDPolozka As Integer
            ' WithDialogsAnswered runs the last delegate and passes each form that opens to the
            ' middle one. Here every such window is closed, so the issue runs without waiting on a
            ' user.
            ProjectTests.WithDialogsAnswered(Nothing, Sub(f) f.Close(), Sub()
                                                                           IDVydejka = NETCore.Sklad.Vydejka.Create(IDOdb, -1, Core.Sklad.Enums.DruhVydeje.BeznyVydej, IDSklad, False, -1)
                                                                           ' Issues 12 pieces, more than the first receipt line
                                                                           ' holds, so the stock must be drawn from both
                                                                           ' receipt lines.
                                                                           IDPolozka = NETCore.Sklad.Vydejka.CreateItem(IDVydejka, p, Karta, -1, 12, "", 850, 850, 1000, 15)
                                                                           ' a line of no pieces is refused
                                                                           Assert.Equal(-1, NETCore.Sklad.Vydejka.CreateItem(IDVydejka, p, Karta, -1, 0, "", 850, 850, 1000, 0))
                                                                       End Sub)
            ' The issue's document number comes from the VY series seeded above.
            Assert.StartsWith("VY", NETCore.Sklad.Vydejka.Cislo(IDVydejka))

            ' the stock trigger: 10 at 600 and 2 at 620 went out, 3 at 620 are left
            Assert.Equal(3, NETCore.Sklad.SkladoveKarty.Karta.MJSkladem(Karta), 3)
            ' Exactly two FIFO rows point at the issue line, one for each receipt line it drew
            ' from.
            Assert.Equal(2, CInt(Scalar("SELECT count(*) FROM SKLAD_Karty_FIFO WHERE ItemIDOut=" & IDPolozka)))
            ' The row priced 600 carries all 10 pieces of the older line. The other 2 pieces
            ' therefore come from the line priced 620.
            Assert.Equal(10, CDbl(Scalar("SELECT Items FROM SKLAD_Karty_FIFO WHERE ItemIDOut=" & IDPolozka & " AND ItemVal=600")), 3)
            ' The purchase price is the FIFO average: (10 × 600 + 2 × 620) / 12 = 7240 / 12 ≈
            ' 603.333, checked to three decimals.
            Assert.Equal(7240 / 12, CDbl(Scalar("SELECT Cena_MJ_Nakupni FROM DOKLADY_Polozky WHERE ID=" & IDPolozka)), 3)
            ' The card's remaining FIFO value is the 3 unissued pieces at 620, so 3 × 620 = 1860.
            Assert.Equal(1860, CDbl(Scalar("SELECT FIFO_Hodnota FROM SKLAD_Karty WHERE ID=" & Karta)), 3)

            ' the card's totals, as Core recounts them from the lines
            MdCore.df.ForDelete_SKLAD_PrepocetKarty(Karta, True)
            ' After the recount, received = 10 + 5 = 15.
            Assert.Equal(15, CDbl(Scalar("SELECT MJ_Prijem FROM SKLAD_Karty WHERE ID=" & Karta)), 3)
            ' Issued = 12, the single issue line.
            Assert.Equal(12, CDbl(Scalar("SELECT MJ_Vydej FROM SKLAD_Karty WHERE ID=" & Karta)), 3)

            ' the issue line deleted: all 15 are back
            NETCore.Sklad.Vydejka.DeleteItem(IDPolozka)
            ' Deleting the issue line releases its FIFO draws, so on hand goes back from 3 to 15.
            Assert.Equal(15, NETCore.Sklad.SkladoveKarty.Karta.MJSkladem(Karta), 3)
        End Sub

        ''' <summary>
        ''' Checks that the recount stores a non-integer received total rather than a whole number.
        ''' </summary>
        <Fact>
        Public Sub CardRecountWritesAFractionalQuantity()
            Connect()
            ' The scene already holds 10 + 5 received and 12 issued on one card.
            Dim s As StockScene = ReceiptAndIssue(Tag())
            ' a third receipt line of 2.5 pieces: the recount's totals are not whole numbers
            Assert.True(Core.Sklad.Prijem.CreateItem(s.Prijemka, s.Produkt, s.Karta, -1, 2.5, "", 600, 600, 0) > 0)
            ' The recount runs after the third line exists, so its totals include the 2.5 pieces.
            MdCore.df.ForDelete_SKLAD_PrepocetKarty(s.Karta, True)
            ' 10 + 5 + 2.5 = 17.5, read back as a double to three decimals.
            Assert.Equal(17.5, CDbl(Scalar("SELECT MJ_Prijem FROM SKLAD_Karty WHERE ID=" & s.Karta)), 3)
            ' The issue side is unaffected by the extra receipt and stays at 12.
            Assert.Equal(12, CDbl(Scalar("SELECT MJ_Vydej FROM SKLAD_Karty WHERE ID=" & s.Karta)), 3)
        End Sub

        ''' <summary>The rows of a receipt of 10 at 600 and 5 at 620 and an issue of 12 on one card, made as StockCardCountsReceiptsAndIssues makes them.</summary>
        Private Class StockScene
            ''' <summary>
            ''' ReceiptAndIssue fills all these IDs. Prijemka is the receipt with both lines,
            ''' Vydejka the issue document and Polozka its single line of 12.
            ''' </summary>
            Public Sklad, Dodavatel, Odberatel, Skupina, Produkt, Karta, Prijemka, Vydejka, Polozka As Integer
        End Class

        ''' <summary>
        ''' Repeats the setup of StockCardCountsReceiptsAndIssues without its asserts. Tests call it
        ''' with a fresh Tag so their rows do not meet, and t must be at least seven characters
        ''' long.
        ''' </summary>
        Private Shared Function ReceiptAndIssue(ByVal t As String) As StockScene
            Dim s As New StockScene
            ' The same conditional seeding of the PR and VY series as in the first test, so the
            ' scene also works on a database without them.
            For Each r In {({"1", "PR"}), ({"3000", "VY"})}
                If CInt(Scalar("SELECT count(*) FROM GLOBAL_CiselneRady WHERE ID_Typ=" & r(0))) = 0 Then
                    Execute("INSERT INTO GLOBAL_CiselneRady (ID, ID_Typ, ID_Stredisko, Nazev, Prefix, Sufix, NCount, ID_Aktual, Datum_Od, Datum_Do) VALUES (" &
                            NextID("GLOBAL_CiselneRady") & ", " & r(0) & ", -1, 'Rada " & r(1) & "', '" & r(1) & "', '', 5, 0, '01.01.2020 00:00:00', '31.12.2035 00:00:00')")
                End If
            Next
            ' The warehouse, supplier, customer and group card are built from t exactly as in the
            ' first test.
            s.Sklad = AddWarehouse("S" & t.Substring(0, 4), "Sklad " & t, -1)
            s.Dodavatel = AddPartner("Dodavatel " & t, "4" & t.Substring(0, 7), "R" & t.Substring(0, 4), 0)
            s.Odberatel = AddPartner("Odběratel " & t, "3" & t.Substring(0, 7), "", 0)
            s.Skupina = AddGroupCard("K" & t, "BOSCH", AddStructureRows("Sklad " & t, "Kotouče " & t, "Přední " & t, "Kotouč " & t))
            s.Produkt = Produkty.Produkt.GetID(s.Skupina, s.Dodavatel, True)
            s.Karta = NETCore.Sklad.SkladoveKarty.Karta.GetID(s.Produkt, s.Sklad, True)
            ' Unlike the first test, the receipt lines' return values are not checked here. A
            ' failed line only shows up in the calling test's asserts.
            s.Prijemka = Core.Sklad.Prijem.Create(s.Dodavatel, Core.Sklad.Enums.DruhPrijmu.BeznyPrijem, s.Sklad, False)
            Core.Sklad.Prijem.CreateItem(s.Prijemka, s.Produkt, s.Karta, -1, 10, "", 600, 600, 0)
            Core.Sklad.Prijem.CreateItem(s.Prijemka, s.Produkt, s.Karta, -1, 5, "", 620, 620, 0)
            ' Any window raised while the issue is created is closed, just as in the first test.
            ProjectTests.WithDialogsAnswered(Nothing, Sub(f) f.Close(), Sub()
                                                                           s.Vydejka = NETCore.Sklad.Vydejka.Create(s.Odberatel, -1, Core.Sklad.Enums.DruhVydeje.BeznyVydej, s.Sklad, False, -1)
                                                                           s.Polozka = NETCore.Sklad.Vydejka.CreateItem(s.Vydejka, s.Produkt, s.Karta, -1, 12, "", 850, 850, 1000, 15)
                                                                       End Sub)
            Return s
        End Function

        ''' <summary>A second supplier's product of the scene's group with its card in the same warehouse.</summary>
        Private Shared Function SecondCard(ByVal s As StockScene, ByVal t As String, ByRef IDProdukt As Integer) As Integer
            ' The second supplier gets its own leading digit and code prefix, "5" and "Z", so it
            ' differs from the scene's supplier.
            Dim IDDod As Integer = AddPartner("Dodavatel 2 " & t, "5" & t.Substring(0, 7), "Z" & t.Substring(0, 4), 0)
            ' The new product's ID is returned through the ByRef IDProdukt, and the function
            ' itself returns its card.
            IDProdukt = Produkty.Produkt.GetID(s.Skupina, IDDod, True)
            ' The card sits in the scene's warehouse. It starts with nothing received, which the
            ' lookup and merge tests rely on.
            Return NETCore.Sklad.SkladoveKarty.Karta.GetID(IDProdukt, s.Sklad, True)
        End Function

        ''' <summary>In a settings list: the row of ID picked, the tool clicked and the question answered Yes.</summary>
        Private Shared Sub ClickToolOnRowAnsweringYes(ByVal Host As Form, ByVal Grd As Infragistics.Win.UltraWinGrid.UltraGrid, ByVal ID As Integer, ByVal Tool As Infragistics.Win.UltraWinToolbars.ToolBase)
            ' Clearing the selection first leaves the target row as the only selected one when the
            ' tool acts.
            Grd.Selected.Rows.Clear()
            ' Single throws unless exactly one grid row has this ID, so a missing or duplicated
            ' row fails the test here.
            Grd.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).Single(Function(r) CInt(r.Cells("ID").Value) = ID).Selected = True
            ClickToolAnsweringYes(Host, Tool)
        End Sub

        ''' <summary>In a settings list: the tool clicked and its question answered Yes (any other window closed).</summary>
        Private Shared Sub ClickToolAnsweringYes(ByVal Host As Form, ByVal Tool As Infragistics.Win.UltraWinToolbars.ToolBase)
            ' The host form is handed to WithDialogsAnswered, and AnswerYes handles every window
            ' the click raises.
            ProjectTests.WithDialogsAnswered(Host, AddressOf AnswerYes, Sub() Tool.PerformClick())
        End Sub

        ''' <summary>A question answered Yes; any other window closed.</summary>
        Private Shared Sub AnswerYes(ByVal f As Form)
            ' Looks for a button reading Yes or Ano once the ampersand mnemonic markers are
            ' removed, for example "&Ano" becomes "Ano".
            Dim Yes As Button = f.Controls.OfType(Of Button).FirstOrDefault(Function(b) {"Yes", "Ano"}.Contains(b.Text.Replace("&", "")))
            ' A window without such a button is closed instead, so unexpected dialogs do not block
            ' the test.
            If Yes IsNot Nothing Then Yes.PerformClick() Else f.Close()
        End Sub

        ''' <summary>
        ''' Checks the on-hand figures that two product lookup dialogs show, and which product each
        ''' returns when the user picks one.
        ''' </summary>
        <Fact>
        Public Sub ProductLookupsShowWhatIsOnHand()
            Connect()
            Dim t As String = Tag()
            Dim s As StockScene = ReceiptAndIssue(t)
            Dim p2 As Integer
            SecondCard(s, t, p2)
            ' Reserving 1 piece on the first card leaves 3 on hand and 3 − 1 = 2 available, the
            ' figure the second lookup checks.
            Execute("UPDATE SKLAD_Karty SET MJ_Rezervace=1 WHERE ID=" & s.Karta)
            ' A ProgressHost is installed as the main form before the lookup dialogs are opened.
            Core.NETCore.UserInterface.MainForm.SetNew(New ProgressHost)

            ' the code lookup lists the group and both products with what is on hand; the user picks the first supplier's product
            Dim Zustatek As New Dictionary(Of Integer, Double)
            Dim Picked As Integer
            ' The handler reads every row's Zustatek, selects only the scene's product, and
            ' confirms with OK. Other windows are closed.
            ProjectTests.WithDialogsAnswered(Nothing, Sub(f)
                                                          Dim u As Produkty.ActiveXForms.Frm_Upresnit_Produkt = TryCast(f, Produkty.ActiveXForms.Frm_Upresnit_Produkt)
                                                          If u Is Nothing Then f.Close() : Return
                                                          For Each r As Infragistics.Win.UltraWinGrid.UltraGridRow In u.Grd.Rows
                                                              Zustatek(CInt(r.Cells("ID").Value)) = CDbl(r.Cells("Zustatek").Value)
                                                              r.Selected = (CInt(r.Cells("ID").Value) = s.Produkt)
                                                          Next
                                                          u.btnOK.PerformClick()
                                                      End Sub, Sub() Picked = New Produkty.ActiveXForms.Frm_Upresnit_Produkt().GetID("K" & t, Core.Enums.MetodaHledani.ZacatekPole, Produkty.Enums.FindOptions.ProductCode, True, False, s.Sklad))
            ' GetID returns the product the user selected, not the group that matched the code.
            Assert.Equal(s.Produkt, Picked)
            ' The group row shows 3, the same as its only stocked product. The second product adds
            ' 0.
            Assert.Equal(3, Zustatek(s.Skupina), 3)
            Assert.Equal(3, Zustatek(s.Produkt), 3)
            ' The second supplier's card has no receipts, so it shows 0 on hand.
            Assert.Equal(0, Zustatek(p2), 3)

            ' the group's products "only in stock": the first supplier's, 3 on hand, 1 reserved, 2 free; without the filter both
            For Each JenSkladem As Boolean In {True, False}
                ' A fresh map for each pass keeps the filtered and unfiltered lists from mixing.
                Dim Listed As New Dictionary(Of Integer, Double())
                ProjectTests.WithDialogsAnswered(Nothing, Sub(f)
                                                              Dim u As Produkty.ActiveXForms.Frm_Upresnit_Podprodukt = TryCast(f, Produkty.ActiveXForms.Frm_Upresnit_Podprodukt)
                                                              If u Is Nothing Then f.Close() : Return
                                                              For Each r As Infragistics.Win.UltraWinGrid.UltraGridRow In u.Grd.Rows
                                                                  ' For each product the handler stores two values: on
                                                                  ' hand and available.
                                                                  Listed(CInt(r.Cells("ID_Produkt").Value)) = {CDbl(r.Cells("Skladem").Value), CDbl(r.Cells("MJ_Dispozice").Value)}
                                                              Next
                                                              ' OK is clicked with no row selected explicitly, and
                                                              ' the asserts expect the scene's product back.
                                                              u.BtnOK.PerformClick()
                                                          End Sub, Sub() Picked = Produkty.UI.List_Produkty(s.Skupina, s.Sklad, True, -1, -1, JenSkladem))
                Assert.Equal(s.Produkt, Picked)
                ' With the in-stock filter only the first product is listed. The second has 0 on
                ' hand, so without the filter there are 2 rows.
                Assert.Equal(IIf(JenSkladem, 1, 2), Listed.Count)
                ' On hand is 3 in both passes.
                Assert.Equal(3, Listed(s.Produkt)(0), 3)
                ' Available is 3 on hand minus the 1 reserved, which is 2.
                Assert.Equal(2, Listed(s.Produkt)(1), 3)
            Next
        End Sub

        ''' <summary>
        ''' Searches by a name that contains a space and expects the group card back, first by name
        ''' and then across all fields.
        ''' </summary>
        <Fact>
        Public Sub ProductLookupByNameFindsANameWithSpacesWhenCharactersAreStripped()
            Connect()
            Dim t As String = Tag()
            ' The lowest structure level is named "Brzdový kotouč " & t, and this is the name that
            ' is typed.
            Dim g As Integer = AddGroupCard("N" & t, "BOSCH", AddStructureRows("Sklad " & t, "Kotouče " & t, "Přední " & t, "Brzdový kotouč " & t))
            Core.NETCore.UserInterface.MainForm.SetNew(New ProgressHost)
            ' the name as typed, with , . - space / stripped from the pattern, by name and in all fields
            For Each Kde As Produkty.Enums.FindOptions In {Produkty.Enums.FindOptions.ProductName, Produkty.Enums.FindOptions.All}
                Dim Found As Integer
                ' Every dialog is closed, so the result comes from a direct match and not from a
                ' user's pick. No warehouse is given (-1).
                ProjectTests.WithDialogsAnswered(Nothing, Sub(f) f.Close(), Sub() Found = New Produkty.ActiveXForms.Frm_Upresnit_Produkt().GetID("Brzdový kotouč " & t, Core.Enums.MetodaHledani.ZacatekPole, Kde, True, False, -1))
                ' The failure message carries the search option and the ID that was found.
                Assert.True(g = Found, Kde.ToString & ": " & Found)
            Next
        End Sub

        ''' <summary>
        ''' Opens the history of the issued line and checks that it lists the receipt lines it drew
        ''' from, with their quantities and prices.
        ''' </summary>
        <Fact>
        Public Sub IssuedLineHistoryShowsTheReceiptsItTook()
            Connect()
            Dim s As StockScene = ReceiptAndIssue(Tag())
            Dim Shown As New List(Of String())
            ProjectTests.WithDialogsAnswered(Nothing, Sub(f)
                                                          Dim h As frmItemHistoryInfo = TryCast(f, frmItemHistoryInfo)
                                                          If h Is Nothing Then f.Close() : Return
                                                          For Each it As Infragistics.Win.UltraWinListView.UltraListViewItem In h.lstItems.Items
                                                              ' Appending "" turns an empty sub-item value into an
                                                              ' empty string before it is stored.
                                                              Shown.Add({it.SubItems("Prijemka").Value & "", it.SubItems("Doklad").Value & "", it.SubItems("Mnozstvi").Value & "", it.SubItems("CenaMJ").Value & ""})
                                                          Next
                                                          ' The dialog is closed with Storno once its rows
                                                          ' have been read.
                                                          h.BtnStorno.PerformClick()
                                                      End Sub, Sub() NETCore.Doklady.UniversalController.ShowItemHistoryInfo(s.Polozka))
            ' 10 at 600 and 2 at 620, both from the one receipt
            Assert.Equal(2, Shown.Count)
            ' The receipt's number is read with Vydejka.Cislo and must start with the PR series
            ' prefix.
            Dim Cislo As String = NETCore.Sklad.Vydejka.Cislo(s.Prijemka)
            Assert.StartsWith("PR", Cislo)
            ' Every history row names that same receipt, because both lines belong to it.
            Assert.All(Shown, Sub(r) Assert.Equal(Cislo, r(0)))
            ' Spaces are removed from the price before parsing so that grouped digits parse. Rows
            ' are ordered by price, which puts 600 first.
            Dim Taken = Shown.Select(Function(r) Tuple.Create(Double.Parse(r(2)), Double.Parse(r(3).Replace(" ", "")))).OrderBy(Function(x) x.Item2).ToList()
            ' 10 pieces at 600 come from the first line.
            Assert.Equal(Tuple.Create(10.0, 600.0), Taken(0))
            ' 2 pieces at 620 come from the second line. That gives 10 + 2 = 12, the whole issue.
            Assert.Equal(Tuple.Create(2.0, 620.0), Taken(1))
        End Sub

        ''' <summary>
        ''' Merges a second product with stock of its own into the scene's product, then checks the
        ''' surviving card's quantities and FIFO.
        ''' </summary>
        <Fact>
        Public Sub MergedCardKeepsBothCardsOnHand()
            Connect()
            Dim t As String = Tag()
            Dim s As StockScene = ReceiptAndIssue(t)
            Dim p2 As Integer
            Dim k2 As Integer = SecondCard(s, t, p2)
            ' A separate receipt from the scene's supplier carries the second product's stock.
            Dim IDPr2 As Integer = Core.Sklad.Prijem.Create(s.Dodavatel, Core.Sklad.Enums.DruhPrijmu.BeznyPrijem, s.Sklad, False)
            ' 4 pieces at 640 go onto the second card.
            Assert.True(Core.Sklad.Prijem.CreateItem(IDPr2, p2, k2, -1, 4, "", 640, 640, 0) > 0)
            ' Before the merge the second card holds exactly those 4 pieces.
            Assert.Equal(4, NETCore.Sklad.SkladoveKarty.Karta.MJSkladem(k2), 3)

            ' the second supplier's product merged into the first: one card with 3 + 4 on hand
            Dim Messages As New List(Of String)
            Dim Merged As Boolean
            ' Every window's title is recorded and the window closed. The test expects no window
            ' at all.
            ProjectTests.WithDialogsAnswered(Nothing, Sub(f)
                                                          Messages.Add(f.Text)
                                                          f.Close()
                                                      End Sub, Sub() Merged = Produkty.Slucovani.SloucitProdukty(s.Produkt, p2, False, False))
            Assert.Empty(Messages)
            Assert.True(Merged)
            ' The second card no longer exists after the merge.
            Assert.Equal(0, CInt(Scalar("SELECT count(*) FROM SKLAD_Karty WHERE ID=" & k2)))
            ' The surviving card holds 3 left from the scene plus 4 from the second card, so 3 + 4
            ' = 7.
            Assert.Equal(7, NETCore.Sklad.SkladoveKarty.Karta.MJSkladem(s.Karta), 3)
            ' The free quantity on the card's lines adds up to the same 7: 3 on the 620 line and 4
            ' on the 640 line.
            Assert.Equal(7, CDbl(Scalar("SELECT sum(Sklad_Mnozstvi_Volne) FROM DOKLADY_Polozky WHERE ID_SkladKarta=" & s.Karta)), 3)
            ' The issue's FIFO draws still total 12 after its card took over the merged lines.
            Assert.Equal(12, CDbl(Scalar("SELECT sum(Items) FROM SKLAD_Karty_FIFO WHERE ItemIDOut=" & s.Polozka)), 3)
            ' no line is left out of the stock trigger
            Assert.Equal(0, CInt(Scalar("SELECT count(*) FROM GLOBAL_TriggerException WHERE ID IN (SELECT ID FROM DOKLADY_Polozky WHERE ID_SkladKarta=" & s.Karta & ")")))
        End Sub

        ''' <summary>
        ''' Runs a stock export from its settings list in one format, then directly in a second
        ''' format, and checks the files' lines.
        ''' </summary>
        <Fact>
        Public Sub StockExportWritesWhatIsOnHand()
            Connect()
            Dim t As String = Tag()
            Dim s As StockScene = ReceiptAndIssue(t)
            ' Each run writes into its own temporary folder named with t.
            Dim Folder As String = Path.Combine(Path.GetTempPath(), "stockexport-" & t)
            Directory.CreateDirectory(Folder)
            ' NewID creates the settings row, and the UPDATE fills it. Format 1, this warehouse, a
            ' 10 % markup, zero stock left out and no FTP upload.
            Dim IDExport As Integer = Database.NewID("EXPORTY_StavSkladu_Settings")
            Execute("UPDATE EXPORTY_StavSkladu_Settings SET IDFormat=1, IDSklad=" & s.Sklad & ", OutputFolder='" & Folder & "', OutputFile='dorvonia.csv', Prirazka=10, ZahrnoutNuloveStavy=0, FTPUpload=0 WHERE ID=" & IDExport)
            ' run from the settings list of stock exports: the row picked, "run export", the question answered Yes
            Core.NETCore.UserInterface.MainForm.SetNew(New ProgressHost)
            ' The list control is placed in a shown host form before its settings are loaded.
            Using Host As New Form, p As New Setting.ActiveXControls.sctlExportyStavuSkladu
                Host.Controls.Add(p)
                Host.Show()
                p.LoadSetting()
                ' The tool acts on the selected row, so that row is picked before "RunExport" is
                ' clicked.
                ClickToolOnRowAnsweringYes(Host, p.Grd, IDExport, p.UltraToolbarsManager1.Tools("RunExport"))
            End Using
            ' Format 1 writes a single line: product ID, code and quantity on hand (3), separated
            ' by semicolons.
            Assert.Equal({s.Produkt & ";K" & t & ";3"}, File.ReadAllLines(Path.Combine(Folder, "dorvonia.csv")))
            ' NSG: one line a group, the free pieces' FIFO price (620) plus 10 %
            Execute("UPDATE EXPORTY_StavSkladu_Settings SET IDFormat=2, OutputFile='nsg.csv' WHERE ID=" & IDExport)
            ' The second run skips the list and passes the settings ID as a string.
            NETCore.Sklad.Export.ExportStavySkladu(CStr(IDExport))
            Dim Lines As String() = File.ReadAllLines(Path.Combine(Folder, "nsg.csv"))
            ' Two lines in all. The asserted data line is the second one.
            Assert.Equal(2, Lines.Length)
            ' The price is 620 plus 10 %, so 620 × 1.1 = 682. The quantity 3 is written with two
            ' decimals.
            Assert.Equal("BOSCH;K" & t & ";682;3.00", Lines(1))
        End Sub

        ''' <summary>
        ''' Recounts a group's reference price by a rule and checks that it takes the stock price of
        ''' the card in the current warehouse.
        ''' </summary>
        <Fact>
        Public Sub ReferencePriceRecountTakesTheStockPriceOfTheCurrentWarehouse()
            Connect()
            Dim t As String = Tag()
            ' The warehouse, supplier, group and structure all use "C" prefixes so they differ
            ' from the other tests' rows.
            Dim IDSklad As Integer = AddWarehouse("C" & t.Substring(0, 4), "Sklad " & t, -1)
            Dim IDDod As Integer = AddPartner("Dodavatel " & t, "4" & t.Substring(0, 7), "C" & t.Substring(0, 4), 0)
            Dim g As Integer = AddGroupCard("C" & t, "BOSCH", AddStructureRows("RC " & t, "Kotouče " & t, "Přední " & t, "Kotouč " & t))
            Dim p As Integer = Produkty.Produkt.GetID(g, IDDod, True)
            ' the supplier has the product in stock; its stock price is 620, in this warehouse only
            Execute("INSERT INTO SYSTEM_Kontakty_Dodavatele_StavSkladu (ID_Partner, ID_Produkt, MJ_Skladem) VALUES (" & IDDod & ", " & p & ", 5)")
            ' GetID with True creates the card in this warehouse, and its FIFO price is then set
            ' to 620.
            Execute("UPDATE SKLAD_Karty SET FIFO_Cena=620 WHERE ID=" & NETCore.Sklad.SkladoveKarty.Karta.GetID(p, IDSklad, True))
            ' a rule: the best stock price (-210, price type 3) of what suppliers have, no markup
            Dim IDRule As Integer = NextID("SKLAD_Produkty_Cena_RCRules")
            Execute("INSERT INTO SKLAD_Produkty_Cena_RCRules (ID, RuleName, RuleMode, RulePercent, RuleContent) VALUES (" & IDRule & ", 'RC " & t & "', 1, 0, " &
                    "'<Configuration><RuleItems><RuleItem RuleID=""-210"" RuleIndex=""0"" PriceType=""3""><DisallowSuppliers /></RuleItem></RuleItems></Configuration>')")
            ' The session's current warehouse is saved so the Finally block can restore it for
            ' later tests, even if the recount fails.
            Dim Old As Integer = CurrentConnection.mdCurrent.IDSklad
            ' For the recount, the current warehouse is switched to the one holding the 620 card.
            CurrentConnection.mdCurrent.IDSklad(False) = IDSklad
            Try
                ' the recount of the selected card: the rule picked and forced, OK, "Hotovo" closed
                Dim IDs As New Collection : IDs.Add(g)
                ' The handler selects the rule and the always-use box on the recount dialog and
                ' clicks OK. Every other window, including "Hotovo", is closed.
                ProjectTests.WithDialogsAnswered(Nothing, Sub(f)
                                                              Dim d As frmPrepocetRC = TryCast(f, frmPrepocetRC)
                                                              If d Is Nothing Then f.Close() : Return
                                                              ' First throws if the rule's ID is not among the
                                                              ' combo's values, which fails the test at this
                                                              ' point.
                                                              d.cboZpusobVypoctu.SelectedItem = d.cboZpusobVypoctu.Items.Cast(Of Infragistics.Win.ValueListItem).First(Function(i) CInt(i.DataValue) = IDRule)
                                                              d.chkPouzitVzdy.Checked = True
                                                              d.BtnOK.PerformClick()
                                                          End Sub, Sub() Ceny.UI.PrepocetReferencnichCeny(IDs))
            Finally
                ' The restore runs whether or not the recount succeeded.
                CurrentConnection.mdCurrent.IDSklad(False) = Old
            End Try
            ' The group's purchase price is 620 to two decimals: the card's price with 0 % markup.
            Assert.Equal(620, CDbl(Scalar("SELECT Cena_Nakupni FROM SKLAD_Produkty WHERE ID=" & g)), 2)
        End Sub

        ''' <summary>
        ''' Feeds the NSG import a file it cannot read as NSG data. It expects a False result and
        ''' afterwards checks that the supplier stock table can still be written.
        ''' </summary>
        <Fact>
        Public Sub NsgImportOfAFileTheServerCannotLoadReportsFailureAndHoldsNoLock()
            Connect()
            Dim t As String = Tag()
            ' a stock file without NSG's columns, taken from a path, as is, beside the program's schema.ini
            Dim Soubor As String = Path.Combine(Path.GetTempPath(), "nsg-" & t & ".csv")
            ' The file has only "Kod" and "Mnozstvi" columns and one data row.
            File.WriteAllText(Soubor, "Kod;Mnozstvi" & vbCrLf & "N" & t & ";5" & vbCrLf)
            ' schema.ini is placed beside the entry assembly. When GetEntryAssembly returns
            ' Nothing, the folder of the assembly holding Database is used instead.
            Dim Schema As String = New Microsoft.VisualBasic.ApplicationServices.AssemblyInfo(If(Reflection.Assembly.GetEntryAssembly(), GetType(Database).Assembly)).DirectoryPath & "\schema.ini"
            ' A section named after the file declares it semicolon-delimited for the text driver
            ' that reads it.
            File.WriteAllText(Schema, "[" & Path.GetFileName(Soubor) & "]" & vbCrLf & "Format=Delimited(;)" & vbCrLf)
            ' These are shared NSG settings: download from a file, this path, no unzip and no code
            ' page conversion. They stay set after the test.
            Partneri.Dodavatel.StavySkladu.NSG.TypDownloadu = Partneri.Dodavatel.StavySkladu.NSG.TypStahovani.File
            Partneri.Dodavatel.StavySkladu.NSG.FileJmenoSouboruProImport = Soubor
            Partneri.Dodavatel.StavySkladu.NSG.ChkUnzipFile = False
            Partneri.Dodavatel.StavySkladu.NSG.ConvertCodePage = False
            Try
                ' Import_Procedure reports the failed load by returning False.
                Assert.False(Partneri.Dodavatel.StavySkladu.NSG.Import_Procedure(False, ""))
            Finally
                ' The schema.ini is removed even when the assert fails.
                File.Delete(Schema)
            End Try
            ' the failed batch left no transaction holding the supplier stock table
            Execute("INSERT INTO SYSTEM_Kontakty_Dodavatele_StavSkladu (ID_Partner, Kod_Zbozi, MJ_Skladem) VALUES (-1, 'N" & t & "', 5)")
            ' The row is removed again by its code, leaving the table as it was.
            Execute("DELETE FROM SYSTEM_Kontakty_Dodavatele_StavSkladu WHERE Kod_Zbozi='N" & t & "'")
        End Sub

        ''' <summary>
        ''' Merges one product group into another through the merge dialog, then checks that a
        ''' cancelled merge changes nothing.
        ''' </summary>
        <Fact>
        Public Sub StructureGroupMergesThroughItsDialog()
            Connect()
            Dim t As String = Tag()
            ' Each Add call creates a four-level chain and returns a node from which the Struktura
            ' lookups climb.
            Dim n1 As Integer = Produkty.Struktura.Add("Brzdy " & t, "Kotouče " & t, "Přední " & t, "Kotouč " & t)
            Dim n2 As Integer = Produkty.Struktura.Add("Brzdový systém " & t, "Kapaliny " & t, "DOT4 " & t, "Kapalina " & t)
            ' The lookups climb from assortment to subgroup to group, giving the group of the
            ' first chain.
            Dim sk1 As Integer = Produkty.Struktura.IDSkupina(Produkty.Struktura.IDPodskupina(Produkty.Struktura.IDSortiment(n1)))
            Dim pod2 As Integer = Produkty.Struktura.IDPodskupina(Produkty.Struktura.IDSortiment(n2))
            ' The second chain's subgroup is kept so the test can later see which group it hangs
            ' under.
            Dim sk2 As Integer = Produkty.Struktura.IDSkupina(pod2)

            ' the dialog offers the groups; the user picks "Brzdy" and confirms
            Dim Merged As Boolean
            ' The handler checks that the dialog's label shows the group being merged, picks
            ' "Brzdy" as the target and clicks OK.
            ProjectTests.WithDialogsAnswered(Nothing, Sub(f)
                                                          Dim m As frmMergeStructureGroup = TryCast(f, frmMergeStructureGroup)
                                                          If m Is Nothing Then f.Close() : Return
                                                          Assert.Equal("Brzdový systém " & t, m.lblPuvodniStruktura.Text)
                                                          m.cboSkupina.SelectedItem = m.cboSkupina.Items.Cast(Of Infragistics.Win.ValueListItem).First(Function(i) i.DisplayText = "Brzdy " & t)
                                                          m.BtnOK.PerformClick()
                                                      End Sub, Sub() Merged = Produkty.Struktura.MergeStructure(sk2, -1, Produkty.Enums.UrovenSkladu.ProduktovaSkupina))
            ' MergeStructure returns True once the user has confirmed.
            Assert.True(Merged)
            ' The second chain's subgroup now belongs to the first group.
            Assert.Equal(sk1, Produkty.Struktura.IDSkupina(pod2))
            ' The merged-away group row is deleted.
            Assert.Equal(0, CInt(Scalar("SELECT count(*) FROM SKLAD_CIS_Produktoveskupiny WHERE ID=" & sk2)))

            ' cancelled: nothing changes
            ProjectTests.WithDialogsAnswered(Nothing, Sub(f) If TypeOf f Is frmMergeStructureGroup Then CType(f, frmMergeStructureGroup).BtnStorno.PerformClick() Else f.Close(),
                                             Sub() Merged = Produkty.Struktura.MergeStructure(sk1, -1, Produkty.Enums.UrovenSkladu.ProduktovaSkupina))
            ' Storno makes MergeStructure return False.
            Assert.False(Merged)
            ' The first group still exists after the cancelled merge.
            Assert.Equal(1, CInt(Scalar("SELECT count(*) FROM SKLAD_CIS_Produktoveskupiny WHERE ID=" & sk1)))
        End Sub

        ''' <summary>
        ''' Adds a second placement of an assortment in a warehouse and checks that the old
        ''' placement is deleted when the question is answered Yes.
        ''' </summary>
        <Fact>
        Public Sub AssortmentPlacedAgainInAWarehouseLosesItsOldPlacementWhenTheUserSaysYes()
            Connect()
            Dim t As String = Tag()
            ' The warehouse is top-level, with an "U" code and a name built from t.
            Dim IDSklad As Integer = AddWarehouse("U" & t.Substring(0, 4), "Umístění " & t, -1)
            Dim IDSortiment As Integer = Produkty.Struktura.IDSortiment(AddStructureRows("Umístění " & t, "P " & t, "S " & t, "N " & t))
            ' A row of a_Ciselnik with CiselnikID 33309 is added only when none exists.
            If CInt(Scalar("SELECT count(*) FROM a_Ciselnik WHERE CiselnikID=33309")) = 0 Then Execute("INSERT INTO a_Ciselnik (ID, CiselnikID, Val_1) VALUES (" & NextID("a_Ciselnik") & ", 33309, 'Přízemí')")
            ' the assortment already has a placement in the warehouse
            Dim IDOld As Integer = Database.NewID("SKLAD_CIS_Sortimenty_Umisteni")
            ' The existing placement is order 1 in the same warehouse.
            Execute("UPDATE SKLAD_CIS_Sortimenty_Umisteni SET ID_Sklad=" & IDSklad & ", ID_Sortiment=" & IDSortiment & ", Poradi=1 WHERE ID=" & IDOld)
            ' a new placement of it at position 2, OK, and "remove the placement?" answered Yes
            Dim IDNew As Integer = Database.NewID("SKLAD_CIS_Sortimenty_Umisteni")
            ' The placement dialog gets position 2 and OK. Any other window goes to AnswerYes.
            ProjectTests.WithDialogsAnswered(Nothing, Sub(f)
                                                          Dim d As AddSortimentUmisteni = TryCast(f, AddSortimentUmisteni)
                                                          If d IsNot Nothing Then d.nmPoradi.Text = "2" : d.BtnOK.PerformClick() : Return
                                                          AnswerYes(f)
                                                      End Sub, Sub() Call New AddSortimentUmisteni(IDNew, IDSortiment, IDSklad, True).ShowDialog())
            ' The old placement's row is gone.
            Assert.Equal(0, CInt(Scalar("SELECT count(*) FROM SKLAD_CIS_Sortimenty_Umisteni WHERE ID=" & IDOld)))
            ' The new row holds this assortment, this warehouse and position 2. CInt would fail if
            ' no row matched.
            Assert.Equal(IDSortiment, CInt(Scalar("SELECT ID_Sortiment FROM SKLAD_CIS_Sortimenty_Umisteni WHERE ID=" & IDNew & " AND ID_Sklad=" & IDSklad & " AND Poradi=2")))
        End Sub

        ''' <summary>
        ''' Assigns a position to a card and checks that the free-position picker stops offering it
        ''' while still offering the other one.
        ''' </summary>
        <Fact>
        Public Sub StockCardTakesFreePositions()
            Connect()
            Dim t As String = Tag()
            Dim IDSklad As Integer = AddWarehouse("P" & t.Substring(0, 4), "Pozice " & t, -1)
            Dim IDPozice As New List(Of Integer)
            For Each r As String In {"A", "B"}
                ' The two positions differ only in their row, "A" or "B" followed by three
                ' characters of t.
                Dim ID As Integer = NextID("SKLAD_CIS_Pozice")
                ' Floor 9, rack 01, shelf 1 and section 1 are shared. The name asserted below is
                ' built from these five parts.
                Execute("INSERT INTO SKLAD_CIS_Pozice (ID, ID_Sklad, Patro, rada, regal, Police, Oddil) VALUES (" & ID & ", " & IDSklad & ", '9', '" & r & t.Substring(0, 3) & "', '01', '1', '1')")
                IDPozice.Add(ID)
            Next
            Dim g As Integer = AddGroupCard("Q" & t, "BOSCH", AddStructureRows("Pozice " & t, "P " & t, "S " & t, "N " & t))
            ' The card is built inline: supplier, then product, then card in this warehouse, each
            ' created by GetID with True.
            Dim Karta As Integer = NETCore.Sklad.SkladoveKarty.Karta.GetID(Produkty.Produkt.GetID(g, AddPartner("D " & t, "2" & t.Substring(0, 7), "Z" & t.Substring(0, 4), 0), True), IDSklad, True)
            ' The position name joins floor, row, rack, shelf and section with hyphens, for
            ' example "9-A" plus three characters plus "-01-1-1".
            Assert.Equal("9-A" & t.Substring(0, 3) & "-01-1-1", SkladovePozice.SkladovePozice.GetPoziceNazev(IDPozice(0)))

            ' the card takes the first position; the picker of free positions no longer offers it
            NETCore.Sklad.SkladoveKarty.Karta.AddPozice(IDPozice(0), Karta)
            ' Gathers every position ID the picker grid shows.
            Dim Offered As New List(Of Integer)
            ProjectTests.WithDialogsAnswered(Nothing, Sub(f)
                                                          Dim v As frmSkladVyberPozice = TryCast(f, frmSkladVyberPozice)
                                                          If v Is Nothing Then f.Close() : Return
                                                          For Each r As Infragistics.Win.UltraWinGrid.UltraGridRow In v.grd.Rows
                                                              Offered.Add(CInt(r.Cells("ID").Value))
                                                          Next
                                                          v.BtnStorno.PerformClick()
                                                      End Sub, Sub() Assert.Equal(-1, NETCore.Sklad.SkladoveKarty.Karta.GetPositionList(True)))
            ' The first position is taken by the card, so it is not offered.
            Assert.DoesNotContain(IDPozice(0), Offered)
            ' The second position is still free, so it is offered.
            Assert.Contains(IDPozice(1), Offered)
            ' The card's simplified position text may end in commas or spaces, so these are
            ' trimmed before comparing.
            Assert.Equal("9-A" & t.Substring(0, 3) & "-01-1-1", NETCore.Sklad.SkladoveKarty.Karta.ZakladniPoziceDoZjednodusenePozice(Karta).TrimEnd(","c, " "c))
        End Sub

        ''' <summary>
        ''' Puts one position on two cards and checks that the picker of all positions lists it
        ''' once.
        ''' </summary>
        <Fact>
        Public Sub PositionPickerListsAPositionOfTwoCardsOnce()
            Connect()
            Dim t As String = Tag()
            Dim IDSklad As Integer = AddWarehouse("R" & t.Substring(0, 4), "Pozice dvou karet " & t, -1)
            Dim IDPozice As Integer = NextID("SKLAD_CIS_Pozice")
            ' A single position in its own warehouse, floor 8.
            Execute("INSERT INTO SKLAD_CIS_Pozice (ID, ID_Sklad, Patro, rada, regal, Police, Oddil) VALUES (" & IDPozice & ", " & IDSklad & ", '8', 'D" & t.Substring(0, 3) & "', '02', '1', '1')")
            ' One supplier serves both products.
            Dim IDDod As Integer = AddPartner("D2 " & t, "3" & t.Substring(0, 7), "Y" & t.Substring(0, 4), 0)
            ' two cards share the position
            For Each Kod As String In {"R", "S"}
                ' Each pass builds its own structure chain and group card from "R" or "S" plus t.
                Dim g As Integer = AddGroupCard(Kod & t, "BOSCH", AddStructureRows("Dvě " & Kod & t, "P " & Kod & t, "S " & Kod & t, "N " & Kod & t))
                ' The same position is added to each of the two new cards.
                NETCore.Sklad.SkladoveKarty.Karta.AddPozice(IDPozice, NETCore.Sklad.SkladoveKarty.Karta.GetID(Produkty.Produkt.GetID(g, IDDod, True), IDSklad, True))
            Next
            ' the picker of all positions offers it once
            Dim Offered As New List(Of Integer)
            ProjectTests.WithDialogsAnswered(Nothing, Sub(f)
                                                          Dim v As frmSkladVyberPozice = TryCast(f, frmSkladVyberPozice)
                                                          If v Is Nothing Then f.Close() : Return
                                                          For Each r As Infragistics.Win.UltraWinGrid.UltraGridRow In v.grd.Rows
                                                              Offered.Add(CInt(r.Cells("ID").Value))
                                                          Next
                                                          v.BtnStorno.PerformClick()
                                                      End Sub, Sub() Assert.Equal(-1, NETCore.Sklad.SkladoveKarty.Karta.GetPositionList(False)))
            ' The position's ID occurs exactly once among the offered rows, even though two cards
            ' use it.
            Assert.Equal(1, Offered.Where(Function(i) i = IDPozice).Count())
        End Sub

        ''' <summary>
        ''' Loads the partner list and checks that a company is shown with its branch in a child
        ''' band.
        ''' </summary>
        <Fact>
        Public Sub PartnerListShowsCompaniesWithTheirBranches()
            Connect()
            Dim t As String = Tag()
            Dim IDZak As Integer = AddPartner("Seznam " & t, "1" & t.Substring(0, 7), "", 0)
            Dim IDPob As Integer = NextID("SYSTEM_Kontakty")
            ' The branch row is marked Je_Provozovna = 1 and points at the company through
            ' ID_Centraly.
            Execute("INSERT INTO SYSTEM_Kontakty (ID, Nazev, NazevFirmy, Je_Provozovna, ID_Centraly) VALUES (" & IDPob & ", 'Pobočka " & t & "', 'Pobočka " & t & "', 1, " & IDZak & ")")
            Core.NETCore.UserInterface.MainForm.SetNew(New ProgressHost)
            Dim Messages As New List(Of String)
            Using f As New Partneri.FrmSeznamPartneru
                ' The list form is passed as the host, and every window that opens during loading
                ' is recorded and closed.
                ProjectTests.WithDialogsAnswered(f, Sub(m)
                                                        Messages.Add(m.Text)
                                                        m.Close()
                                                    End Sub, Sub() f.Nacist())
                ' the list binds companies with a band of their branches, without an error message
                Assert.Empty(Messages)
                ' The grid sits inside the form's SeznamPartneri1 control.
                Dim g As Infragistics.Win.UltraWinGrid.UltraGrid = f.SeznamPartneri1.Grd
                ' Two bands: the companies and their branches.
                Assert.Equal(2, g.DisplayLayout.Bands.Count)
                Assert.True(g.DisplayLayout.Bands(1).Columns.Exists("NazevFirmy"))
                ' Single fails unless the company appears exactly once among the top-level rows.
                Dim r As Infragistics.Win.UltraWinGrid.UltraGridRow = g.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).Single(Function(x) CInt(x.Cells("ID").Value) = IDZak)
                ' The company's first child row is the branch added above.
                Assert.Equal("Pobočka " & t, CStr(r.ChildBands(0).Rows(0).Cells("NazevFirmy").Value))
            End Using
        End Sub

        ''' <summary>
        ''' Checks the warehouse tests that a delete relies on, for a warehouse with one
        ''' sub-warehouse.
        ''' </summary>
        <Fact>
        Public Sub WarehouseChecksBeforeDelete()
            Connect()
            Dim t As String = Tag()
            ' The main warehouse is level 1.
            Dim IDSklad As Integer = AddWarehouse("W" & t.Substring(0, 4), "Hlavní " & t, -1)
            ' Passing its ID as parent makes this a level 2 sub-warehouse.
            Dim IDPod As Integer = AddWarehouse("W" & t.Substring(0, 4) & "A", "Regál " & t, IDSklad)
            ' a warehouse with a sub-warehouse may not be deleted; an empty unlocked sub-warehouse may
            Assert.True(NETCore.Sklad.Sklady.MaPodsklady(IDSklad))
            ' The sub-warehouse has none of its own. It is also unlocked and empty.
            Assert.False(NETCore.Sklad.Sklady.MaPodsklady(IDPod))
            Assert.False(NETCore.Sklad.Sklady.JeUzamceny(IDPod))
            Assert.True(NETCore.Sklad.Sklady.JePrazdny(IDPod))
        End Sub

        ''' <summary>
        ''' Archives a warehouse that has a sub-warehouse and checks that the list, with archived
        ''' warehouses hidden, leaves it out.
        ''' </summary>
        <Fact>
        Public Sub WarehouseListHidesAnArchivedWarehouse()
            Connect()
            Dim t As String = Tag()
            ' This warehouse gets a sub-warehouse and is then archived.
            Dim IDArchiv As Integer = AddWarehouse("H" & t.Substring(0, 4), "Archivní " & t, -1)
            AddWarehouse("H" & t.Substring(0, 4) & "A", "Regál " & t, IDArchiv)
            Dim IDSklad As Integer = AddWarehouse("H" & t.Substring(0, 4) & "B", "Hlavní " & t, -1)
            ' Archivace = 1 is set directly on the warehouse only, not on its sub-warehouse.
            Execute("UPDATE PROVOZOVNY_CIS_Sklady SET Archivace=1 WHERE ID=" & IDArchiv)
            Using Host As New Form, p As New Synaptic_Sklady
                Host.Controls.Add(p)
                Host.Show()
                ' The hide-archived toggle is set before the list loads.
                CType(p.UltraToolbarsManager1.Tools("HideArchiv"), Infragistics.Win.UltraWinToolbars.StateButtonTool).Checked = True
                p.Nacist()
                ' the archived warehouse and its sub-warehouse are left out; the others are listed
                Dim IDs = p.Grd.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).Select(Function(r) CInt(r.Cells("ID").Value)).ToList()
                ' The unarchived top-level warehouse is listed.
                Assert.Contains(IDSklad, IDs)
                ' The archived warehouse is not listed.
                Assert.DoesNotContain(IDArchiv, IDs)
            End Using
        End Sub

        ''' <summary>
        ''' Edits a sub-warehouse in its dialog, ticks the transfer lock, and checks the stored
        ''' flag.
        ''' </summary>
        <Fact>
        Public Sub SubWarehouseDialogSavesTheTransferLock()
            Connect()
            Dim t As String = Tag()
            Dim IDSklad As Integer = AddWarehouse("L" & t.Substring(0, 4), "Sklad " & t, -1)
            ' The dialog below edits this sub-warehouse under its parent.
            Dim IDPod As Integer = AddWarehouse("L" & t.Substring(0, 4) & "A", "Regál " & t, IDSklad)
            ' editing the sub-warehouse: tick "no individual transfers", OK
            ProjectTests.WithDialogsAnswered(Nothing, Sub(f)
                                                          Dim d As Add_Podsklad = TryCast(f, Add_Podsklad)
                                                          If d Is Nothing Then f.Close() : Return
                                                          ' Ticking the box and clicking OK should store
                                                          ' Locked_Transfer.
                                                          d.ChkLockTransfer.Checked = True
                                                          d.BtnOK.PerformClick()
                                                      End Sub, Sub() Call New Add_Podsklad(IDPod, IDSklad, False).ShowDialog())
            ' Appending "" and calling Val turn a null column into 0, so an unsaved lock fails the
            ' test instead of throwing.
            Assert.Equal(1, CInt(Val(Scalar("SELECT Locked_Transfer FROM PROVOZOVNY_CIS_Sklady WHERE ID=" & IDPod) & "")))
        End Sub

        ''' <summary>
        ''' Answers the DPD import question with Yes, then cancels at the file step, and checks that
        ''' an existing route survives.
        ''' </summary>
        <Fact>
        Public Sub DpdRouteImportCancelledAtTheFileKeepsTheRoutes()
            Connect()
            Dim ID As Integer = Database.NewID("DOPRAVA_Routen_Trasy")
            ' A route for delivery method 1, CZ, postcodes 10000–19999, depot 0101 and route A1.
            Execute("UPDATE DOPRAVA_Routen_Trasy SET ID_Doprava=1, Kod_Zeme='CZ', PSC_OD='10000', PSC_DO='19999', Depo='0101', Trasa='A1' WHERE ID=" & ID)
            ' settings > delivery methods > DPD import: the question answered Yes, the file dialog cancelled
            Using Host As New Form, p As New Setting.ActiveXControls.sctlSetDopravy
                Host.Controls.Add(p)
                Host.Show()
                ' AnswerYes clicks Yes on the question and closes any window that has no Yes
                ' button.
                ClickToolAnsweringYes(Host, p.UltraToolbarsManager1.Tools("ImportDPD"))
            End Using
            ' The route still reads A1 afterwards.
            Assert.Equal("A1", CStr(Scalar("SELECT Trasa FROM DOPRAVA_Routen_Trasy WHERE ID=" & ID)))
        End Sub

        ''' <summary>
        ''' Adds a delivery method with cash payment allowed through its dialog, then checks that
        ''' the delivery list for cash payment offers it.
        ''' </summary>
        <Fact>
        Public Sub DeliveryGroupSavedByItsDialogIsOfferedForCash()
            Connect()
            Dim t As String = Tag()
            ' settings > delivery methods > new: name it, allow cash payment, OK (the dialog writes its flags as 1 / 0)
            Using p As New Setting.ActiveXControls.sctlSetDopravy
                ' The handler names the new method, ticks cash payment and clicks OK. Other
                ' windows are closed.
                ProjectTests.WithDialogsAnswered(Nothing, Sub(f)
                                                              Dim d As Add_Doprava = TryCast(f, Add_Doprava)
                                                              If d Is Nothing Then f.Close() : Return
                                                              d.TxtNazev.Text = "Doprava " & t
                                                              d.chkHotove.Checked = True
                                                              d.BtnOK.PerformClick()
                                                          End Sub, Sub() p.Add())
            End Using
            ' a cash document's delivery list offers it
            ' (the combo overload by reflection: the other one takes an HtmlSelect, which the tests don't reference)
            Dim c As New Infragistics.Win.UltraWinEditors.UltraComboEditor
            ' Finds the ListOfDopravniSluzby overload whose first parameter is an
            ' UltraComboEditor. Invoke with Nothing calls it as a Shared method and fills the
            ' combo c.
            GetType(Dopravy.Doprava).GetMethods().First(Function(m) m.Name = "ListOfDopravniSluzby" AndAlso m.GetParameters()(0).ParameterType Is c.GetType()) _
                .Invoke(Nothing, New Object() {c, -1, True, False, False, Core.Enums.FormyUhrady.Uhrada_Hotove})
            ' The combo's display texts include the new method's name.
            Assert.Contains("Doprava " & t, c.Items.Cast(Of Infragistics.Win.ValueListItem).Select(Function(i) i.DisplayText))
        End Sub

        ''' <summary>
        ''' Deletes a carrier from the carrier exports list and checks that a transport group with
        ''' the same ID stays.
        ''' </summary>
        <Fact>
        Public Sub CarrierDeletedInTheCarrierExportsListLeavesTheTransportGroupOfTheSameID()
            Connect()
            Dim t As String = Tag()
            ' a carrier and a transport group that happen to share an ID
            Dim ID As Integer = Math.Max(NextID("DOPRAVA_CIS_Dopravci"), NextID("DOPRAVA_CIS_SkupinyDoprav"))
            ' The carrier row has all its send options switched off.
            Execute("INSERT INTO DOPRAVA_CIS_Dopravci (ID, Nazev, Odeslat, OdeslatFTP, OdeslatWebService) VALUES (" & ID & ", 'Dopravce " & t & "', 0, 0, 0)")
            Execute("INSERT INTO DOPRAVA_CIS_SkupinyDoprav (ID, NazevDopravy) VALUES (" & ID & ", 'Skupina " & t & "')")
            Try
                ' settings > carrier exports: the carrier picked, Delete, the question answered Yes
                Using Host As New Form, p As New Setting.ActiveXControls.sctlSetExportyDopravcu
                    ' The list is hosted in a shown form before its rows load.
                    Host.Controls.Add(p)
                    Host.Show()
                    p.LoadSetting()
                    ' The carrier's row is picked, Delete is clicked and its question is answered
                    ' Yes.
                    ClickToolOnRowAnsweringYes(Host, p.Grd, ID, p.UltraToolbarsManager1.Tools("Delete"))
                End Using
                ' The carrier is gone.
                Assert.Equal(0, CInt(Scalar("SELECT count(*) FROM DOPRAVA_CIS_Dopravci WHERE ID=" & ID)))
                ' The transport group with the same ID is still there.
                Assert.Equal(1, CInt(Scalar("SELECT count(*) FROM DOPRAVA_CIS_SkupinyDoprav WHERE ID=" & ID)))
            Finally
                ' Both rows are removed in Finally, whatever the asserts found, so the shared ID
                ' does not remain in either table.
                Execute("DELETE FROM DOPRAVA_CIS_Dopravci WHERE ID=" & ID)
                Execute("DELETE FROM DOPRAVA_CIS_SkupinyDoprav WHERE ID=" & ID)
            End Try
        End Sub

    End Class

End Namespace
