' Used by its callers (sctlSetUctoDPH): the VAT assignments (UCTO_SET_DPH, the rows AddDPHPrirazeni edits).
Namespace Setting.ActiveXControls
    Public Class sctlDPHPrirazeni
        Inherits Global.Core.Setting.ActiveXControls.sctlTabulkaNastaveni

        Public Sub New()
            MyBase.New()
            Nastav("UCTO_SET_DPH")
        End Sub
    End Class
End Namespace
