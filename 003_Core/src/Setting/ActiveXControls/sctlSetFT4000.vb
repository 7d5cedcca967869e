' Declares the controls of a Windows Forms user control for settings. The controls include
' Infragistics tab controls and tab pages, numeric up-downs, group boxes, text editors, rich text
' boxes of type Core.RichTextBoxSyntaxHighligtFT4000, an UltraGrid and a toolbars manager. The
' fields form sets that share a stem and differ by suffix: none, Vklad, Storno, Vyber or Vydej,
' and Uhrada. A change to one set therefore has parallel fields in the others. Every control field
' is Friend and WithEvents, so code in the same assembly can reach them and Handles clauses can
' bind their events.
Namespace Setting.ActiveXControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class sctlSetFT4000
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' In Visual Basic, a WithEvents field acts as a property. Assigning a new instance to it
    ''' detaches the Handles-bound handlers from the old object and attaches them to the new one, so
    ''' replacing a control at run time keeps its event wiring.
    ''' </summary>
    Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    ''' <summary>
    ''' An UltraTabSharedControlsPage holds controls shown on every tab of its UltraTabControl.
    ''' Content that belongs to a single tab goes on an UltraTabPageControl instead.
    ''' </summary>
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents set_Ctecka_Fill_Panel As System.Windows.Forms.Panel
    ''' <summary>
    ''' Being WithEvents, this button's Click can be handled through a Handles clause on
    ''' copySettings.
    ''' </summary>
    Friend WithEvents copySettings As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblComputerName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel76 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal kept between Minimum and Maximum. Code that stores it as an
    ''' integer has to convert it.
    ''' </summary>
    Friend WithEvents nmDelkaPolozky As System.Windows.Forms.NumericUpDown
    Friend WithEvents nmZarovnavatCastky As System.Windows.Forms.NumericUpDown
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraTabControl2 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    ''' <summary>
    ''' The UltraTextEditor fields expose their content through Text. Each belongs to a tab page of
    ''' a nested tab control.
    ''' </summary>
    Friend WithEvents txtAdresy As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents txtSouhrnDPH As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraTabPageControl5 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents txtZakladniInfo As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraTabPageControl10 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents txtDisplay As Infragistics.Win.UltraWinEditors.UltraTextEditor
    ''' <summary>
    ''' The rich text fields all share this Core type. In the set without a suffix they are
    ''' richZahlavi, richZapati and RichPolozky.
    ''' </summary>
    Friend WithEvents richZahlavi As Core.RichTextBoxSyntaxHighligtFT4000
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents richZapati As Core.RichTextBoxSyntaxHighligtFT4000
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents RichPolozky As Core.RichTextBoxSyntaxHighligtFT4000
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    ''' <summary>
    ''' The Vklad set has only nmZarovnavatCastkyVklad, txtZakladniInfoVklad, txtGrafikaVklad,
    ''' richZahlaviVklad and richZapatiVklad. It has no DelkaPolozky, Adresy, SouhrnDPH, Display or
    ''' Polozky counterpart.
    ''' </summary>
    Friend WithEvents UltraTabPageControl6 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents nmZarovnavatCastkyVklad As System.Windows.Forms.NumericUpDown
    Friend WithEvents UltraGroupBox2 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraTabControl3 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage3 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl9 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents txtZakladniInfoVklad As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraTabPageControl11 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents txtGrafikaVklad As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents richZahlaviVklad As Core.RichTextBoxSyntaxHighligtFT4000
    Friend WithEvents UltraLabel12 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents richZapatiVklad As Core.RichTextBoxSyntaxHighligtFT4000
    Friend WithEvents UltraLabel13 As Infragistics.Win.Misc.UltraLabel
    ''' <summary>
    ''' The Storno set repeats every stem of the set without a suffix: DelkaPolozky,
    ''' ZarovnavatCastky, Adresy, SouhrnDPH, ZakladniInfo, Display, Zahlavi, Zapati and Polozky. Any
    ''' field added to one of these two sets has a natural twin in the other.
    ''' </summary>
    Friend WithEvents UltraTabPageControl23 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents nmDelkaPolozkyStorno As System.Windows.Forms.NumericUpDown
    Friend WithEvents nmZarovnavatCastkyStorno As System.Windows.Forms.NumericUpDown
    Friend WithEvents UltraLabel75 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraGroupBox10 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraTabControl12 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage14 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl42 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents txtAdresyStorno As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraTabPageControl47 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents txtSouhrnDPHStorno As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraTabPageControl48 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents txtZakladniInfoStorno As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraTabPageControl49 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents txtDisplayStorno As Infragistics.Win.UltraWinEditors.UltraTextEditor
    ''' <summary>
    ''' Visual Basic identifiers ignore case, so RichPolozky and richPolozkyStorno differ only by
    ''' their suffix. A new field named richPolozky would clash with RichPolozky.
    ''' </summary>
    Friend WithEvents richZahlaviStorno As Core.RichTextBoxSyntaxHighligtFT4000
    Friend WithEvents richZapatiStorno As Core.RichTextBoxSyntaxHighligtFT4000
    Friend WithEvents UltraLabel71 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents richPolozkyStorno As Core.RichTextBoxSyntaxHighligtFT4000
    Friend WithEvents UltraLabel74 As Infragistics.Win.Misc.UltraLabel
    ''' <summary>
    ''' This set mixes suffixes. Its numeric up-down and text editors end in Vyber, while its rich
    ''' text boxes end in Vydej. A search by suffix has to cover both.
    ''' </summary>
    Friend WithEvents UltraTabPageControl28 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents nmZarovnavatCastkyVyber As System.Windows.Forms.NumericUpDown
    Friend WithEvents UltraLabel65 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraGroupBox11 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraTabControl14 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage13 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl53 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents txtZakladniInfoVyber As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraTabPageControl54 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents txtGrafikaVyber As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents richZahlaviVydej As Core.RichTextBoxSyntaxHighligtFT4000
    Friend WithEvents richZapatiVydej As Core.RichTextBoxSyntaxHighligtFT4000
    Friend WithEvents UltraLabel78 As Infragistics.Win.Misc.UltraLabel
    ''' <summary>
    ''' The Uhrada set holds two numeric up-downs, a label, a group box and a nested tab control
    ''' with its shared page.
    ''' </summary>
    Friend WithEvents UltraTabPageControl55 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents nmDelkaPolozkyUhrada As System.Windows.Forms.NumericUpDown
    Friend WithEvents nmZarovnavatCastkyUhrada As System.Windows.Forms.NumericUpDown
    Friend WithEvents UltraLabel82 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraGroupBox12 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraTabControl15 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage15 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    ''' <summary>
    ''' nmVydejDelkaUcelu puts Vydej before the stem instead of after it, unlike every other
    ''' suffixed field.
    ''' </summary>
    Friend WithEvents nmVydejDelkaUcelu As System.Windows.Forms.NumericUpDown
    Friend WithEvents UltraTabPageControl7 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    ''' <summary>
    ''' grdFormaUhrady is the only UltraGrid here. Its rows and columns come from whatever data is
    ''' bound to it.
    ''' </summary>
    Friend WithEvents grdFormaUhrady As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    ''' <summary>
    ''' An UltraToolbarsManager places its toolbars in UltraToolbarsDockArea controls, one per edge.
    ''' The four dock area fields that follow are named after Panel9 with Left, Right, Top and
    ''' Bottom.
    ''' </summary>
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _Panel9_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel9_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel9_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel9_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea

    ''' <summary>
    ''' FrmLoaded is the only field that is not WithEvents and not a component container. As a
    ''' Boolean field it starts as False until code assigns it.
    ''' </summary>
    Private FrmLoaded As Boolean
End Class
End Namespace
