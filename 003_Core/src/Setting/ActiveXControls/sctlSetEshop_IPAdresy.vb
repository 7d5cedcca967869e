' Used by its callers (sctlSetEshop): the e-shop's blocked IP addresses (SHOP_BlackList, as NETCore.Eshop.BlackList keeps them).
Namespace Setting.ActiveXControls
    Public Class sctlSetEshop_IPAdresy
        Inherits Global.Core.Setting.ActiveXControls.sctlTabulkaNastaveni

        Public Sub New()
            MyBase.New()
            Nastav("SHOP_BlackList")
        End Sub
    End Class
End Namespace
