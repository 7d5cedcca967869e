' Used by its callers (Uzivatele.PersonalSetting frmNastaveni: Nacist(ID of the user)): the user's e-mail accounts (UZIVATELE_EmailoveUcty, the rows setUzivatelEmailovyUcet edits).
Namespace Uzivatele.ActiveXControls
    Public Class ctlUzivatelEmailoveUcty
        Inherits Global.Core.Setting.ActiveXControls.sctlTabulkaNastaveni

        Public Sub New()
            MyBase.New()
            Nastav("UZIVATELE_EmailoveUcty", "IDUzivatel")
        End Sub
    End Class
End Namespace
