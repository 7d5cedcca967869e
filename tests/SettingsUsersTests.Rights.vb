' The right check of 003 Core (Uzivatele.Opravneni.OveritOpravneni) for an account with and without the
' right; the connection and the test user come from SettingsUsersTests.vb.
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

    End Class

End Namespace
