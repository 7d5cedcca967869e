' Tests of 003 Core's documents and orders, one a job, through Core's own entry points
' against the SQL Server stand-in (env IXLEZA_SQL, IXLEZA_SQL_DB): an issued invoice's totals and
' rounding line, its VAT line on the fiscal receipt preview, copying it with a chosen set of items,
' its storno, a received document put into stock, a customer and a supplier order finished,
' a number from the series valid on a past date, a contact merge undone when it fails,
' signing a document level, the outside-the-system mark and a barcode sound setting. The windows
' that Core opens on the way (copy options, receipt check, receipt kind, password, message boxes)
' are answered by a Robot as a user would answer them.
' Partner and product rows are plain SQL.
Imports System.Windows.Forms
Imports Xunit
Imports Core
Imports Core.NETCore

Namespace Tests

    Public Class DocumentsTests

        Private Shared Sub Connect()
            CoreTests.Connect()
            ' the administrator, whatever user an earlier test left logged in
            CurrentConnection.mdCurrent.User = New Core.Login.ActiveUser(1, 2, 1, "Správce", "Administratori", True, "admin", 0, 99, Core.Login.Enums.LoginTypes.NamePassword, Core.Login.Enums.InterfaceTypes.Standard, New Microsoft.VisualBasic.Collection)
            ' The host hands Core its main window for cursors and progress.
            NETCore.UserInterface.MainForm.SetNew(New ProgressHost)
            If CurrentConnection.mdCurrent.IDSklad < 1 Then CurrentConnection.mdCurrent.IDSklad(False) = 1
        End Sub

        Private Shared Function Scalar(ByVal Sql As String) As Object
            Return CoreTests.Scalar(Sql)
        End Function

        Private Shared Sub Execute(ByVal Sql As String)
            CoreTests.Execute(Sql)
        End Sub

        ''' <summary>A domestic partner (VAT payer) of its own, paying by transfer.</summary>
        Private Shared Function NewPartner() As Integer
            Dim ID As Integer = Database.NewID("SYSTEM_Kontakty")
            Execute("UPDATE SYSTEM_Kontakty SET NazevFirmy='Test " & ID & "', Ulice='Dlouhá 1', Mesto='Praha', PSC='11000', ICO='" & (10000000 + ID) & "', PlatceDPH=1, Stat=501, VychoziFormaUhrady=2 WHERE ID=" & ID)
            Return ID
        End Function

        ''' <summary>A product group at the standard VAT rate (GLOBAL_DPH_Sazby 16028, 21 %).</summary>
        Private Shared Function NewGroup(ByVal Kod As String) As Integer
            Dim ID As Integer = Database.NewID("SKLAD_Produkty")
            Execute("UPDATE SKLAD_Produkty SET ID_Level=1, Kod_Zbozi='" & Kod & ID & "', Nazev='Zboží " & Kod & ID & "', ID_MJ_Zakladni=1, ID_SazbaDPH=16028, ID_Typ=1 WHERE ID=" & ID)
            Return ID
        End Function

        ''' <summary>An issued invoice with two goods lines, 2 x 100.00 and 1 x 50.40 at 21 %.</summary>
        Private Shared Function InvoiceWithTwoItems(ByVal IDPartner As Integer, ByRef Item1 As Integer, ByRef Item2 As Integer) As Integer
            Dim Doc As Integer = Doklady.Vydane.Doklad.Create(Core.Doklady.Enums.Druhy.Faktura, IDPartner, IDPartner, False, "")
            Dim IDProdukt As Integer = Produkty.Produkt.GetID(NewGroup("F"), -1, True)
            Item1 = Doklady.Vydane.Polozka.CreateItem(Doc, IDProdukt, -1, 1, 2, "", 0, 100.0, 100.0, 0, Zpracovat:=False)
            Item2 = Doklady.Vydane.Polozka.CreateItem(Doc, IDProdukt, -1, 1, 1, "", 0, 50.4, 50.4, 0, Zpracovat:=False)
            Core.Doklady.Doklad.PrepocetDokladu(Doc)
            Return Doc
        End Function

        Private Shared Function Lines(ByVal Doc As Integer) As Integer
            Return CInt(Scalar("SELECT count(*) FROM DOKLADY_Polozky WHERE ID_Doklad=" & Doc & " AND isnull(Je_Zaokrouhleni,0)=0"))
        End Function

        <Fact>
        Public Sub IssuedInvoiceTotalsTakeTheRoundingLine()
            Connect()
            ' Totals rounded to whole crowns (RoundStyle.Na_1), as set in the invoicing settings.
            Dim Styl = Setting.SettingForDokladyFakturace.ZaokrouhleniCelkoveCastky(-1)
            Setting.SettingForDokladyFakturace.ZaokrouhleniCelkoveCastky(-1) = Core.NumericFunctions.Enums.RoundStyle.Na_1
            Dim r As New Robot()
            Try
                Dim i1, i2 As Integer
                Dim Doc As Integer = InvoiceWithTwoItems(NewPartner(), i1, i2)
                Assert.True(Doc > 0 AndAlso i1 > 0 AndAlso i2 > 0)
                Assert.NotEqual("", CStr(Scalar("SELECT Cislo_Dokladu FROM DOKLADY WHERE ID=" & Doc)))
                Assert.Equal(2, Lines(Doc))
                Dim Zaklad As Double = CDbl(Scalar("SELECT Castka_Zaklad FROM DOKLADY WHERE ID=" & Doc))
                Dim Dan As Double = CDbl(Scalar("SELECT Castka_DPH FROM DOKLADY WHERE ID=" & Doc))
                Assert.Equal(250.4, Zaklad, 2)
                Assert.Equal(0.21 * 250.4, Dan, 1)
                ' One rounding line makes the payable amount whole.
                Assert.Equal(1, CInt(Scalar("SELECT count(*) FROM DOKLADY_Polozky WHERE ID_Doklad=" & Doc & " AND Je_Zaokrouhleni=1")))
                Dim Zaokrouhleni As Double = CDbl(Scalar("SELECT Cena_Celkem_PoSleve FROM DOKLADY_Polozky WHERE ID_Doklad=" & Doc & " AND Je_Zaokrouhleni=1"))
                Dim Castka As Double = CDbl(Scalar("SELECT Castka FROM DOKLADY WHERE ID=" & Doc))
                Assert.Equal(Math.Round(Zaklad + Dan), Castka, 2)
                Assert.Equal(Castka - (Zaklad + Dan), Zaokrouhleni, 2)
                Assert.Equal(Zaklad + Dan, CDbl(Scalar("SELECT Castka_Celkem FROM DOKLADY WHERE ID=" & Doc)), 2)
                ' A second recalculation keeps the one rounding line.
                Core.Doklady.Doklad.PrepocetDokladu(Doc)
                Assert.Equal(1, CInt(Scalar("SELECT count(*) FROM DOKLADY_Polozky WHERE ID_Doklad=" & Doc & " AND Je_Zaokrouhleni=1")))
                Assert.Empty(r.Messages)
            Finally
                r.Dispose()
                Setting.SettingForDokladyFakturace.ZaokrouhleniCelkoveCastky(-1) = Styl
            End Try
        End Sub

        <Fact>
        Public Sub RoundingUpTakesANegativeAmountToTheNextStep()
            ' A credit note's total rounded up to hundredths: -1.231 becomes -1.24, like 1.231 becomes 1.24.
            Dim z = Core.NumericFunctions.Zaokrouhlovani.Zaokrouhlit(-1.231, Core.NumericFunctions.Enums.RoundStyle.Na_001, Core.NumericFunctions.Enums.RoundType.Up)
            Assert.Equal(-1.24, z.Cislo_Zaokrouhlene, 4)
            Assert.Equal(-0.009, z.Cislo_Rozdil, 4)
        End Sub

        <Fact>
        Public Sub DocumentListFilteredByPaymentStateListsOnlyThatState()
            Connect()
            Dim i1, i2 As Integer
            Dim IDPartner As Integer = NewPartner()
            Dim Doc As Integer = InvoiceWithTwoItems(IDPartner, i1, i2)
            ' the partner's one invoice, nothing paid, is listed under exactly one of the three states
            Dim Vypsano As Integer = 0
            For Each Stav In {Core.Doklady.Enums.StavUhrady.Uhrazeno, Core.Doklady.Enums.StavUhrady.Pohledavka, Core.Doklady.Enums.StavUhrady.Zavazek}
                Using f As New Form
                    Dim s As New Seznam_Doklady
                    f.Controls.Add(s)
                    s.IDKontakt = IDPartner
                    s.ViewStavUhrady = Stav
                    s.Nacist()
                    For Each r As Infragistics.Win.UltraWinGrid.UltraGridRow In s.Grd.Rows
                        Assert.Equal(Doc, CInt(r.Cells("ID").Value))
                        Assert.Equal(CInt(Stav), CInt(r.Cells("IDStavUhrady").Value))
                        Vypsano += 1
                    Next
                End Using
            Next
            Assert.Equal(1, Vypsano)
        End Sub

        <Fact>
        Public Sub DocumentListOpensWithDatesFromTheStartOfTheYear()
            Connect()
            Using f As New Form
                Dim s As New Synaptic_Doklady_Seznam_2
                f.Controls.Add(s)
                f.Show()
                Application.DoEvents()
                Dim Ted As Date = Core.DateTime.ServerDateTime.DefaultInstance.GetServerDateTime
                Assert.Equal(DateSerial(Ted.Year, 1, 1), s.AxFindBar1.FilterDateFrom.Date)
                Assert.Equal(Ted.Date, s.AxFindBar1.FilterDateTo.Date)
            End Using
        End Sub

        <Fact>
        Public Sub ReceiptPreviewFindsTheInvoicesVatRowByItsRate()
            Connect()
            Dim Text As String = Nothing
            Using r As New Robot(Function(f As Form)
                                     Dim n = TryCast(f, Fiskal_Nahled)
                                     If n Is Nothing Then Return False
                                     Text = n.NahledText
                                     Robot.Later(n, AddressOf n.Close)
                                     Return True
                                 End Function)
                Dim i1, i2 As Integer
                Dim Doc As Integer = InvoiceWithTwoItems(NewPartner(), i1, i2)
                ' Printing takes the standard rate from GLOBAL_DPH_Sazby 16028 (Ucto.DPH.UI) and reads the
                ' 21 % row of DOKLADY_DPH by WHERE Sazba=21 (Print.GetParagonObsah_FM520).
                Core.Printing.Print.PreviewParagonOnFiskal_FM520(Doc, False, False)
                r.AssertDone()
                ' The receipt's VAT summary line ("Základ <D_Z_Zaklad> DPH <D_Z_Dan>") carries the 21 % row.
                Assert.Matches("Základ\s*" & (250.4).ToString("0.00") & "\s*DPH\s*" & Math.Round(0.21 * 250.4, 2).ToString("0.00"), Text)
            End Using
        End Sub

        <Fact>
        Public Sub CopyTakesOnlyTheItemsTickedInTheDialog()
            Connect()
            Using r As New Robot()
                Dim i1, i2 As Integer
                Dim Source As Integer = InvoiceWithTwoItems(NewPartner(), i1, i2)
                ' The user unticks the first line in the copy options and confirms.
                Dim Shown As Integer = 0
                r.Expect(Function(f As Form)
                                     Dim o = TryCast(f, frmCopyDokladOptions)
                                     If o Is Nothing Then Return False
                                     Shown = o.lstItems.Items.Count
                                     For Each it As Infragistics.Win.UltraWinListView.UltraListViewItem In o.lstItems.Items
                                         If CInt(it.SubItems("ID").Value) = i1 Then it.CheckState = CheckState.Unchecked
                                     Next
                                     Robot.Later(o, AddressOf o.btnOK.PerformClick)
                                     Return True
                                 End Function)
                Dim Copy As Integer = Doklady.Vydane.Doklad.Copy(Source, Core.Doklady.Enums.Druhy.Faktura, False, False, True, False, False)
                r.AssertDone()
                Assert.Equal(2, Shown)
                Assert.True(Copy > 0 AndAlso Copy <> Source, String.Join(" | ", r.Messages))
                Assert.Equal(1, Lines(Copy))
                Assert.Equal(i2, CInt(Scalar("SELECT ID_OriginItem FROM DOKLADY_Polozky WHERE ID_Doklad=" & Copy & " AND isnull(Je_Zaokrouhleni,0)=0")))
                Assert.Equal(50.4, CDbl(Scalar("SELECT Castka_Zaklad FROM DOKLADY WHERE ID=" & Copy)), 2)
                Assert.Equal(2, Lines(Source))
                ' The copy is deleted again with its lines.
                Assert.True(Doklady.Vydane.Doklad.Delete(Copy))
                Assert.Equal(0, CInt(Scalar("SELECT count(*) FROM DOKLADY WHERE ID=" & Copy)))
                Assert.Equal(0, Lines(Copy))
                Assert.Empty(r.Messages)
            End Using
        End Sub

        <Fact>
        Public Sub StornoNegatesTheInvoiceAndIsRefusedASecondTime()
            Connect()
            Dim r As New Robot()
            Dim i1, i2 As Integer
            Dim Source As Integer = InvoiceWithTwoItems(NewPartner(), i1, i2)
            r.Expect(Function(f As Form)
                         Dim o = TryCast(f, frmCopyDokladOptions)
                         If o Is Nothing Then Return False
                         Robot.Later(o, AddressOf o.btnOK.PerformClick)
                         Return True
                     End Function)
            Dim Storno As Integer = Doklady.Vydane.Doklad.Copy(Source, Core.Doklady.Enums.Druhy.Faktura, True, True, True, False, False)
            r.AssertDone()
            Assert.Empty(r.Messages)
            Assert.True(Storno > 0)
            Assert.True(Doklady.Vydane.Doklad.StornoDocument(Storno))
            Assert.Equal(Source, Doklady.Vydane.Doklad.StornoDocument_IDOrigin(Storno))
            Assert.False(Doklady.Vydane.Doklad.StornoDocument(Source))
            Assert.True(Doklady.Vydane.Doklad.HasStorno(Source))
            Assert.Equal(Doklady.Vydane.Doklad.CisloDokladu(Source) & "-S", Doklady.Vydane.Doklad.CisloDokladu(Storno))
            Assert.Equal(2, Lines(Storno))
            Assert.Equal(-250.4, CDbl(Scalar("SELECT Castka_Zaklad FROM DOKLADY WHERE ID=" & Storno)), 2)
            ' The mistake the code checks for: a second storno of the same invoice. The copy options
            ' offer no line (each is cancelled already), so the user closes them; Storno refuses with a message.
            Dim Nabidnuto As Integer = -1
            r.Expect(Function(f As Form)
                         Dim o = TryCast(f, frmCopyDokladOptions)
                         If o Is Nothing Then Return False
                         Nabidnuto = o.lstItems.Items.Cast(Of Infragistics.Win.UltraWinListView.UltraListViewItem).Count(Function(i) i.Enabled OrElse i.CheckState = CheckState.Checked)
                         Robot.Later(o, AddressOf o.BtnStorno.PerformClick)
                         Return True
                     End Function)
            Assert.Equal(-1, Doklady.Vydane.Doklad.Copy(Source, Core.Doklady.Enums.Druhy.Faktura, True, True, True, False, False))
            r.AssertDone()
            Assert.Equal(0, Nabidnuto)
            Assert.False(New Doklady.Vydane.Doklad().Storno(Source))
            r.Dispose()
            Assert.True(r.Messages.Count = 1 AndAlso r.Messages(0).Contains("Storno"), String.Join(" | ", r.Messages))
            Assert.Equal(1, CInt(Scalar("SELECT count(*) FROM DOKLADY WHERE StornoDoklad_IDOrigin=" & Source)))
        End Sub

        <Fact>
        Public Sub ReturnedItemTakesTheRuleOfItsGroupsFirstTwoIdentifiers()
            Connect()
            Dim i1, i2 As Integer
            InvoiceWithTwoItems(NewPartner(), i1, i2)
            Dim IDSkupina As Integer = Produkty.Produkt.IDSkupina(Doklady.Vydane.Polozka.IDProdukt(i1))
            Dim A As String = "ZL" & IDSkupina
            Execute("UPDATE SKLAD_Produkty SET IdentifA='" & A & "', IdentifB='B', IdentifC='C' WHERE ID=" & IDSkupina)
            ' The only stored rule is the pair level "A|B|", with no rule for all three identifiers.
            Dim IDPravidlo As Integer = Database.NewID("VRACENKY_Pravidla")
            Execute("UPDATE VRACENKY_Pravidla SET IDReseni=" & CInt(ZpetneListy.Enums.Solution.Purchase) & ", Pravidlo='" & A & "|B|', VratitDodavateli=1 WHERE ID=" & IDPravidlo)
            Dim Res As ZpetneListy.ZpetnyList.AutoSolutionResponse = ZpetneListy.ZpetnyList.GetAutoSolution(i1)
            Assert.Equal(ZpetneListy.Enums.Solution.Purchase, Res.Solution)
            Assert.True(Res.VratitDodavateli)
        End Sub

        <Fact>
        Public Sub ReceivedDocumentPutIntoStockLinksItsLinesToOneReceipt()
            Connect()
            Dim r As New Robot()
            Dim IDDodavatel As Integer = NewPartner()
            Dim IDSkupina As Integer = NewGroup("R")
            Dim Mena As Integer = Setting.SettingForMenaKurz.HlavniObchodniMena
            Dim Doc As Integer = Doklady.Prijate.Doklad.Create(Core.Doklady.Enums.Druhy.Faktura, IDDodavatel, CurrentConnection.mdCurrent.IDStredisko, "DF-" & IDDodavatel, Today, Today.AddDays(14), Today, Today, False, False, False, Today.Year, Today.Month, Mena, 1, 1)
            Assert.True(Doc > 0)
            Dim Polozky = Doklady.Prijate.Enums.TypZobrazeniPolozek.PolozkyDokladu
            For Each Mnozstvi As Double In {4, 6}
                Assert.True(Doklady.Prijate.Doklad.CreateItem(Doc, Polozky, False, 1, Mnozstvi, CStr(IDSkupina), "K" & Mnozstvi, "Dodávka", "", 10, 10 * Mnozstvi, 0, 0, 0) > 0)
            Next
            Assert.True(Doklady.Prijate.Doklad.MaPolozkykNaskladneni(Doc, Polozky))
            ' The user confirms the receipt check and takes the first receipt kind.
            r.Expect(Function(f As Form)
                                     Dim v = TryCast(f, ValidacePrijmu)
                                     If v Is Nothing Then Return False
                                     v.chkUpdateNC.Checked = False
                                     If Not v.BtnOK.Enabled Then
                                         ' the check found a problem: it is listed in the window
                                         r.Messages.AddRange(v.LstInfo.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                                         Robot.Later(v, AddressOf v.BtnCancel.PerformClick)
                                     Else
                                         Robot.Later(v, AddressOf v.BtnOK.PerformClick)
                                     End If
                                     Return True
                                 End Function,
                                 Function(f As Form)
                                     Dim d = TryCast(f, frmDruhPrijmu)
                                     If d Is Nothing Then Return False
                                     d.CboDruhPrijmu.SelectedIndex = 0
                                     Robot.Later(d, AddressOf d.BtnOK.PerformClick)
                                     Return True
                                 End Function)
            Assert.True(Doklady.Prijate.Doklad.NaskladnitDoklad(Doc, Polozky), String.Join(" | ", r.Messages))
            r.AssertDone()
            Dim IDPrijemka As Integer = CInt(Scalar("SELECT ID FROM DOKLADY_Prijemky WHERE ID_Doklad=" & Doc))
            Assert.Equal(IDDodavatel, CInt(Scalar("SELECT ID_Dodavatel FROM DOKLADY_Prijemky WHERE ID=" & IDPrijemka)))
            Assert.Equal(2, CInt(Scalar("SELECT count(*) FROM DOKLADY_Polozky WHERE ID_Doklad=" & Doc & " AND PrijmutoNaSklad=1 AND ID_Prijemka=" & IDPrijemka)))
            ' Both lines land on the one stock card of the supplier's product: 10 pieces received.
            Dim IDKarta As Integer = CInt(Scalar("SELECT max(ID_SkladKarta) FROM DOKLADY_Polozky WHERE ID_Doklad=" & Doc))
            Assert.True(IDKarta > 0)
            Assert.Equal(Produkty.Produkt.GetID(IDSkupina, IDDodavatel, False), CInt(Scalar("SELECT ID_Produkt FROM SKLAD_Karty WHERE ID=" & IDKarta)))
            Assert.Equal(10.0, CDbl(Scalar("SELECT sum(Mnozstvi_Prijem) FROM DOKLADY_Polozky WHERE ID_SkladKarta=" & IDKarta & " AND PrijmutoNaSklad=1")), 2)
            Assert.False(Doklady.Prijate.Doklad.MaPolozkykNaskladneni(Doc, Polozky))
            ' Taking it into stock again finds nothing to take and makes no second receipt.
            Assert.True(Doklady.Prijate.Doklad.NaskladnitDoklad(Doc, Polozky))
            Assert.Equal(1, CInt(Scalar("SELECT count(*) FROM DOKLADY_Prijemky WHERE ID_Doklad=" & Doc)))
            r.Dispose()
            Assert.Empty(r.Messages)
        End Sub

        ''' <summary>The partner picker of the program: it returns the partner it is given.</summary>
        Public Class PartnerPicker
            Public ID As Integer
            Public Function List() As Integer
                Return ID
            End Function
        End Class

        <Fact>
        Public Sub ReceivedDocumentForACustomerTotalsVatAtTheRateOfItsGroup()
            Connect()
            Dim r As New Robot()
            Dim IDSkupina As Integer = NewGroup("W")
            Dim Mena As Integer = Setting.SettingForMenaKurz.HlavniObchodniMena
            Dim IDDodavatel As Integer = NewPartner()
            Dim Doc As Integer = Doklady.Prijate.Doklad.Create(Core.Doklady.Enums.Druhy.Faktura, IDDodavatel, CurrentConnection.mdCurrent.IDStredisko, "DW-" & IDDodavatel, Today, Today.AddDays(14), Today, Today, False, False, False, Today.Year, Today.Month, Mena, 1, 1)
            Dim Polozky = Doklady.Prijate.Enums.TypZobrazeniPolozek.PolozkyDokladu
            Assert.True(Doklady.Prijate.Doklad.CreateItem(Doc, Polozky, False, 1, 2, CStr(IDSkupina), "W2", "Dodávka", "", 100, 200, 0, 0, 0) > 0)
            Dim Obrazovky As Object = Partneri.IxlezaInterfaceClass_Partner.iInterfaceClass
            Partneri.Partner.SetNew(New PartnerPicker With {.ID = NewPartner()})
            Try
                Using f As New frmCopyDokladOptions2(Doc, False, True, Polozky)
                    ' 2 x 100.00 with a 10 % markup is 220.00, with the group's 21 % VAT 266.20
                    f.optCenaPrirazkou.Checked = True
                    f.nmProcenta.Value = 10D
                    Assert.Equal(220.0, Database.cSysnum(f.lblCelkemBezDPH.Text), 2)
                    Assert.Equal(266.2, Database.cSysnum(f.lblCelkemsDPH.Text), 2)
                End Using
            Finally
                Partneri.Partner.SetNew(Obrazovky)
            End Try
            r.Dispose()
            Assert.Empty(r.Messages)
        End Sub

        <Fact>
        Public Sub ReceiptCheckListsALineWithoutProductAndPriceAndKeepsOKOff()
            Connect()
            Dim IDDodavatel As Integer = NewPartner()
            Dim Mena As Integer = Setting.SettingForMenaKurz.HlavniObchodniMena
            Dim Doc As Integer = Doklady.Prijate.Doklad.Create(Core.Doklady.Enums.Druhy.Faktura, IDDodavatel, CurrentConnection.mdCurrent.IDStredisko, "DF-" & IDDodavatel, Today, Today.AddDays(14), Today, Today, False, False, False, Today.Year, Today.Month, Mena, 1, 1)
            Dim Polozky = Doklady.Prijate.Enums.TypZobrazeniPolozek.PolozkyDokladu
            Dim Radek As Integer = Doklady.Prijate.Doklad.CreateItem(Doc, Polozky, False, 1, 3, CStr(NewGroup("V")), "K3", "Dodávka", "", 10, 30, 0, 0, 0)
            ' A line to be stocked that has no product yet and no price.
            Execute("UPDATE DOKLADY_Polozky SET ID_Produkt=NULL, Cena_MJ_PoSleve=0, PrijmoutNaSklad=1 WHERE ID=" & Radek)
            Using v As New ValidacePrijmu(Doc, Polozky)
                ' Both problems of the line are listed, and OK stays off.
                Assert.True(v.LstInfo.Items.Count >= 2)
                Assert.False(v.BtnOK.Enabled)
            End Using
        End Sub

        <Fact>
        Public Sub CustomerAndSupplierOrdersAreFinishedWithTheirLines()
            Connect()
            Dim r As New Robot()
            Dim IDPartner As Integer = NewPartner()
            Dim IDSkupina1 As Integer = NewGroup("O")
            Dim IDSkupina2 As Integer = NewGroup("O")
            ' A customer order with two lines.
            Dim Zakaznicka As Integer = NETCore.Objednavky.Odberatele.Objednavka.Create(IDPartner)
            Assert.True(Zakaznicka > 0)
            Assert.True(NETCore.Objednavky.Odberatele.Objednavka.CreateItem(Zakaznicka, Produkty.Produkt.GetID(IDSkupina1, -1, True), 3, 3, 100, 90, 10) > 0)
            Assert.True(NETCore.Objednavky.Odberatele.Objednavka.CreateItem(Zakaznicka, Produkty.Produkt.GetID(IDSkupina2, -1, True), 1, 1, 40, 40, 0) > 0)
            Assert.Equal(310.0, CDbl(Scalar("SELECT sum(Cena_Celkem_PoSleve) FROM OBJEDNAVKY_Polozky WHERE ID_Objednavka=" & Zakaznicka)), 2)
            Assert.Equal(1, CInt(Scalar("SELECT ID_Typ FROM OBJEDNAVKY WHERE ID=" & Zakaznicka)))
            ' A supplier order for the same goods, finished: it keeps its lines and gets its number.
            Dim Dodavatelska As Integer = NETCore.Objednavky.Dodavatele.Objednavka.Create(IDPartner, 1, 1, 1, 1.0, "TEST")
            Assert.True(NETCore.Objednavky.Dodavatele.Objednavka.CreateItem(IDPartner, Dodavatelska, IDSkupina1, -1, 3) > 0)
            Assert.True(NETCore.Objednavky.Dodavatele.Objednavka.CreateItem(IDPartner, Dodavatelska, IDSkupina2, -1, 1) > 0)
            Assert.True(NETCore.Objednavky.Dodavatele.Objednavka.FinishOrder(Dodavatelska, False))
            Assert.Equal(2, CInt(Scalar("SELECT count(*) FROM OBJEDNAVKY_Polozky WHERE ID_Objednavka=" & Dodavatelska)))
            Assert.Equal(2, CInt(Scalar("SELECT ID_Typ FROM OBJEDNAVKY WHERE ID=" & Dodavatelska)))
            Assert.NotEqual("", CStr(Scalar("SELECT isnull(Cislo_Objednavky,'') FROM OBJEDNAVKY WHERE ID=" & Dodavatelska)).Trim)
            ' The mistake the code checks for: finishing an order without lines drops it.
            Dim Prazdna As Integer = NETCore.Objednavky.Dodavatele.Objednavka.Create(IDPartner, 1, 1, 1, 1.0, "TEST")
            Assert.False(NETCore.Objednavky.Dodavatele.Objednavka.FinishOrder(Prazdna, False))
            Assert.Equal(0, CInt(Scalar("SELECT count(*) FROM OBJEDNAVKY WHERE ID=" & Prazdna)))
            r.Dispose()
            Assert.Empty(r.Messages)
        End Sub

        <Fact>
        Public Sub NumberForAPastDateComesFromTheSeriesValidThen()
            Connect()
            ' the centre's only series of this kind ran through 2021 and has ended
            Dim Druh = CoreOld.enums_DokladyDruhy.VyuctVymahaniPohledevek
            Execute("DELETE FROM GLOBAL_CiselneRady WHERE ID_Typ=" & CInt(Druh))
            Execute("UPDATE GLOBAL_CiselneRady SET ID_Typ=" & CInt(Druh) & ", ID_Stredisko=" & CurrentConnection.mdCurrent.IDStredisko & ", Nazev='Rada 2021', Prefix='VP', Sufix='', NCount=4, ID_Aktual=7, Datum_Od='2021-01-01', Datum_Do='2021-12-31' WHERE ID=" & Database.NewID("GLOBAL_CiselneRady"))
            Dim r As New Robot()
            Dim Cislo As String = CoreOld.CislenaRada_Konecna(Druh, New Date(2021, 6, 15))
            r.Dispose()
            Assert.Empty(r.Messages)
            Assert.Equal("VP0007", Cislo)
        End Sub

        <Fact>
        Public Sub NumberForAPastDateFallsBackToTheGeneralSeriesValidThen()
            Connect()
            ' the user works in cost centre 7, which has no series of this kind; the general one (centre -1)
            ' ran through 2021 and has ended
            Dim Druh = CoreOld.enums_DokladyDruhy.VyuctVymahaniPohledevek
            Execute("DELETE FROM GLOBAL_CiselneRady WHERE ID_Typ=" & CInt(Druh))
            Execute("UPDATE GLOBAL_CiselneRady SET ID_Typ=" & CInt(Druh) & ", ID_Stredisko=-1, Nazev='Obecna 2021', Prefix='VG', Sufix='', NCount=4, ID_Aktual=3, Datum_Od='2021-01-01', Datum_Do='2021-12-31' WHERE ID=" & Database.NewID("GLOBAL_CiselneRady"))
            Dim Stredisko As Integer = CurrentConnection.mdCurrent.iIDStredisko
            CurrentConnection.mdCurrent.iIDStredisko = 7
            Dim r As New Robot()
            Dim Cislo As String
            Try
                Cislo = CoreOld.CislenaRada_Konecna(Druh, New Date(2021, 6, 15))
            Finally
                r.Dispose()
                CurrentConnection.mdCurrent.iIDStredisko = Stredisko
            End Try
            Assert.Empty(r.Messages)
            Assert.Equal("VG0003", Cislo)
        End Sub

        <Fact>
        Public Sub MergingContactsIsUndoneWhenALaterStatementFails()
            Connect()
            Dim Spravny As Integer = NewPartner()
            Dim Spatny As Integer = NewPartner()
            Dim Doc As Integer = Database.NewID("DOKLADY")
            Execute("UPDATE DOKLADY SET ID_Kontakt=" & Spatny & " WHERE ID=" & Doc)
            ' The merge repoints DOKLADY first; its ninth statement updates BANKA_Prikazy_Polozky, a table the
            ' test database lacks, so that statement fails.
            Assert.Equal(0, CInt(Scalar("SELECT count(*) FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME='BANKA_Prikazy_Polozky'")))
            Using r As New Robot()
                MdCore.df.KONTAKTY_SjednotitKontakty(Spravny, Spatny)
                Assert.True(r.Messages.Count = 1 AndAlso r.Messages(0).Contains("KONTAKTY_SjednotitKontakty"), String.Join(" | ", r.Messages))
            End Using
            ' Nothing of the merge stays: the document still points at the duplicate, which is kept.
            Assert.Equal(Spatny, CInt(Scalar("SELECT ID_Kontakt FROM DOKLADY WHERE ID=" & Doc)))
            Assert.Equal(1, CInt(Scalar("SELECT count(*) FROM SYSTEM_Kontakty WHERE ID=" & Spatny)))
        End Sub

        <Fact>
        Public Sub LockingALevelAsksThePasswordAndUnlockClearsIt()
            Connect()
            Dim r As New Robot()
            Dim i1, i2 As Integer
            Dim Doc As Integer = InvoiceWithTwoItems(NewPartner(), i1, i2)
            Execute("UPDATE UZIVATELE_Ucty SET Heslo_2='podpis' WHERE ID=" & CurrentConnection.mdCurrent.User.IDAccount)
            Dim ctl As New Core.ctlLevelLock
            ctl.Init(Doc)
            ' A wrong password is refused with a message; the right one then signs level 2 and the level below.
            Dim Heslo = Function(Text As String) Function(f As Form)
                                                     Dim p = TryCast(f, FrmHesloPotvrzeni)
                                                     If p Is Nothing Then Return False
                                                     p.TxtHeslo.Text = Text
                                                     Robot.Later(p, AddressOf p.BtnOK.PerformClick)
                                                     Return True
                                                 End Function
            r.Expect(Heslo("spatne"), Heslo("podpis"))
            ctl.Podpis2.ButtonsRight("Lock").PerformClick()
            r.AssertDone()
            Assert.Equal(1, r.Messages.Count)
            Assert.True(Doklady.LevelLock.LockState(Doc, Doklady.LevelLock.LevelLockLevels.LEVEL1))
            Assert.True(Doklady.LevelLock.LockState(Doc, Doklady.LevelLock.LevelLockLevels.LEVEL2))
            Assert.False(Doklady.LevelLock.LockState(Doc, Doklady.LevelLock.LevelLockLevels.LEVEL3))
            Assert.Equal(CurrentConnection.mdCurrent.User.ID, CInt(Scalar("SELECT Podpis_LEVEL2_IDUzivatel FROM DOKLADY WHERE ID=" & Doc)))
            ' Unlocking level 2 asks again and leaves level 1 signed.
            r.Expect(Heslo("podpis"))
            ctl.Podpis2.ButtonsRight("Unlock").PerformClick()
            r.AssertDone()
            r.Dispose()
            Assert.Equal(1, r.Messages.Count)
            Assert.False(Doklady.LevelLock.LockState(Doc, Doklady.LevelLock.LevelLockLevels.LEVEL2))
            Assert.True(Doklady.LevelLock.LockState(Doc, Doklady.LevelLock.LevelLockLevels.LEVEL1))
            ctl.Dispose()
        End Sub

        <Fact>
        Public Sub UnlockingALevelTellsItsHandlerThatLevel()
            Connect()
            Dim i1, i2 As Integer
            Dim Doc As Integer = InvoiceWithTwoItems(NewPartner(), i1, i2)
            Execute("UPDATE DOKLADY SET Podpis_LEVEL1=1, Podpis_LEVEL1_IDUzivatel=1, Podpis_LEVEL1_Datum=GetDate(), Podpis_LEVEL2=1, Podpis_LEVEL2_IDUzivatel=1, Podpis_LEVEL2_Datum=GetDate() WHERE ID=" & Doc)
            Dim ctl As New Core.ctlLevelLock
            ctl.Init(Doc)
            ' The handler is asked about level 2 and refuses, so nothing is unlocked.
            Dim Uroven As Doklady.LevelLock.LevelLockLevels = Nothing
            AddHandler ctl.OnUnlock, Sub(Level As Doklady.LevelLock.LevelLockLevels, ByRef Cancel As Boolean)
                                         Uroven = Level
                                         Cancel = True
                                     End Sub
            ctl.Podpis2.ButtonsRight("Unlock").PerformClick()
            Assert.Equal(Doklady.LevelLock.LevelLockLevels.LEVEL2, Uroven)
            Assert.True(Doklady.LevelLock.LockState(Doc, Doklady.LevelLock.LevelLockLevels.LEVEL2))
            ctl.Dispose()
        End Sub

        <Fact>
        Public Sub ApprovalPanelLoadedBeforeItsFormIsShownSaysTheDocumentIsNotClosed()
            Connect()
            Dim i1, i2 As Integer
            Dim Doc As Integer = InvoiceWithTwoItems(NewPartner(), i1, i2)
            ' As in a form's Load: the panel sits on a form not shown yet, and no level is closed.
            Using f As New Form
                Dim ctl As New Core.ctlLevelLock2
                f.Controls.Add(ctl)
                ctl.Init(Doc)
                Assert.Equal("Doklad není uzavřen.", ctl.lblInfo.Text)
            End Using
        End Sub

        <Fact>
        Public Sub AutomaticInvoicingShowsItsSettingsAndHandsThemBack()
            Connect()
            Dim r As New Robot()
            ' Its settings panel opens (right 300) in a window without saving buttons: the panel has no fields.
            Dim Panel As Control = Nothing
            r.Expect(Function(f As Form)
                         Dim p = TryCast(f, Setting.UIEditor.frmNastaveniPanel)
                         If p Is Nothing Then Return False
                         Panel = p.pnCurrentSetting.Controls(0)
                         If p.gbSaving.Visible Then Panel = Nothing
                         Robot.Later(p, AddressOf p.Close)
                         Return True
                     End Function)
            Setting.UI.ShowSetting(Setting.Enums.SectionList.DF_AutomatickaFakturace, True)
            r.AssertDone()
            Assert.IsType(Of Setting.ActiveXControls.sctlSetAutoFakturace)(Panel)
            ' The options window shows the settings handed in; closed, it hands them back unchanged.
            Dim s As New NETCore.Doklady.Vydane.Fakturace.AFSetting With {.DruhDokladu = Core.Doklady.Enums.Druhy.Paragon, .ZpusobVystaveniDokladu = NETCore.Doklady.Vydane.Fakturace.TypAutomatickeFakturace.JednotlivyDoklad, .PouzitVlastniTiskarnu = True, .TisknoutAlonze = False}
            Dim Shown As String = ""
            r.Expect(Function(f As Form)
                         Dim v = TryCast(f, frmFakturace_Automaticka_Volby)
                         If v Is Nothing Then Return False
                         Shown = v.CboDruhDokladu.SelectedIndex & "," & v.optSamostatneDoklady.Checked & "," & v.optHromadnyDoklad.Checked & "," & v.chkZvolitTiskarnu.Checked & "," & v.ChkAlonze.Checked
                         Robot.Later(v, AddressOf v.Close)
                         Return True
                     End Function)
            Dim Vysledek = NETCore.Doklady.Vydane.Fakturace.AutomatickaFakturace.ShowAFDialog(s)
            r.AssertDone()
            r.Dispose()
            Assert.Equal("1,True,False,True,False", Shown)
            Assert.Equal(s, Vysledek)
            Assert.Empty(r.Messages)
        End Sub

        <Fact>
        Public Sub AutomaticItemsTesterBooksTheCardPrice()
            Connect()
            Dim IDPartner As Integer = NewPartner()
            Dim IDProdukt As Integer = Produkty.Produkt.GetID(NewGroup("A"), -1, True)
            Execute("INSERT INTO SKLAD_Produkty_Ceny (ID, ID_Produkt, ID_Hladina, Cena_Prodejni, Rabat_Procenta, ID_Area) VALUES (" &
                    StockTests.NextID("SKLAD_Produkty_Ceny") & ", " & IDProdukt & ", 0, 250, 0, -1)")
            ' the rule: for this partner, book the product at its card price, any carrier, country and amount
            Dim IDRule As Integer = StockTests.NextID("AUTOMAT")
            Execute("INSERT INTO AUTOMAT (ID, ID_Kontakt, ID_Produkt, Pod_ID_Doprava, Pod_ID_Stat, Pod_CastkaOd, Pod_CastkaDo, ID_Akce, RS_PevnaCena, RS_Sleva) VALUES (" &
                    IDRule & ", " & IDPartner & ", " & IDProdukt & ", -1, -1, 0, 1000, " & CInt(CoreOld.enums_AutomatickaPolozkaAkce.Zauctovat_CenazKarty) & ", 0, 0)")
            Dim Doc As Integer = Doklady.Vydane.Doklad.Create(Core.Doklady.Enums.Druhy.Faktura, IDPartner, IDPartner, False, "")
            Try
                ' the tester of the automatic items, with the partner typed in
                Using f As New Setting.ActiveXControls.EditForms.Tester
                    f.TextBox1.Text = CStr(IDPartner)
                    f.AUTOMAT_AddAutomatickePolozky(Doc, -1, -1, 100)
                    ' an amount with decimals ("999,5" in the Czech culture) books its line as well
                    f.AUTOMAT_AddAutomatickePolozky(Doc, -1, -1, 999.5)
                End Using
                Assert.Equal(250, CDbl(Scalar("SELECT Cena_MJ FROM DOKLADY_Polozky WHERE ID_Doklad=" & Doc & " AND ID_Produkt=" & IDProdukt)), 2)
                Assert.Equal(2, CInt(Scalar("SELECT count(*) FROM DOKLADY_Polozky WHERE ID_Doklad=" & Doc & " AND ID_Produkt=" & IDProdukt)))
            Finally
                Execute("DELETE FROM AUTOMAT WHERE ID=" & IDRule)
            End Try
        End Sub

        <Fact>
        Public Sub CustomerOfferKeepsItsTwoLinesAndAddresses()
            Connect()
            Dim r As New Robot()
            Dim IDOdberatel As Integer = NewPartner()
            Dim IDPrijemce As Integer = NewPartner()
            Dim IDProdukt As Integer = Produkty.Produkt.GetID(NewGroup("N"), -1, True)
            Dim U As Integer = CurrentConnection.mdCurrent.User.ID
            Dim Mena As Integer = Setting.SettingForMenaKurz.HlavniObchodniMena
            ' The own company's account in the main currency, printed as its number.
            Dim IDUcet As Integer = Database.NewID("GLOBAL_BankovniUcty")
            Execute("UPDATE GLOBAL_BankovniUcty SET ID_Provozovna=" & CurrentConnection.mdCurrent.IDProvozovna & ", ID_Stredisko=" & CurrentConnection.mdCurrent.IDStredisko & ", ID_Mena=" & Mena & ", Banka_Text='Banka', CisloUctu_Predcisli='19', CisloUctu_Text='123456', CisloUctu_KodBanky='0100', VolbaTisku=1, Je_Hlavni=1, Je_Platny=1 WHERE ID=" & IDUcet)
            Dim Nabidka As Integer = NETCore.Nabidky.Odberatele.Nabidka.Create(IDOdberatel, IDPrijemce, U, U, CurrentConnection.mdCurrent.IDStredisko, Today)
            Execute("DELETE FROM GLOBAL_BankovniUcty WHERE ID=" & IDUcet)
            Assert.True(Nabidka > 0)
            Dim i1 = NETCore.Nabidky.Odberatele.Nabidka.CreateItem(Core.Doklady.Enums.TypPolozky.Zbozi, Nabidka, IDProdukt, "Zboží", 100, 300, 10, 30, 90, 270, 3, Mena, 1, "")
            Dim i2 = NETCore.Nabidky.Odberatele.Nabidka.CreateItem(Core.Doklady.Enums.TypPolozky.Sluzba, Nabidka, -1, "Doprava O'Brien", 50, 50, 0, 0, 50, 50, 1, Mena, 1, "")
            Assert.True(i1 > 0 AndAlso i2 > 0 AndAlso i1 <> i2)
            ' The header: its number from the offers' series, the customer, recipient and own company's addresses.
            Assert.StartsWith("NA", CStr(Scalar("SELECT Cislo FROM NABIDKY WHERE ID=" & Nabidka)))
            Assert.Equal(IDOdberatel, CInt(Scalar("SELECT ID_Odberatel FROM NABIDKY WHERE ID=" & Nabidka)))
            Assert.Equal("Test " & IDOdberatel, CStr(Scalar("SELECT Adresa_ODB_Nazev FROM NABIDKY WHERE ID=" & Nabidka)))
            Assert.Equal(CStr(10000000 + IDPrijemce), CStr(Scalar("SELECT Adresa_PRJ_ICO FROM NABIDKY WHERE ID=" & Nabidka)))
            Assert.Equal(Setting.SettingForProvozovnyStrediskaSklady.AdresaSidla.Nazev, CStr(Scalar("SELECT Adresa_DOD_Nazev FROM NABIDKY WHERE ID=" & Nabidka)))
            Assert.Equal("19 123456/0100", CStr(Scalar("SELECT DOD_Banka_Ucet FROM NABIDKY WHERE ID=" & Nabidka)))
            Assert.Equal(Mena, CInt(Scalar("SELECT ID_Mena FROM NABIDKY WHERE ID=" & Nabidka)))
            ' The lines read back as written: 3 x 100 less 10 % and 1 x 50.
            Assert.Equal(320.0, CDbl(Scalar("SELECT sum(Cena_Celkem_PoSleve) FROM NABIDKY_Polozky WHERE ID_Nabidka=" & Nabidka)), 2)
            Assert.Equal("Doprava O'Brien", CStr(Scalar("SELECT Popis FROM NABIDKY_Polozky WHERE ID=" & i2)))
            Assert.False(NETCore.Nabidky.Odberatele.Nabidka.Tisknuto(Nabidka))
            NETCore.Nabidky.Odberatele.Nabidka.Tisknuto(Nabidka) = True
            Assert.True(NETCore.Nabidky.Odberatele.Nabidka.Tisknuto(Nabidka))
            ' A line, then the draft offer with its lines, are deleted.
            Assert.True(NETCore.Nabidky.Odberatele.Nabidka.DeleteItemConcept(i2))
            Assert.Equal(1, CInt(Scalar("SELECT count(*) FROM NABIDKY_Polozky WHERE ID_Nabidka=" & Nabidka)))
            Assert.True(NETCore.Nabidky.Odberatele.Nabidka.DeleteConcept(Nabidka))
            Assert.Equal(0, CInt(Scalar("SELECT count(*) FROM NABIDKY WHERE ID=" & Nabidka)))
            Assert.Equal(0, CInt(Scalar("SELECT count(*) FROM NABIDKY_Polozky WHERE ID_Nabidka=" & Nabidka)))
            r.Dispose()
            Assert.Empty(r.Messages)
        End Sub

        <Fact>
        Public Sub DocumentMarkedOutsideTheSystemCanBeUnmarked()
            Connect()
            Dim Doc As Integer = Database.NewID("DOKLADY")
            NETCore.Doklady.UniversalController.JePohledavkaZavazekMimoIS(Doc) = True
            Assert.True(NETCore.Doklady.UniversalController.JePohledavkaZavazekMimoIS(Doc))
            ' Unmarking writes -1, as a received document not outside the system has.
            NETCore.Doklady.UniversalController.JePohledavkaZavazekMimoIS(Doc) = False
            Assert.False(NETCore.Doklady.UniversalController.JePohledavkaZavazekMimoIS(Doc))
            Assert.Equal(-1, CInt(Scalar("SELECT ID_Zarazeni FROM DOKLADY WHERE ID=" & Doc)))
        End Sub

        <Fact>
        Public Sub BarcodeSoundWrittenIsReadBack()
            Connect()
            ' The table is not in the schema: made here, with the sound's row (keyed by the property's name).
            If CInt(Scalar("SELECT count(*) FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME='GLOBAL_Setting_Binarydata'")) = 0 Then
                Execute("CREATE TABLE GLOBAL_Setting_Binarydata (ID int IDENTITY(1,1) NOT NULL PRIMARY KEY, PropertyName nvarchar(255) NULL, Data varbinary(max) NULL)")
            End If
            Execute("DELETE FROM GLOBAL_Setting_Binarydata WHERE PropertyName='BarcodeAcceptedSound'")
            AccountingTests.Execute("INSERT INTO GLOBAL_Setting_Binarydata (PropertyName, Data) VALUES ('BarcodeAcceptedSound', @p0)", New Byte() {})
            Dim Sound As Byte() = {82, 73, 70, 70, 4, 0, 255}
            Core.Doklady.Setting.DefaultInstance.BarcodeAcceptedSound = New System.IO.MemoryStream(Sound)
            Dim Read = Core.Doklady.Setting.DefaultInstance.BarcodeAcceptedSound
            Assert.NotNull(Read)
            Assert.Equal(Sound, DirectCast(Read, System.IO.MemoryStream).ToArray())
        End Sub

    End Class

    ''' <summary>
    ''' Answers the modal windows Core opens while the test's thread waits in ShowDialog or MsgBox:
    ''' each step is tried on the visible modal window until one takes it; a message box no step takes
    ''' is read (Messages) and confirmed. A window left unanswered for 20 s is cancelled.
    ''' </summary>
    Public Class Robot
        Implements IDisposable

        Private ReadOnly Steps As New Queue(Of Func(Of Form, Boolean))
        Private WithEvents Timer As New System.Windows.Forms.Timer With {.Interval = 150}
        Private Waited As Integer = 0
        Public ReadOnly Messages As New List(Of String)
        ''' <summary>The newest robot; one an earlier test left running answers nothing more.</summary>
        Private Shared Active As Robot

        Public Sub New(ParamArray Steps() As Func(Of Form, Boolean))
            Active = Me
            Expect(Steps)
            Timer.Start()
        End Sub

        ''' <summary>The windows to answer next, in the order they come up.</summary>
        Public Sub Expect(ParamArray Steps() As Func(Of Form, Boolean))
            For Each s In Steps
                Me.Steps.Enqueue(s)
            Next
        End Sub

        Private Sub Timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer.Tick
            If Active IsNot Me Then Return
            ' Only the window on top (the last one opened) takes input.
            For Each f As Form In Application.OpenForms.Cast(Of Form).Reverse().ToList()
                If Not f.Visible OrElse Not f.Modal Then Continue For
                If Steps.Count > 0 AndAlso Steps.Peek()(f) Then
                    Steps.Dequeue()
                    Waited = 0
                    Return
                End If
                If f.GetType.Name.Contains("MessageBox") Then
                    ' The code that asked is on this thread's stack, below the message box's loop.
                    Dim Caller = Environment.StackTrace.Split(CChar(vbLf)).Select(Function(l) l.Trim).FirstOrDefault(Function(l) l.Contains(" Core.") AndAlso Not l.Contains("Interaction.MsgBox"))
                    Messages.Add(Text(f) & " (" & Caller & ")")
                    Dim b = f.Controls.OfType(Of Button).FirstOrDefault()
                    If b IsNot Nothing Then Later(f, AddressOf b.PerformClick) Else Later(f, AddressOf f.Close)
                    Waited = 0
                    Return
                End If
                Waited += 1
                If Waited > 130 Then
                    Messages.Add("unanswered: " & f.GetType.Name)
                    f.DialogResult = DialogResult.Cancel
                    Waited = 0
                End If
                ' a window left open by an earlier test may stand above: look at the others too
            Next
        End Sub

        ''' <summary>
        ''' Runs a click after the timer's tick has returned: a window the click opens (a message box
        ''' from the closing check) gets its own ticks.
        ''' </summary>
        Public Shared Sub Later(ByVal f As Form, ByVal Action As MethodInvoker)
            f.BeginInvoke(Action)
        End Sub

        ''' <summary>The text of a message box: Mono keeps it in a private field.</summary>
        Private Shared Function Text(ByVal f As Form) As String
            For Each fi In f.GetType().GetFields(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
                If fi.FieldType Is GetType(String) AndAlso fi.Name.ToLower().Contains("text") Then
                    Dim v = CStr(fi.GetValue(f))
                    If Not String.IsNullOrEmpty(v) AndAlso v <> f.Text Then Return v
                End If
            Next
            Return f.Text
        End Function

        ''' <summary>Every step was taken and no message box came up unasked.</summary>
        Public Sub AssertDone()
            Assert.True(Steps.Count = 0, "window not shown; messages: " & String.Join(" | ", Messages))
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Timer.Stop()
            Timer.Dispose()
        End Sub

    End Class

End Namespace
