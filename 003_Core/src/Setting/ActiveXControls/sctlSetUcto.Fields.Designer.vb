Namespace Setting.ActiveXControls
Partial Class sctlSetUcto
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents UltraLabel18 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraGroupBox2 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UCT_VydanyDobropis_PomocnyUCet_DPH As AX_Predkontace
    Friend WithEvents ChkUctovatDobropisyPresPomocnyUcet As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UCT_ZalohaZaplacena_Sluzby As AX_Predkontace

End Class
End Namespace
