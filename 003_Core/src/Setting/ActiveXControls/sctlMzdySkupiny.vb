' Used by its callers (Setting.UI.ShowSetting PS_Mzdy_Skupiny, frmNastaveni PE_NavrhMezdSkupiny): the wage groups (MZDY_CIS_Skupiny, the rows addMzdaSkupina edits).
Namespace Setting.ActiveXControls
    Public Class sctlMzdySkupiny
        Inherits Global.Core.Setting.ActiveXControls.sctlTabulkaNastaveni

        Public Sub New()
            MyBase.New()
            Nastav("MZDY_CIS_Skupiny")
        End Sub
    End Class
End Namespace
