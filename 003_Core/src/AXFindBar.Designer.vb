Partial Class AXFindBar
    Inherits System.Windows.Forms.UserControl

    Public WithEvents CboPosun As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents pn_Columns As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblSelectedCol As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents TxtFind_t As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents UltraCurrencyEditor1 As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents UltraCurrencyEditor2 As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents ChkUCTMesic As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Public WithEvents CboUCTMesic As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Public WithEvents CboUCTRok As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraCurrencyEditor3 As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents UltraCurrencyEditor4 As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents ChkUCTRok As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Public WithEvents Cbo_Ctvrtleti As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents ChkCtvrtleti As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents DtUcetni As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents PnlWindows As System.Windows.Forms.Panel
    Friend WithEvents LstKontextWins As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents OptDatum As Infragistics.Win.UltraWinEditors.UltraOptionSet
    Friend WithEvents cp_ForeColor As Infragistics.Win.UltraWinEditors.UltraColorPicker
    Friend WithEvents cp_BackColor As Infragistics.Win.UltraWinEditors.UltraColorPicker
    Friend WithEvents chkFilteringRow As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents pn_Vzhled As System.Windows.Forms.Panel
    Friend WithEvents lblNazevVzhledu As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents UltraButton1 As Infragistics.Win.Misc.UltraButton
    Public WithEvents CboTopSelect As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmFontSize As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents InboxControlStyler1 As Infragistics.Win.AppStyling.Runtime.InboxControlStyler
    Friend WithEvents OptText As Infragistics.Win.UltraWinEditors.UltraOptionSet
End Class
