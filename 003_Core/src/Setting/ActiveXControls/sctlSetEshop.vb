' Declares a Windows Forms settings control: its child controls for SMTP mail, stock and centre
' selection, paging, TecDoc and per-day discount options, plus a SettingChange event, a change
' flag, and the constructor and disposal code. The constructor calls InitializeComponent, and
' Dispose releases the components container before the base UserControl cleans up.
Namespace Setting.ActiveXControls
Partial Public Class sctlSetEshop
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' All control fields are declared WithEvents, so handlers can attach to their events with
    ''' Handles clauses; renaming a field means updating any Handles clause that names it.
    ''' </summary>
    Friend WithEvents Nastaveni_Eshop_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents Label7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtZkratkaStavuSkladuDodavatele As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents cboSklad As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboStredisko As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmPocetPolozkeNaStrankuDetail As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkUseTecDoc As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cboShowAfterLogin As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkUseSSL As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents nmSMTPPort As System.Windows.Forms.NumericUpDown
    Friend WithEvents UltraLabel12 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel11 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtSMTPPass As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel10 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtSMTPLogin As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtSMTPServer As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel13 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtEshopMailAdress As Infragistics.Win.UltraWinEditors.UltraTextEditor
    ''' <summary>
    ''' The day check boxes ChkDen_0 to ChkDen_7 are Public, unlike the Friend controls around them,
    ''' so code outside the assembly can reach them; the numeric suffixes match those of the
    ''' nmSlevaDen editors.
    ''' </summary>
    Public WithEvents ChkDen_3 As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Public WithEvents ChkDen_2 As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Public WithEvents ChkDen_0 As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Public WithEvents ChkDen_4 As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Public WithEvents ChkDen_5 As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Public WithEvents ChkDen_7 As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Public WithEvents ChkDen_1 As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Public WithEvents ChkDen_6 As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel27 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmSlevaDen_7 As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents UltraLabel28 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel25 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmSlevaDen_6 As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents UltraLabel26 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel23 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmSlevaDen_5 As Infragistics.Win.UltraWinEditors.UltraNumericEditor

#Region "globals"
    ''' <summary>
    ''' Listeners subscribe with the SettingChangeEventHandler delegate signature.
    ''' </summary>
    Public Event SettingChange As SettingChangeEventHandler
    ''' <summary>
    ''' A class-level Dim is Private, so only this class reads or sets the flag; it starts as False.
    ''' </summary>
    Dim iSettingChange As Boolean = False
#End Region

    ''' <summary>
    ''' InitializeComponent must run first, because every control field stays Nothing until it does.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components is only disposed on an explicit Dispose, when disposing is True, and only if
        ' the container was created; otherwise the call would throw a NullReferenceException.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This call runs in every case, so the base UserControl always releases its own resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
End Namespace
