Namespace Setting.ActiveXControls
Partial Class sctlSetEshop
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents UltraLabel24 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel21 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmSlevaDen_4 As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents UltraLabel22 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel19 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmSlevaDen_3 As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents UltraLabel20 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel15 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmSlevaDen_2 As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents UltraLabel17 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmSlevaDen_1 As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents UltraLabel14 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel18 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmSlevaDen_0 As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents UltraLabel16 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtPopisDenniSlevaEshop As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents chkZobrazitInfoDenniSleva As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents txtEmailText As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel30 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtEmailPredmet As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel29 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtEshopZahlaví As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel31 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkZobrazitSlevu As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkFreeLogin As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents txtEshopKontaktniUdaje As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkZobrazitCislaSkupinVElektru As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkViewSellInfo As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkViewInvoices As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkViewOrders As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkViewMechanicalItemsDetail As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkPouzivatUzamykaniUctu As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkPouzivatBlackList As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmLimitDennihoPoctuHledani As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents chkZamykatUctyTrvale As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents SctlSetEshop_IPAdresy1 As Core.Setting.ActiveXControls.sctlSetEshop_IPAdresy
    Friend WithEvents chkViewBonusInfo As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel39 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents tbPhones_Customer As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage4 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl6 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl7 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl8 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl24 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl10 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents chkShowTecDocParams As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkShowTecDocMarks As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents nmPocetPolozkeNaStrankuDlazdice As System.Windows.Forms.NumericUpDown
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmPocetPolozkeNaStrankuSeznam As System.Windows.Forms.NumericUpDown
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtEmailCopy As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents chkEmailCopy As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents btnSetSklady As Infragistics.Win.Misc.UltraButton
End Class
End Namespace
