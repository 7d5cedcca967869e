' Tests of 003 Core's accounting area: a payment recorded against an invoice and found again, the VAT
' rates the VAT breakdown uses, locking an accounting period (a locked journal line keeps its lock), a payslip
' proposal for known wage items, and reading the ČNB daily rate list from the local stand-in (stubs/CnbRates),
' through Core's own classes against the SQL Server stand-in (env IXLEZA_SQL, IXLEZA_SQL_DB; login
' IXLEZA_SQL_USER / IXLEZA_SQL_PWD, default sa / sa; the rate stand-in at IXLEZA_CNB, default http://127.0.0.1:14480).
' db/parts/20-accounting.sql seeds the VAT rates, the wage group "Prodejci" with two items and employment 1 (30 000 a month).
' The payment, VAT and payslip tests (Uhrady/Uhrada.vb, Ucto/DPH/UI.vb, Mzdy/Vyplata.vb) are in AccountingTests.PaymentsVatPayslips.vb.
Imports Xunit
Imports Core
Imports Core.NETCore

Namespace Tests

    Partial Public Class AccountingTests

        Private Shared ReadOnly Lock As New Object
        Private Shared Connected As Boolean = False

        Private Shared Sub Connect()
            CoreTests.Connect()
            SyncLock Lock
                If Connected Then Return
                CurrentConnection.mdCurrent.User = New Core.Login.ActiveUser(1, 1, 1, "admin", "admin", True, "", 0, 10, Core.Login.Enums.LoginTypes.NamePassword, Core.Login.Enums.InterfaceTypes.Events, New Collection)
                Connected = True
            End SyncLock
        End Sub

        Friend Shared Function Scalar(ByVal Sql As String, ParamArray Values() As Object) As Object
            Dim cmd As New SqlClient.SqlCommand(Sql, Core.NETCore.Database.Connection)
            For i As Integer = 0 To Values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, Values(i))
            Next
            Try
                Return cmd.ExecuteScalar()
            Finally
                Core.NETCore.Database.Close(cmd)
            End Try
        End Function

        Friend Shared Sub Execute(ByVal Sql As String, ParamArray Values() As Object)
            Dim cmd As New SqlClient.SqlCommand(Sql, Core.NETCore.Database.Connection)
            For i As Integer = 0 To Values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, Values(i))
            Next
            Try
                cmd.ExecuteNonQuery()
            Finally
                Core.NETCore.Database.Close(cmd)
            End Try
        End Sub

        <Fact>
        Public Sub LockedPeriodLocksItsJournalLineUntilUnlocked()
            Connect()
            Dim Row As Integer = Core.NETCore.Database.NewID("UCTO_Denik")
            Execute("UPDATE UCTO_Denik SET Datum=@p0, UCT_MD='311000', UCT_MD_Castka=100, UCT_DL='604000', UCT_DL_Castka=100 WHERE ID=@p1", New Date(2019, 5, 10), Row)
            Assert.True(Periody.Overovani.Lock(True, 5, 2019))
            Assert.True(Periody.Overovani.Uzamceno(2019, 5))
            Assert.Equal(Ucto.Enums.StavZamku.Uzamceno, Ucto.Zamek.DefaultInstance.Uzamceno(Row))
            ' Locking the line again changes nothing: it keeps the period's lock (user -56).
            Ucto.Zamek.DefaultInstance.Uzamknout(Row)
            Assert.Equal(-56, Ucto.Zamek.DefaultInstance.IDUzamknul(Row))
            Assert.True(Periody.Overovani.UnLock(5, 2019))
            Assert.False(Periody.Overovani.Uzamceno(2019, 5))
            Assert.Equal(Ucto.Enums.StavZamku.Odemceno, Ucto.Zamek.DefaultInstance.Uzamceno(Row))
            Assert.Equal(Ucto.Enums.StavZamku._NA, Ucto.Zamek.DefaultInstance.Uzamceno(-12345))
        End Sub

        Private Shared Sub EnsureCurrency(ByVal ID As Integer, ByVal Code As String)
            If CInt(Scalar("SELECT count(*) FROM a_Ciselnik WHERE ID=@p0", ID)) = 0 Then
                Execute("INSERT INTO a_Ciselnik (ID, CiselnikID, Val_1, Val_2) VALUES (@p0, 19, @p1, @p1)", ID, Code)
            End If
        End Sub

        Private Shared Sub DownloadRates(ByVal Day As Date)
            Dim Url As String = If(Environment.GetEnvironmentVariable("IXLEZA_CNB"), "http://127.0.0.1:14480")
            Dim frm As New Download_KurzyCNB
            frm.TxtURL.Text = Url & "/cs/financni_trhy/devizovy_trh/kurzy_devizoveho_trhu/denni_kurz.txt?date="
            frm.DT_DatumOd.Value = Day
            frm.DT_DatumDO.Value = Day
            ' The host program hands Core its main window for progress; this one only counts the calls.
            Core.NETCore.UserInterface.MainForm.SetNew(New ProgressHost)
            ' The OK button's handler, as a click on the (not shown) window would run it.
            frm.GetType().GetMethod("BtnOK_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, New Object() {frm.BtnOK, EventArgs.Empty})
            frm.Dispose()
        End Sub

        <Fact>
        Public Sub DailyRateListIsReadIntoTheRateTable()
            Connect()
            EnsureCurrency(1902, "EUR")
            EnsureCurrency(1903, "USD")
            Dim Day As New Date(2026, 3, 4) ' a Wednesday
            DownloadRates(Day)
            ' The stand-in moves its base rate (EUR 24,335) by ((day of year mod 11) - 5) per mille.
            Dim Expected As Double = Math.Round(24.335 * (1 + ((Day.DayOfYear Mod 11) - 5) / 1000.0), 3)
            Assert.Equal(Expected, CDbl(Scalar("SELECT Kurz FROM GLOBAL_KurzyMen WHERE ID_Mena=1902 AND Datum=@p0", Day)), 3)
            Assert.Equal(1, CInt(Scalar("SELECT Kurz_Mnozstvi FROM GLOBAL_KurzyMen WHERE ID_Mena=1903 AND Datum=@p0", Day)))
        End Sub

        <Fact>
        Public Sub WeekOfTheRateListStartsOnItsFirstDay()
            ' 1 January 2024 is a Monday, the first day of week 1; 1 January 2023, a Sunday, still lies in week 52 of 2022.
            Assert.Equal(New Date(2024, 1, 1), WorldRegions.ExchangeRates.GetWOY_WeekToDate(1, 2024))
            Assert.Equal(New Date(2023, 12, 25), WorldRegions.ExchangeRates.GetWOY_WeekToDate(52, 2023))
        End Sub

        <Fact>
        Public Sub ASundayWithoutARateListWritesNothing()
            Connect()
            EnsureCurrency(1902, "EUR")
            Dim Day As New Date(2026, 3, 8) ' a Sunday
            DownloadRates(Day)
            Assert.Equal(0, CInt(Scalar("SELECT count(*) FROM GLOBAL_KurzyMen WHERE Datum=@p0", Day)))
        End Sub

    End Class

    ''' <summary>
    ''' Stands in for the host's main window (NETCore.UserInterface.MainForm.SetNew takes it late-bound): progress
    ''' and cursor calls are counted.
    ''' </summary>
    Public Class ProgressHost
        Public Calls As Integer = 0
        Public Sub RaiseProgress()
            Calls += 1
        End Sub
        Public Sub RaiseProgress(ByVal Max As Integer, ByVal Val As Integer, ByVal Text As String)
            Calls += 1
        End Sub
        Public Sub RaiseProgress(ByVal Max As Integer, ByVal Val As Integer, ByVal Text As String, ByRef Canceled As Boolean, ByVal AllowCancel As Boolean)
            Calls += 1
        End Sub
        Public Sub SetCursor(ByVal Cursor As System.Windows.Forms.Cursor)
        End Sub
    End Class

End Namespace
