' Used by its callers (Setting.UI.ShowSetting PS_Mzdy, frmNastaveni): payroll parameters per period (GLOBAL_PERSONALISTIKA_MZDY_Nastaveni, the rows Add_Mzdy_Nastaveni edits).
Namespace Setting.ActiveXControls
    Public Class sctlSetMzdy
        Inherits Global.Core.Setting.ActiveXControls.sctlTabulkaNastaveni

        Public Sub New()
            MyBase.New()
            Nastav("GLOBAL_PERSONALISTIKA_MZDY_Nastaveni")
        End Sub
    End Class
End Namespace
