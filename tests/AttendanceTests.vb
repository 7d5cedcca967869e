' Tests of 003 Core's attendance part: a user's attendance settings dialog (set_Dochazka, opened by the user
' form's "Docházka" button) assigning a shift and a terminal action and saving the greeting; a clock time
' rounded by the rounding a terminal action has stored (DateTime.mdDateTime); a user's work time and break
' of one day (NETCore.Dochazka.Uzivatel); the month's printout rows with their minutes and holidays
' (NETCore.Dochazka.Print). The connection, SQL and dialog helpers are SettingsUsersTests' (this class is
' nested in it); tables from db/parts/10-settings-users.sql.
Imports System.Windows.Forms
Imports Xunit
Imports Core

Namespace Tests

    Partial Public Class SettingsUsersTests

        Public Class AttendanceTests

            ''' <summary>A shift of cost centre IDStredisko from 6:00 to 14:30; returns its ID.</summary>
            Private Shared Function NovaSmena(ByVal IDStredisko As Integer) As Integer
                ' The shift is a new row filled by ID. Its code and name include the ID, so shifts
                ' made by different tests differ. It runs from 6:00 to 14:30, which the rounding
                ' test relies on.
                Dim ID As Integer = NETCore.Database.NewID("DOCHAZKA_CIS_PracovniSmeny")
                Execute("UPDATE DOCHAZKA_CIS_PracovniSmeny SET Zkratka=@p0, Nazev=@p1, ID_Stredisko=@p2, PocatekH=6, PocatekM=0, KonecH=14, KonecM=30 WHERE ID=@p3",
                        "R" & ID, "Ranní " & ID, IDStredisko, ID)
                Return ID
            End Function

            ''' <summary>A terminal action rounding its times by Typ every Interval minutes; returns its ID.</summary>
            Private Shared Function NovaAkce(ByVal Typ As Dochazka.Enums.DochazkaZaokrouhleniByPracovniSmena, ByVal Interval As Integer) As Integer
                ' Every action gets TypAkce 1. The rounding mode is stored as its Integer value in
                ' ID_TypZaokrouhleni and the interval in minutes in Zaokrouhleni_M.
                Dim ID As Integer = NETCore.Database.NewID("DOCHAZKA_Terminal_Akce")
                Execute("UPDATE DOCHAZKA_Terminal_Akce SET Nazev=@p0, Popis=@p1, TypAkce=1, ID_TypZaokrouhleni=@p2, Zaokrouhleni_M=@p3 WHERE ID=@p4",
                        "Příchod " & ID, "příchod do práce", CInt(Typ), Interval, ID)
                Return ID
            End Function

            ''' <summary>An action of the user recorded from Od to Do (1 = work time, 3 = break).</summary>
            Private Shared Sub Zaznam(ByVal IDUzivatel As Integer, ByVal IDAkce As Integer, ByVal IDSmena As Integer, ByVal Od As Date, ByVal Do_ As Date)
                ' Datum is the start of the action and DatumProtiAkce its end; the work-time and
                ' printout tests read both.
                Dim ID As Integer = NETCore.Database.NewID("PERSONALISTIKA_VykazPrace_Detaily")
                Execute("UPDATE PERSONALISTIKA_VykazPrace_Detaily SET ID_Uzivatel=@p0, ID_Akce=@p1, ID_Smena=@p2, Datum=@p3, DatumProtiAkce=@p4 WHERE ID=@p5",
                        IDUzivatel, IDAkce, IDSmena, Od, Do_, ID)
            End Sub

            <Fact>
            Public Sub AttendanceDialogAssignsAShiftAndAnActionOnceAndSavesTheGreeting()
                Connect()
                ' The smallest positive cost-centre ID is used, so the shift belongs to an
                ' existing centre rather than to 0 or a negative ID.
                Dim IDStredisko As Integer = CInt(Scalar("SELECT MIN(ID) FROM PROVOZOVNY_CIS_Strediska WHERE ID > 0"))
                Dim IDSmena As Integer = NovaSmena(IDStredisko)
                Dim IDAkce As Integer = NovaAkce(Dochazka.Enums.DochazkaZaokrouhleniByPracovniSmena.Nezaokrouhlovat, 0)
                Dim IDUzivatel As Integer = NETCore.Database.NewID("UZIVATELE")
                ' The stored greeting "Dobrý den" is set before the dialog opens. The dialog must
                ' show it on load, while the greeting saved afterwards is a different one.
                Execute("UPDATE UZIVATELE SET Jmeno=@p0, Prijmeni=@p1, RC1=@p2, Dochazka_Osloveni=@p3 WHERE ID=@p4", "Jana", "Dvořáková", "805512/1234", "Dobrý den", IDUzivatel)
                Dim Jmeno As String = "", Osloveni As String = ""
                Dim DostJeVidet As Boolean = False
                ' Dialog fills Zpravy in, and it must come out 0.
                Dim Zpravy As Integer
                Using f As New Setting.Forms.set_Dochazka(IDUzivatel)
                    ' The lambda runs while the form is shown. Text and flags are copied into
                    ' locals because the form is disposed at End Using.
                    Dim Vysledek = Dialog(f, Sub()
                                                 Jmeno = Prvek(f, "TxtJmeno").Text & " " & Prvek(f, "TxtPrijmeni").Text
                                                 Osloveni = Prvek(f, "txtOsloveni").Text
                                                 ' the shift row is picked as a click does (it alone selected), then ">" twice
                                                 Dim Smeny As DataGridView = Prvek(f, "grdDostupne")
                                                 ' The first row must be at least the font height
                                                 ' plus 5 pixels high.
                                                 DostJeVidet = Smeny.Rows.Count > 0 AndAlso Smeny.Rows(0).Height >= Smeny.Font.Height + 5
                                                 ' The rows are iterated late-bound. Only the new
                                                 ' shift's row is selected, so ">" moves that shift
                                                 ' alone.
                                                 For Each r In CType(Smeny, Object).Rows
                                                     r.Selected = (CInt(r.Cells("ID").Value) = IDSmena)
                                                 Next
                                                 Klik(f, "btnAdd")
                                                 ' Clicking ">" a second time must not assign the
                                                 ' shift twice; the count check below expects one
                                                 ' permission row.
                                                 Klik(f, "btnAdd")
                                                 ' the actions' tab is opened first, as the user does
                                                 Dim Akce As Control = Prvek(f, "grdDostupneAkce")
                                                 Dim Zalozka As Control = Akce
                                                 ' Each TabPage up the parent chain is selected in
                                                 ' its TabControl, so the actions' grid ends up on a
                                                 ' visible tab even when tabs are nested. DoEvents
                                                 ' then lets the change be handled before the rows
                                                 ' are read.
                                                 While Zalozka IsNot Nothing
                                                     If TypeOf Zalozka Is TabPage AndAlso TypeOf Zalozka.Parent Is TabControl Then CType(Zalozka.Parent, TabControl).SelectedTab = CType(Zalozka, TabPage)
                                                     Zalozka = Zalozka.Parent
                                                 End While
                                                 Application.DoEvents()
                                                 For Each r In CType(Akce, Object).Rows
                                                     r.Selected = (CInt(r.Cells("ID").Value) = IDAkce)
                                                 Next
                                                 Klik(f, "btnAddAkce")
                                                 Prvek(f, "txtOsloveni").Text = "Ahoj Jano"
                                                 Klik(f, "BtnOK")
                                             End Sub, Zpravy)
                    Assert.Equal(DialogResult.OK, Vysledek)
                End Using
                Assert.Equal(0, Zpravy)
                Assert.Equal("Jana Dvořáková", Jmeno)
                ' The greeting is read before it is edited, so it shows the stored value, while
                ' the database ends up with "Ahoj Jano".
                Assert.Equal("Dobrý den", Osloveni)
                ' the rows of the list are high enough for their text to be drawn
                Assert.True(DostJeVidet)
                Assert.Equal("Ahoj Jano", CStr(Scalar("SELECT Dochazka_Osloveni FROM UZIVATELE WHERE ID=" & IDUzivatel)))
                Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM DOCHAZKA_PracovniSmeny_Opravneni WHERE ID_Uzivatel=" & IDUzivatel & " AND ID_Smena=" & IDSmena & " AND ID_Stredisko=" & IDStredisko)))
                ' No other shift may have been assigned to the user.
                Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM DOCHAZKA_PracovniSmeny_Opravneni WHERE ID_Uzivatel=" & IDUzivatel & " AND ID_Smena<>" & IDSmena)))
                Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM DOCHAZKA_Terminal_Akce_Opravneni WHERE ID_Uzivatel=" & IDUzivatel & " AND ID_Akce=" & IDAkce)))
            End Sub

            <Fact>
            Public Sub TimeIsRoundedAsTheTerminalActionSays()
                Connect()
                Dim IDSmena As Integer = NovaSmena(1)
                Dim Cas As New Date(2026, 3, 16, 10, 7, 42)
                ' Each call makes a new action with a 15-minute interval and the given mode, then
                ' rounds 10:07:42 with it.
                Dim Zaokrouhli = Function(Typ As Dochazka.Enums.DochazkaZaokrouhleniByPracovniSmena) DateTime.mdDateTime.GetZaokrouhleniCasByAkceDochazka(Cas, NovaAkce(Typ, 15), IDSmena)
                ' Without rounding only the seconds are dropped, giving 10:07.
                Assert.Equal(New Date(2026, 3, 16, 10, 7, 0), Zaokrouhli(Dochazka.Enums.DochazkaZaokrouhleniByPracovniSmena.Nezaokrouhlovat))
                ' Rounding up goes to the next quarter hour (10:15) and rounding down to the one
                ' before (10:00). The shift modes ignore the clock time and give the shift's 6:00
                ' start or 14:30 end.
                Assert.Equal(New Date(2026, 3, 16, 10, 15, 0), Zaokrouhli(Dochazka.Enums.DochazkaZaokrouhleniByPracovniSmena.VzdyNahoru))
                Assert.Equal(New Date(2026, 3, 16, 10, 0, 0), Zaokrouhli(Dochazka.Enums.DochazkaZaokrouhleniByPracovniSmena.Vzdydolu))
                Assert.Equal(New Date(2026, 3, 16, 6, 0, 0), Zaokrouhli(Dochazka.Enums.DochazkaZaokrouhleniByPracovniSmena.ZaokrouhlitNaZacatekSmeny))
                Assert.Equal(New Date(2026, 3, 16, 14, 30, 0), Zaokrouhli(Dochazka.Enums.DochazkaZaokrouhleniByPracovniSmena.ZaokrouhlitNaKonecSmeny))
                ' rounding up past midnight goes on to the next day; the same modes given directly
                Assert.Equal(New Date(2026, 3, 17, 0, 0, 0), DateTime.mdDateTime.ZaokrouhleniCas(New Date(2026, 3, 16, 23, 53, 0), 15, IDSmena, DateTime.Enums.CasZaokrouhleni.VzdyNahoru))
                ' 10:52 rounded down to 10 minutes is 10:50.
                Assert.Equal(New Date(2026, 3, 16, 10, 50, 0), DateTime.mdDateTime.ZaokrouhleniCas(New Date(2026, 3, 16, 10, 52, 0), 10, IDSmena, DateTime.Enums.CasZaokrouhleni.Vzdydolu))
            End Sub

            <Fact>
            Public Sub UsersWorkTimeAndBreakOfADayAreReadFromTheirActions()
                Connect()
                Dim IDUzivatel As Integer = NETCore.Database.NewID("UZIVATELE")
                ' Action 1 is the work time (6:00 to 14:00) and action 3 the break (10:00 to
                ' 10:20), both in shift 7. GetUzivatelCasy must pick each by its action.
                Zaznam(IDUzivatel, 1, 7, New Date(2026, 3, 13, 6, 0, 0), New Date(2026, 3, 13, 14, 0, 0))
                Zaznam(IDUzivatel, 3, 7, New Date(2026, 3, 13, 10, 0, 0), New Date(2026, 3, 13, 10, 20, 0))
                Dim Casy = NETCore.Dochazka.Uzivatel.GetUzivatelCasy(IDUzivatel, New Date(2026, 3, 13))
                Assert.Equal(7, Casy.IDsmena)
                Assert.Equal(New Date(2026, 3, 13, 6, 0, 0), Casy.ZacatekPracovniDoby)
                Assert.Equal(New Date(2026, 3, 13, 14, 0, 0), Casy.KonecPracovniDoby)
                Assert.Equal(New Date(2026, 3, 13, 10, 0, 0), Casy.ZacatekObedniPauzy)
                Assert.Equal(New Date(2026, 3, 13, 10, 20, 0), Casy.KonecObedniPauzy)
                ' a day without actions: no shift, no times
                Dim Prazdny = NETCore.Dochazka.Uzivatel.GetUzivatelCasy(IDUzivatel, New Date(2026, 3, 12))
                Assert.Equal(-1, Prazdny.IDsmena)
                Assert.Equal(New Date(1900, 1, 1), Prazdny.ZacatekPracovniDoby)
            End Sub

            <Fact>
            Public Sub MonthPrintoutHasADayRowWithWorkedMinutesAndHolidays()
                Connect()
                Dim IDUzivatel As Integer = NETCore.Database.NewID("UZIVATELE")
                Zaznam(IDUzivatel, 1, 7, New Date(2026, 4, 1, 8, 0, 0), New Date(2026, 4, 1, 16, 30, 0))
                Zaznam(IDUzivatel, 3, 7, New Date(2026, 4, 1, 12, 0, 0), New Date(2026, 4, 1, 12, 30, 0))
                Zaznam(IDUzivatel, 1, 7, New Date(2026, 4, 2, 7, 45, 0), New Date(2026, 4, 2, 15, 15, 0))
                ' A new GUID tags this run's printout rows, so rows from other runs aren't
                ' counted.
                Dim Tisk As String = Guid.NewGuid.ToString
                For Den As Integer = 1 To 30
                    ' There is one call per day, 30 in all, each writing that day's row.
                    NETCore.Dochazka.Print.GenerujDenniDataproTisk(IDUzivatel, New Date(2026, 4, Den), Tisk)
                Next
                Dim Radky As String = "FROM PERSONALISTIKA_VykazPrace_Detaily_Print WHERE Guid='" & Tisk & "' AND ID_Uzivatel=" & IDUzivatel
                ' Every day gets a row, including days without records.
                Assert.Equal(30, CInt(Scalar("SELECT COUNT(*) " & Radky & " AND Mesic=4 AND Rok=2026")))
                ' 8:30 less a 30-minute break, and 7:30 without one
                Assert.Equal(930.0, CDbl(Scalar("SELECT SUM(DobaPracovniDobyMinuty) " & Radky)))
                ' The text form of day 1's 480 minutes is "08:00:00".
                Assert.Equal("08:00:00", CStr(Scalar("SELECT DobaPracovniDobyText " & Radky & " AND Den=1")))
                Assert.Equal("00:30:00", CStr(Scalar("SELECT DobaObedovePauzyText " & Radky & " AND Den=1")))
                Assert.Equal(7, CInt(Scalar("SELECT ID_Smena " & Radky & " AND Den=2")))
                ' Day 3 has no records, so its work start stays NULL.
                Assert.True(IsDBNull(Scalar("SELECT PracovniDobaZacatek " & Radky & " AND Den=3")))
                ' Easter Monday 2026 is 6 April
                Assert.Equal(1, CInt(Scalar("SELECT SUM(JeSvatek) " & Radky & " AND Den=6")))
            End Sub

        End Class

    End Class

End Namespace
