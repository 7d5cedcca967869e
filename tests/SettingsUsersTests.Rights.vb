' The right check of 003 Core (Uzivatele.Opravneni.OveritOpravneni) for an account with and without the
' right, and the advanced-rights dialog (frmAdvancedRightsManager) keeping a time limit on its day and the
' delete right it does not show; the connection and the test user come from SettingsUsersTests.vb, the
' dialog is answered by the Robot (DocumentsTests.vb).
Imports System.Windows.Forms
Imports Xunit
Imports Core

Namespace Tests

    Partial Public Class SettingsUsersTests

        <Fact>
        Public Sub RightIsGrantedOnlyWhenTheGroupOrAccountHoldsIt()
            Connect()
            Dim IDSkupina, IDUzivatel As Integer
            Dim IDUcet As Integer = NovyUcet(IDSkupina, IDUzivatel)
            Prihlasit(IDUzivatel, IDUcet, IDSkupina)
            Const Pravo As Integer = 283
            Const JinePravo As Integer = 288

            ' nobody holds the right yet
            Assert.False(Uzivatele.Opravneni.OveritOpravneni(Pravo, IDUcet, False))

            ' the group gets it: every account of the group has it, other rights stay refused
            Dim IDPrava As Integer = NETCore.Database.NewID("UZIVATELE_Opravneni")
            Execute("UPDATE UZIVATELE_Opravneni SET ID_Uzivatel=@p0, ID_Opravneni=@p1 WHERE ID=@p2", IDSkupina, Pravo, IDPrava)
            Assert.True(Uzivatele.Opravneni.OveritOpravneni(Pravo, IDUcet, False))
            Assert.False(Uzivatele.Opravneni.OveritOpravneni(JinePravo, IDUcet, False))

            ' a right held by the account itself counts only with individual rights switched on
            Dim IDPrava2 As Integer = NETCore.Database.NewID("UZIVATELE_Opravneni")
            Execute("UPDATE UZIVATELE_Opravneni SET ID_Uzivatel=@p0, ID_Opravneni=@p1 WHERE ID=@p2", IDUcet, JinePravo, IDPrava2)
            Assert.False(Uzivatele.Opravneni.OveritOpravneni(JinePravo, IDUcet, False))
            Execute("UPDATE UZIVATELE_Ucty SET INDIV_RIGHTS=1 WHERE ID=@p0", IDUcet)
            Assert.True(Uzivatele.Opravneni.OveritOpravneni(JinePravo, IDUcet, False))

            ' every check is logged with its outcome
            Assert.True(CInt(Scalar("SELECT count(*) FROM UZIVATELE_Opravneni_Pristupy WHERE ID_Uzivatel=" & IDUzivatel & " AND Authorized=1")) >= 2)
        End Sub

        <Fact>
        Public Sub AdvancedRightLimitedToLateTodayKeepsItsDayWhenItsMinuteIsChanged()
            Connect()
            ' an active user holding the right until 23:30 today
            Dim IDSkupina, IDUzivatel As Integer
            NovyUcet(IDSkupina, IDUzivatel)
            Execute("UPDATE UZIVATELE SET Je_Uzivatel=1, Je_Uzivatel_Aktivni=1, SystemHidden=0 WHERE ID=@p0", IDUzivatel)
            Dim Pravo As String = Guid.NewGuid.ToString
            Execute("UPDATE UZIVATELE_AdvancedRights SET GUID=@p0, ID_Uzivatel=@p1, ID_Skupina=-1, Nazev='Test', Allow_View=1, DateRestriction=1, DateRestrictionTo=@p2 WHERE ID=@p3",
                    Pravo, IDUzivatel, Today.AddHours(23).AddMinutes(30), NETCore.Database.NewID("UZIVATELE_AdvancedRights"))
            Dim Omezeni As Object = Nothing
            ' the right's dialog as UserAdvancedRights.ShowAdvancedManagement opens it; the user's item
            ' activated (as the list raises it on Enter or a double-click), its minute moved on the spinner
            Using r As New Robot(Function(f As Form)
                                     Dim w = TryCast(f, frmAdvancedRightsManager)
                                     If w Is Nothing Then Return False
                                     Try
                                         Dim Polozka = w.lstUsers.Items("U_" & IDUzivatel)
                                         Polozka.Selected = True
                                         w.lstUsers.ActiveItem = Polozka
                                         GetType(ListView).GetMethod("OnItemActivate", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(w.lstUsers, New Object() {EventArgs.Empty})
                                         w.nmMinutes.Value = 45
                                         Omezeni = Polozka.SubItems("Date").Tag
                                     Finally
                                         ' closed without saving
                                         Robot.Later(w, AddressOf w.BtnStorno.PerformClick)
                                     End Try
                                     Return True
                                 End Function)
                NETCore.Uzivatele.UserAdvancedRights.ShowAdvancedManagement(Pravo, "Test", "Popis", True, True, True, True, True)
                r.AssertDone()
            End Using
            ' the limit stays on its day, with the spinners' time
            Assert.Equal(Today.AddHours(23).AddMinutes(45), CDate(Omezeni))
        End Sub

        <Fact>
        Public Sub AdvancedRightsSavedWithOKKeepTheDeleteRightTheDialogDoesNotShow()
            Connect()
            ' an active user holding the right to view and to delete
            Dim IDSkupina, IDUzivatel As Integer
            NovyUcet(IDSkupina, IDUzivatel)
            Execute("UPDATE UZIVATELE SET Je_Uzivatel=1, Je_Uzivatel_Aktivni=1, SystemHidden=0 WHERE ID=@p0", IDUzivatel)
            Dim Pravo As String = Guid.NewGuid.ToString
            Execute("UPDATE UZIVATELE_AdvancedRights SET GUID=@p0, ID_Uzivatel=@p1, ID_Skupina=-1, Nazev='Test', Allow_View=1, Allow_Delete=1 WHERE ID=@p2",
                    Pravo, IDUzivatel, NETCore.Database.NewID("UZIVATELE_AdvancedRights"))
            ' the right's dialog as UserAdvancedRights.ShowAdvancedManagement opens it, confirmed with OK
            Using r As New Robot(Function(f As Form)
                                     Dim w = TryCast(f, frmAdvancedRightsManager)
                                     If w Is Nothing Then Return False
                                     Robot.Later(w, AddressOf w.BtnOK.PerformClick)
                                     Return True
                                 End Function)
                NETCore.Uzivatele.UserAdvancedRights.ShowAdvancedManagement(Pravo, "Test", "Popis", True, True, True, True, True)
                r.AssertDone()
            End Using
            ' the saved rows keep the delete right the dialog has no column for
            Assert.Equal(1, CInt(Scalar("SELECT Allow_Delete FROM UZIVATELE_AdvancedRights WHERE GUID='" & Pravo & "' AND ID_Uzivatel=" & IDUzivatel)))
        End Sub

    End Class

End Namespace
