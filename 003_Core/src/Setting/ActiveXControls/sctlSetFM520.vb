Imports Core.hardware
Imports System.IO.Ports

Namespace Setting.ActiveXControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class sctlSetFM520
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control field in this class is Friend and WithEvents. Friend lets any code in the same
    ''' assembly read or replace a control, and WithEvents lets methods bind to it through Handles
    ''' clauses. Assigning a new object to one of these fields moves each Handles-bound handler from
    ''' the old object to the new one, and assigning Nothing detaches them. The assignment changes
    ''' only the field, so a control already placed on the form stays in its parent's Controls
    ''' collection.
    ''' </summary>
    Friend WithEvents UltraLabel48 As Infragistics.Win.Misc.UltraLabel
    ''' <summary>
    ''' The field order places each tab control directly before a shared controls page:
    ''' UltraTabControl4 before page 10, 9 before 11, 10 before 12, 12 before 14 and 11 before 13.
    ''' The numbers differ within every pair, so the suffix of one does not give the other.
    ''' </summary>
    Friend WithEvents UltraTabControl4 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage10 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl35 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Panel3 As Panel
    Friend WithEvents UltraCheckEditor3 As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraButton8 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraTextEditor23 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    ''' <summary>
    ''' UltraNumericEditor3 is the only UltraNumericEditor declared here. The other numeric inputs
    ''' are Windows Forms NumericUpDown controls, which hold their value as a Decimal.
    ''' </summary>
    Friend WithEvents UltraNumericEditor3 As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents UltraTabPageControl36 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents RichTextBoxSyntaxHighligt21 As RichTextBoxSyntaxHighligt
    Friend WithEvents RichTextBoxSyntaxHighligt22 As RichTextBoxSyntaxHighligt
    Friend WithEvents UltraLabel49 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel50 As Infragistics.Win.Misc.UltraLabel
    ''' <summary>
    ''' NumericUpDown21 to 25 form a run of five, as do 26 to 30 and 31 to 35 further down. A
    ''' NumericUpDown keeps Value between Minimum and Maximum, and setting Value outside that range
    ''' throws ArgumentOutOfRangeException, so a stored number must fit the range before it is
    ''' assigned.
    ''' </summary>
    Friend WithEvents NumericUpDown21 As NumericUpDown
    Friend WithEvents NumericUpDown22 As NumericUpDown
    Friend WithEvents NumericUpDown23 As NumericUpDown
    Friend WithEvents NumericUpDown24 As NumericUpDown
    Friend WithEvents NumericUpDown25 As NumericUpDown
    Friend WithEvents UltraLabel51 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraButton9 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraGroupBox7 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraTabControl9 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage11 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    ''' <summary>
    ''' After UltraTabControl9 and its shared page come four tab pages, 37 to 40, each followed by
    ''' one text editor, 24 to 27. Then come RichTextBoxSyntaxHighligt23 to 26 interleaved with
    ''' labels 52 to 56. The Storno block from UltraTabPageControl42 and the group from
    ''' UltraTabPageControl43 repeat this layout of four pages, four editors and four rich text
    ''' boxes.
    ''' </summary>
    Friend WithEvents UltraTabPageControl37 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTextEditor24 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraTabPageControl38 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTextEditor25 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraTabPageControl39 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTextEditor26 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraTabPageControl40 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTextEditor27 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents RichTextBoxSyntaxHighligt23 As RichTextBoxSyntaxHighligt
    Friend WithEvents UltraLabel52 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents RichTextBoxSyntaxHighligt24 As RichTextBoxSyntaxHighligt
    Friend WithEvents UltraLabel53 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel54 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents RichTextBoxSyntaxHighligt25 As RichTextBoxSyntaxHighligt
    Friend WithEvents UltraLabel55 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents RichTextBoxSyntaxHighligt26 As RichTextBoxSyntaxHighligt
    Friend WithEvents UltraLabel56 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraTabPageControl41 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraLabel57 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel58 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraTextEditor28 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents NumericUpDown26 As NumericUpDown
    Friend WithEvents NumericUpDown27 As NumericUpDown
    Friend WithEvents NumericUpDown28 As NumericUpDown
    Friend WithEvents NumericUpDown29 As NumericUpDown
    Friend WithEvents NumericUpDown30 As NumericUpDown
    Friend WithEvents UltraTextEditor29 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel59 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraButton10 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraGroupBox8 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraTabControl10 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage12 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    ''' <summary>
    ''' UltraLabel75 is declared before 68, 69 and 70, so declaration order does not follow suffix
    ''' order and the suffix cannot be used to locate a label by position.
    ''' </summary>
    Friend WithEvents UltraLabel75 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel68 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel69 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel70 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraGroupBox10 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraTabControl12 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage14 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    ''' <summary>
    ''' The Storno block uses descriptive names for the same layout that the numbered groups under
    ''' UltraTabControl9 and UltraTabControl11 use. Its page numbers jump from 42 to 47, 48 and 49,
    ''' while pages 43 to 46 are declared later under UltraTabControl11.
    ''' </summary>
    Friend WithEvents UltraTabPageControl42 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents txtAdresyStorno As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraTabPageControl47 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents txtSouhrnDPHStorno As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraTabPageControl48 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents txtZakladniInfoStorno As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraTabPageControl49 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents txtGrafikaStorno As Infragistics.Win.UltraWinEditors.UltraTextEditor
    ''' <summary>
    ''' These four Storno rich text boxes use the rich prefix, whereas txtCelkovySoucetPoStorno and
    ''' txtCelkovySoucetPredStorno are the same control type under a txt prefix, so the prefix alone
    ''' does not show the type.
    ''' </summary>
    Friend WithEvents richZahlaviStorno As RichTextBoxSyntaxHighligt
    Friend WithEvents richZapatiStorno As RichTextBoxSyntaxHighligt
    Friend WithEvents UltraLabel71 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel72 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents richSouhrnDPHStorno As RichTextBoxSyntaxHighligt
    Friend WithEvents UltraLabel73 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents richPolozkyStorno As RichTextBoxSyntaxHighligt
    Friend WithEvents UltraLabel74 As Infragistics.Win.Misc.UltraLabel
    ''' <summary>
    ''' Labels 60 to 67 and text editors 30 to 35 are declared after the Storno block, yet their
    ''' numbers continue from labels 57 to 59 and editors 28 and 29 before it. Labels 68 to 75 sit
    ''' inside that earlier stretch, so the numbers interleave across blocks.
    ''' </summary>
    Friend WithEvents UltraLabel60 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel61 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraTextEditor30 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents NumericUpDown31 As NumericUpDown
    Friend WithEvents NumericUpDown32 As NumericUpDown
    Friend WithEvents NumericUpDown33 As NumericUpDown
    Friend WithEvents NumericUpDown34 As NumericUpDown
    Friend WithEvents NumericUpDown35 As NumericUpDown
    Friend WithEvents UltraTextEditor31 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel62 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraButton11 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraGroupBox9 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraTabControl11 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage13 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl43 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTextEditor32 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraTabPageControl44 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTextEditor33 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraTabPageControl45 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTextEditor34 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraTabPageControl46 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTextEditor35 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents RichTextBoxSyntaxHighligt27 As RichTextBoxSyntaxHighligt
    Friend WithEvents UltraLabel63 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents RichTextBoxSyntaxHighligt28 As RichTextBoxSyntaxHighligt
    Friend WithEvents UltraLabel64 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel65 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents RichTextBoxSyntaxHighligt29 As RichTextBoxSyntaxHighligt
    Friend WithEvents UltraLabel66 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents RichTextBoxSyntaxHighligt30 As RichTextBoxSyntaxHighligt
    Friend WithEvents UltraLabel67 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblComputerName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel76 As Infragistics.Win.Misc.UltraLabel
    ''' <summary>
    ''' The Value of nmPocetRidicichZnaku is a Decimal. If the control allows decimal places,
    ''' converting it with CInt uses banker's rounding, so 2.5 becomes 2 and 3.5 becomes 4.
    ''' </summary>
    Friend WithEvents nmPocetRidicichZnaku As NumericUpDown
    ''' <summary>
    ''' The unsuffixed set declares its count control first and then the editors in the order Treti,
    ''' Druhy, Prvni. The Kopie and Storno sets keep that editor order but put their count control
    ''' after the three editors.
    ''' </summary>
    Friend WithEvents txtTretiRidiciZnak As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtDruhyRidiciZnak As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtPrvniRidiciZnak As Infragistics.Win.UltraWinEditors.UltraTextEditor
    ''' <summary>
    ''' This field and the next are spelled with accented letters, unlike txtTretiRidiciZnak and
    ''' txtDruhyRidiciZnak in the first set. VB ignores case in names but treats accented letters as
    ''' different characters, so a reference copied from the first set and edited for Kopie will not
    ''' resolve.
    ''' </summary>
    Friend WithEvents txtTřetíRidiciZnakKopie As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtDruhýRidiciZnakKopie As Infragistics.Win.UltraWinEditors.UltraTextEditor
    ''' <summary>
    ''' txtPrvniRidiciZnakKopie has no accents, unlike the two Kopie editors before it. Of the three
    ''' Kopie editors, only this one equals its unsuffixed counterpart with Kopie appended.
    ''' </summary>
    Friend WithEvents txtPrvniRidiciZnakKopie As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents nmPocetRidicichZnakuKopie As NumericUpDown
    ''' <summary>
    ''' nmPosunPocetRadkuKopie, nmImpulzOtevreniZasuvkyKopie, nmDelkaPolozkyKopie and
    ''' nmZarovnavatCastkyKopie have Storno counterparts declared in the same order from
    ''' nmPosunPocetRadkuStorno on, so the two sets line up one to one by position.
    ''' </summary>
    Friend WithEvents nmPosunPocetRadkuKopie As NumericUpDown
    Friend WithEvents nmImpulzOtevreniZasuvkyKopie As NumericUpDown
    Friend WithEvents nmDelkaPolozkyKopie As NumericUpDown
    Friend WithEvents nmZarovnavatCastkyKopie As NumericUpDown
    ''' <summary>
    ''' txtTretiRidiciZnakStorno and txtPrvniRidiciZnakStorno equal their unsuffixed names with
    ''' Storno appended. Of the three Storno editors, only the second departs from that pattern.
    ''' </summary>
    Friend WithEvents txtTretiRidiciZnakStorno As Infragistics.Win.UltraWinEditors.UltraTextEditor
    ''' <summary>
    ''' This name is used exactly as declared. A reference or Handles clause built by analogy with
    ''' txtDruhyRidiciZnak will not find this field.
    ''' </summary>
    Friend WithEvents txtDruhyiRidiciZnakStorno As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtPrvniRidiciZnakStorno As Infragistics.Win.UltraWinEditors.UltraTextEditor
    ''' <summary>
    ''' The Storno NumericUpDown fields are separate instances from the Kopie ones, each with its
    ''' own Minimum, Maximum and Value, so a limit set on one set does not carry over to the other.
    ''' </summary>
    Friend WithEvents nmPocetRidicichZnakuStorno As NumericUpDown
    Friend WithEvents nmPosunPocetRadkuStorno As NumericUpDown
    Friend WithEvents nmImpulzOtevreniZasuvkyStorno As NumericUpDown
    Friend WithEvents nmDelkaPolozkyStorno As NumericUpDown
    Friend WithEvents nmZarovnavatCastkyStorno As NumericUpDown
    ''' <summary>
    ''' The Kopie and Storno total fields follow the same rule as txtCelkovySoucetPred and
    ''' txtCelkovySoucetPo. They are RichTextBoxSyntaxHighligt controls even though their names
    ''' start with txt.
    ''' </summary>
    Friend WithEvents txtCelkovySoucetPoKopie As RichTextBoxSyntaxHighligt
    Friend WithEvents txtCelkovySoucetPredKopie As RichTextBoxSyntaxHighligt
    Friend WithEvents txtCelkovySoucetPoStorno As RichTextBoxSyntaxHighligt
    Friend WithEvents txtCelkovySoucetPredStorno As RichTextBoxSyntaxHighligt
    ''' <summary>
    ''' copySettings is the only button with a descriptive name; the others are UltraButton8 to
    ''' UltraButton11. Because the field is WithEvents, a handler can bind with Handles
    ''' copySettings.Click, and it follows the field if another button object is assigned.
    ''' </summary>
    Friend WithEvents copySettings As Infragistics.Win.Misc.UltraButton

    ''' <summary>
    ''' Dim at class level makes this field Private. It is not declared WithEvents, so no Handles
    ''' clause can bind to its events; any handler has to be attached with AddHandler. It is Nothing
    ''' until assigned, so member access before assignment throws NullReferenceException.
    ''' </summary>
    Dim serport As FM520_SerialPortSettings.SerialPortSettings
    ''' <summary>
    ''' The same rules apply as for serport. It is Private, its events can only be wired with
    ''' AddHandler, and it holds Nothing until something assigns it.
    ''' </summary>
    Dim sp As Core.hardware.FM520Control

End Class
End Namespace
