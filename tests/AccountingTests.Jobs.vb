' Tests of 003 Core's accounting jobs, one a job, through Core's own screens and classes against the SQL
' Server stand-in (connection as in AccountingTests.vb): the chart of accounts edited in FrmUcet, default postings kept
' per cost centre (Ucto.Nastaveni.Predkontace), the receivables overview (CoreOld.POHLEDAVKY_InfoZakaznika), a
' daily rate edited in Add_Kurz, a second weekly valid rate for the same week refused by Add_KurzPlatny and an
' income-tax band confirmed in Add_Mzdy_Dan.
Imports Xunit
Imports Core
Imports Core.NETCore

Namespace Tests

    Partial Public Class AccountingTests

        ''' <summary>Presses the dialog's button as a click would (the handler is private to the form).</summary>
        Private Shared Sub Press(ByVal Frm As System.Windows.Forms.Form, ByVal Handler As String, ByVal Button As Object)
            Frm.GetType().GetMethod(Handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Frm, New Object() {Button, EventArgs.Empty})
        End Sub

        <Fact>
        Public Sub ChartOfAccountsTakesANewAccountAndACancelledOneLeavesNoRow()
            Connect()
            Dim ID As Integer = Core.NETCore.Database.NewID("UCTO_Predkontace")
            Dim frm As New FrmUcet(ID, True)
            frm.Show()
            frm.TxtUcet.Text = "518"
            frm.TxtUcet2.Text = "10"
            frm.TxtNazev.Text = "Ostatní služby"
            frm.OptVysledovkovy.Checked = True
            frm.OptTypNakladovy.Checked = True
            Press(frm, "BtnOK_Click", frm.BtnOK)
            ' The two halves are padded to three digits each: 518 and 10 give 518010.
            Assert.Equal("Ostatní služby", CStr(Scalar("SELECT Nazev FROM UCTO_Predkontace WHERE ID=@p0", ID)))
            Assert.Equal(518010, CInt(Scalar("SELECT Cislo FROM UCTO_Predkontace WHERE ID=@p0", ID)))
            Assert.Equal(2, CInt(Scalar("SELECT ID_TypUctu FROM UCTO_Predkontace WHERE ID=@p0", ID)))
            Assert.Equal(3, CInt(Scalar("SELECT ID_DruhUctu FROM UCTO_Predkontace WHERE ID=@p0", ID)))

            ' A new account closed with Storno takes back the row made for it.
            Dim ID2 As Integer = Core.NETCore.Database.NewID("UCTO_Predkontace")
            Dim frm2 As New FrmUcet(ID2, True)
            frm2.Show()
            frm2.TxtUcet.Text = "999"
            Press(frm2, "BtnStorno_Click", frm2.BtnStorno)
            Assert.Equal(0, CInt(Scalar("SELECT count(*) FROM UCTO_Predkontace WHERE ID=@p0", ID2)))
        End Sub

        <Fact>
        Public Sub ChartOfAccountsReloadKeepsOnlyTheSelectedRow()
            Connect()
            Using Host As New System.Windows.Forms.Form, p As New Ucto_Predkontace_Editor
                Host.Controls.Add(p)
                Host.Show()
                p.Nacist()
                Assert.True(p.Grd.Rows.Count >= 3)
                p.Grd.Selected.Rows.Clear()
                p.Grd.Rows(2).Selected = True
                ' A reload (a refresh or after an edit) selects that row again and no other, so a Delete takes only it.
                p.Nacist()
                Assert.Equal(1, p.Grd.Selected.Rows.Count)
                Assert.Equal(2, p.Grd.Selected.Rows(0).Index)
            End Using
        End Sub

        <Fact>
        Public Sub DefaultPostingsAreKeptPerCostCentre()
            Connect()
            Dim P = Ucto.Nastaveni.Predkontace.DefaultInstance
            Dim Centre As Integer = 4700 + CInt(Scalar("SELECT count(*) FROM UCTO_SET_Predkontace"))
            Dim Before As String = P.FakturyVydane(-1)
            ' A centre without settings gets its own row on first use, so writing it leaves the others alone.
            P.FakturyVydane(Centre) = "000-000-604000-000"
            P.FakturyVydaneStrana(Centre) = Ucto.Enums.StranaUctu.DL
            Assert.Equal("000-000-604000-000", P.FakturyVydane(Centre))
            Assert.Equal(Ucto.Enums.StranaUctu.DL, P.FakturyVydaneStrana(Centre))
            Assert.Equal(1, CInt(Scalar("SELECT count(*) FROM UCTO_SET_Predkontace WHERE ID_Stredisko=@p0 AND Active=1", Centre)))
            Assert.Equal(Before, P.FakturyVydane(-1))
            ' A side stored as something other than 1 (MD) or 2 (DL) reads as "none".
            Execute("UPDATE UCTO_SET_Predkontace SET UCT_VydaneFaktury_Strana=7 WHERE ID_Stredisko=@p0", Centre)
            Assert.Equal(Ucto.Enums.StranaUctu.neni_, P.FakturyVydaneStrana(Centre))
        End Sub

        <Fact>
        Public Sub CashAccountWrittenForANewCostCentreIsKept()
            Connect()
            Dim P = Ucto.Nastaveni.Predkontace.DefaultInstance
            Dim Centre As Integer = 5700 + CInt(Scalar("SELECT count(*) FROM UCTO_SET_Predkontace"))
            ' The first write for a centre without settings creates its row, like every other setter.
            P.Pokladna(Centre) = "000-000-211100-000"
            Assert.Equal("000-000-211100-000", P.Pokladna(Centre))
        End Sub

        <Fact>
        Public Sub ReceivablesOverviewCountsSettledAndOpenPackages()
            Connect()
            Dim Kontakt As Integer = 880000 + Core.NETCore.Database.NewID("DOKLADY")
            For Each Uhrazeno As Object In New Object() {0, DBNull.Value, 1}
                Dim ID As Integer = Core.NETCore.Database.NewID("DOKLADY")
                Execute("UPDATE DOKLADY SET ID_TypDokladu=6, ID_Kontakt=@p0, Je_Uhrazeno=@p1 WHERE ID=@p2", Kontakt, Uhrazeno, ID)
            Next
            ' An invoice (type 2) of the same customer is no receivable package.
            Dim Faktura As Integer = Core.NETCore.Database.NewID("DOKLADY")
            Execute("UPDATE DOKLADY SET ID_TypDokladu=2, ID_Kontakt=@p0, Je_Uhrazeno=0 WHERE ID=@p1", Kontakt, Faktura)
            Dim Info = MdCore.df.POHLEDAVKY_InfoZakaznika(Kontakt)
            ' A package without the flag (NULL) counts as open.
            Assert.Equal(2, Info.PocetBalikuNeVyresenych)
            Assert.Equal(1, Info.PocetBalikuVyresenych)
            Assert.Equal(3, Info.PocetBaliku)
            Dim Nobody = MdCore.df.POHLEDAVKY_InfoZakaznika(-Kontakt)
            Assert.Equal(0, Nobody.PocetBaliku)
        End Sub

        <Fact>
        Public Sub AnEditedDailyRateIsStoredAndStornoKeepsTheOldOne()
            Connect()
            EnsureCurrency(1902, "EUR")
            Dim Day As New Date(2026, 2, 18)
            Execute("DELETE FROM GLOBAL_KurzyMen WHERE ID_Mena=1902 AND Datum=@p0", Day)
            Dim ID As Integer = Core.NETCore.Database.NewID("GLOBAL_KurzyMen")
            Execute("UPDATE GLOBAL_KurzyMen SET ID_Mena=1902, Kurz=24.5, Kurz_Mnozstvi=1, Datum=@p0 WHERE ID=@p1", Day, ID)

            Dim frm As New Add_Kurz(ID, False)
            frm.Show()
            Assert.Equal(24.5, CDbl(frm.nm_Kurz_CNB.Value), 3)
            frm.nm_Kurz_CNB.Value = 25.125
            Press(frm, "BtnOK_Click", frm.BtnOK)
            Assert.Equal(25.125, CDbl(Scalar("SELECT Kurz FROM GLOBAL_KurzyMen WHERE ID=@p0", ID)), 3)
            Assert.Equal(Day, CDate(Scalar("SELECT Datum FROM GLOBAL_KurzyMen WHERE ID=@p0", ID)).Date)

            Dim frm2 As New Add_Kurz(ID, False)
            frm2.Show()
            frm2.nm_Kurz_CNB.Value = 99
            Press(frm2, "BtnStorno_Click", frm2.BtnStorno)
            Assert.Equal(25.125, CDbl(Scalar("SELECT Kurz FROM GLOBAL_KurzyMen WHERE ID=@p0", ID)), 3)
            Assert.Equal(1, CInt(Scalar("SELECT count(*) FROM GLOBAL_KurzyMen WHERE ID=@p0", ID)))
        End Sub

        <Fact>
        Public Sub ASecondWeeklyValidRateForTheSameWeekIsRefused()
            Connect()
            EnsureCurrency(1902, "EUR")
            Execute("DELETE FROM GLOBAL_KurzyMen_Platne WHERE ID_Mena=1902 AND ID_TypObdobi=@p0 AND R=2031 AND W=7", CInt(Periody.Enums.Perioda.Tyden))
            Dim Stavajici As Integer = Core.NETCore.Database.NewID("GLOBAL_KurzyMen_Platne")
            Execute("UPDATE GLOBAL_KurzyMen_Platne SET ID_Mena=1902, Kurz=25, Kurz_Obchodni=25, Kurz_Mnozstvi=1, ID_TypObdobi=@p0, R=2031, W=7 WHERE ID=@p1", CInt(Periody.Enums.Perioda.Tyden), Stavajici)
            ' A new weekly rate for the same currency, year and week, opened as Synaptic_Kurzy_Platne's Add does.
            Dim ID As Integer = Core.NETCore.Database.NewID("GLOBAL_KurzyMen_Platne")
            Dim frm As New Add_KurzPlatny(ID, True, Periody.Enums.Perioda.Tyden, -1, -1, -1, 2031, 7)
            frm.Show()
            frm.CboMena.Value = 1902
            frm.nm_Kurz_CNB.Value = 25.5
            frm.nm_Kurz_Obchodni.Value = 25.6
            Using r As New Robot()
                ' OK is refused with the "rate exists" message (LS:617) and the dialog stays open.
                Press(frm, "BtnOK_Click", frm.BtnOK)
                Assert.True(r.Messages.Count = 1 AndAlso r.Messages(0).Contains("Add_KurzPlatny.ValidateForm"), String.Join(" | ", r.Messages))
            End Using
            Assert.Equal(1, CInt(Scalar("SELECT count(*) FROM GLOBAL_KurzyMen_Platne WHERE ID_Mena=1902 AND ID_TypObdobi=@p0 AND R=2031 AND W=7", CInt(Periody.Enums.Perioda.Tyden))))
            ' Storno then takes back the row made for the new rate.
            Press(frm, "BtnStorno_Click", frm.BtnStorno)
            Assert.Equal(0, CInt(Scalar("SELECT count(*) FROM GLOBAL_KurzyMen_Platne WHERE ID=@p0", ID)))
        End Sub

        <Fact>
        Public Sub TaxBandConfirmedUnchangedKeepsItsFractionalAdvancePercentage()
            Connect()
            Dim ID As Integer = Core.NETCore.Database.NewID("GLOBAL_PERSONALISTIKA_MZDY_Nastaveni_Dane")
            Execute("UPDATE GLOBAL_PERSONALISTIKA_MZDY_Nastaveni_Dane SET MZDA_Od=0, MZDA_Do=10000, Zaloha=0, Zaloha_Procenta=15.5 WHERE ID=@p0", ID)
            ' An existing band (not add mode), opened and confirmed with OK as it is: 15,5 % is not rounded to 16.
            Dim frm As New Add_Mzdy_Dan(ID, -1, False)
            frm.Show()
            Press(frm, "BtnOK_Click", frm.BtnOK)
            Assert.Equal(15.5, CDbl(Scalar("SELECT Zaloha_Procenta FROM GLOBAL_PERSONALISTIKA_MZDY_Nastaveni_Dane WHERE ID=@p0", ID)), 3)
        End Sub

    End Class

End Namespace
