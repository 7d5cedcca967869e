' Used by its callers (addMzdaSkupina: Nacist(ID of the wage group)): the payroll items of one wage group (MZDY_CIS_Skupiny_Polozky, as Mzdy.Vyplata reads them).
Namespace Setting.ActiveXControls.EditForms
    Public Class sctlMzdyPolozky
        Inherits Global.Core.Setting.ActiveXControls.sctlTabulkaNastaveni

        Public Sub New()
            MyBase.New()
            Nastav("MZDY_CIS_Skupiny_Polozky", "ID_Skupina")
        End Sub
    End Class
End Namespace
