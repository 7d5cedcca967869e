' Used by its callers (addMzdaSkupina: Nacist(ID of the wage group)): the evaluation (bonus) rules of one wage group.
Namespace Setting.ActiveXControls.EditForms
    Public Class sctlMzdaHodnoceni
        Inherits Global.Core.Setting.ActiveXControls.sctlTabulkaNastaveni

        Public Sub New()
            MyBase.New()
            Nastav("MZDY_CIS_Skupiny_Hodnoceni", "ID_Skupina")
        End Sub
    End Class
End Namespace
