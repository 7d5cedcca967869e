' Tests of 003 Core's accounting area: payments (Uhrady/Uhrada.vb), the rates of the VAT breakdown (Ucto/DPH/UI.vb)
' and payslip proposals (Mzdy/Vyplata.vb). The connection and SQL helpers are in AccountingTests.vb.
Imports Xunit
Imports Core
Imports Core.NETCore

Namespace Tests

    Partial Public Class AccountingTests

        ''' <summary>An issued invoice in the main currency for 1 210.00, due in 14 days.</summary>
        Private Shared Function NewInvoice() As Integer
            Dim ID As Integer = Core.NETCore.Database.NewID("DOKLADY")
            Execute("UPDATE DOKLADY SET ID_TypDokladu=2, ID_DruhDokladu=1, Cislo_Dokladu=@p0, Castka=1210, Castka_Cizi=1210, Datum=@p1, Datum_Splatnost=@p2 WHERE ID=@p3",
                    "FV-" & ID, Today, Today.AddDays(14), ID)
            Return ID
        End Function

        <Fact>
        Public Sub PaymentIsWrittenAgainstTheInvoiceAndFoundAgain()
            Connect()
            Dim Doc As Integer = NewInvoice()
            Dim Mena As Integer = Setting.SettingForMenaKurz.HlavniObchodniMena
            Core.Uhrady.Uhrada.UHRADY_Add(Doc, 501, Core.Uhrady.ZpusobyUhrady.PrijmovyDoklad, 1, Mena, 500.0, New Date(2026, 3, 2))
            ' The payment must be stored as exactly one DOKLADY_Uhrady row for the document, with
            ' the amount and payment type passed to UHRADY_Add.
            Assert.Equal(1, CInt(Scalar("SELECT count(*) FROM DOKLADY_Uhrady WHERE ID_Doklad=@p0", Doc)))
            Assert.Equal(500.0, CDbl(Scalar("SELECT Castka FROM DOKLADY_Uhrady WHERE ID_Doklad=@p0", Doc)), 2)
            Assert.Equal(CInt(Core.Uhrady.ZpusobyUhrady.PrijmovyDoklad), CInt(Scalar("SELECT ID_Uhrada_Typ FROM DOKLADY_Uhrady WHERE ID_Doklad=@p0", Doc)))
            ' Only the date part of DatumPosledniUhrady is compared, so any time of day it carries
            ' doesn't matter.
            Assert.Equal(New Date(2026, 3, 2), Core.Uhrady.Uhrada.DatumPosledniUhrady(Doc).Date)
        End Sub

        <Fact>
        Public Sub TheSamePaymentRecordedTwiceStaysOneRow()
            Connect()
            Dim Doc As Integer = NewInvoice()
            Dim Mena As Integer = Setting.SettingForMenaKurz.HlavniObchodniMena
            Core.Uhrady.Uhrada.UHRADY_Add(Doc, 777, Core.Uhrady.ZpusobyUhrady.BankovniPrevod, 1, Mena, 300.0, Today)
            ' This is the same call again, with the same document, payment ID 777, type, amount
            ' and day. The count below requires UHRADY_Add not to add a second row for it.
            Core.Uhrady.Uhrada.UHRADY_Add(Doc, 777, Core.Uhrady.ZpusobyUhrady.BankovniPrevod, 1, Mena, 300.0, Today)
            Assert.Equal(1, CInt(Scalar("SELECT count(*) FROM DOKLADY_Uhrady WHERE ID_Doklad=@p0 AND ID_Uhrada=777", Doc)))
        End Sub

        <Fact>
        Public Sub NewPaymentGivesItsIDAndAChangedAmountIsConvertedAtItsRate()
            Connect()
            Dim Doc As Integer = NewInvoice()
            Dim Mena As Integer = Setting.SettingForMenaKurz.HlavniObchodniMena
            ' 10 in the payment's currency at rate 25 is 250 in the main one.
            Dim ID As Integer = Core.Uhrady.Uhrada.UHRADY_Add(Doc, 502, Core.Uhrady.ZpusobyUhrady.BankovniPrevod, 1, Mena, 10.0, Today, "", False, 25.0)
            ' The value UHRADY_Add returns must be the ID of the DOKLADY_Uhrady row, found here by
            ' document and payment ID 502.
            Assert.Equal(CInt(Scalar("SELECT ID FROM DOKLADY_Uhrady WHERE ID_Doklad=@p0 AND ID_Uhrada=502", Doc)), ID)
            ' 200 in the main currency at the stored rate 25 is 8 in the payment's currency.
            Core.Uhrady.Uhrada.UHRADA_Update(ID, 200.0)
            ' UHRADA_Update stores the new main-currency amount as given. It derives Castka_Cizi
            ' from the rate stored when the payment was added, not from any current rate.
            Assert.Equal(200.0, CDbl(Scalar("SELECT Castka FROM DOKLADY_Uhrady WHERE ID=@p0", ID)), 2)
            Assert.Equal(8.0, CDbl(Scalar("SELECT Castka_Cizi FROM DOKLADY_Uhrady WHERE ID=@p0", ID)), 2)
        End Sub

        <Fact>
        Public Sub VatRatesGiveTheBreakdownValuesAndAnUnknownRateIsRefused()
            Connect()
            ' The rates are read by their row IDs. GetDPHIDByValue must map 21 back to the same ID
            ' 16028, so lookups by ID and by value have to agree.
            Assert.Equal(21.0, Ucto.DPH.UI.GetDPHValue(16028), 2)
            Assert.Equal(12.0, Ucto.DPH.UI.GetDPHValue(162211), 2)
            Assert.Equal(16028, Ucto.DPH.UI.GetDPHIDByValue(21))
            ' Base 1 000 at 21 % and 500 at 12 % give 210 + 60 of tax.
            Dim Dan As Double = 1000 * Ucto.DPH.UI.GetDPHValue(16028) / 100 + 500 * Ucto.DPH.UI.GetDPHValue(162211) / 100
            Assert.Equal(270.0, Dan, 2)
            ' When no rate has the value 17, GetDPHIDByValue returns -1 instead of raising.
            Assert.Equal(-1, Ucto.DPH.UI.GetDPHIDByValue(17))
        End Sub

        <Fact>
        Public Sub PayslipForFifteenOfTwentyDaysHasTheKnownTotals()
            Connect()
            ' Employment 1: base 30 000 -> 22 500 for 15 of 20 days; "Příplatek" 2 000 prorated -> 1 500;
            ' "Prémie" 10 % of the base, not prorated -> 3 000. Gross 27 000.
            Dim Navrh = Mzdy.Vyplata.DefaultInstance.NavrhnoutVyplatu(-1, 1, 1, 3, 2026, 20, 15)
            Assert.Equal(30000.0, Navrh.ZakladniPlat, 2)
            ' ZakladniPlat still reports the unprorated base. Polozky holds only the group's two
            ' items, not the base pay.
            Assert.Equal(2, Navrh.Polozky.Count)
            ' Polozky is indexed from 1, so items 1 and 2 are the two seeded wage items in order.
            ' CastkaPomerna is Decimal, hence the D literals and the exact comparison.
            Assert.Equal(1500D, CType(Navrh.Polozky(1), Mzdy.Vyplata.PolozkaMzdy).CastkaPomerna)
            Assert.Equal(3000D, CType(Navrh.Polozky(2), Mzdy.Vyplata.PolozkaMzdy).CastkaPomerna)
            Assert.Equal(27000.0, Navrh.HrubyPlat, 2)
        End Sub

        <Fact>
        Public Sub PayslipWithNoWorkingDaysGivenKeepsTheFullAmounts()
            Connect()
            ' With 0 working days and 0 days worked nothing is prorated: 30 000 + 2 000 + 3 000 =
            ' 35 000. A zero day count therefore means the full amounts, not a division by zero.
            Dim Navrh = Mzdy.Vyplata.DefaultInstance.NavrhnoutVyplatu(-1, 1, 1, 3, 2026, 0, 0)
            Assert.Equal(35000.0, Navrh.HrubyPlat, 2)
        End Sub

    End Class

End Namespace
