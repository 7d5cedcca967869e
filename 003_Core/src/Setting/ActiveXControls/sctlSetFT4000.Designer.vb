Namespace Setting.ActiveXControls
Partial Class sctlSetFT4000
    Inherits System.Windows.Forms.UserControl

    'Poznámka: následující procedura je vyžadována Návrhářem Windows Form
    'Může být modifikována pomocí Návrháře Windows Form.  
    'Neupravovat ji pomocí editoru kódu..
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.txtZakladniInfo = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.txtAdresy = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl60 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.txtPolozky = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.txtSouhrnDPH = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl10 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.txtDisplay = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl48 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.txtZakladniInfoStorno = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl42 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.txtAdresyStorno = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl61 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.txtPoložkyStorno = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl47 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.txtSouhrnDPHStorno = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl49 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.txtDisplayStorno = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl9 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.txtZakladniInfoVklad = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl11 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.txtGrafikaVklad = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl53 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.txtZakladniInfoVyber = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl54 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.txtGrafikaVyber = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl58 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.txtZakladniInfoUhrada = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl56 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.txtAdresyUhrada = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl59 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.txtGrafikaUhrada = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.set_Ctecka_Fill_Panel = New System.Windows.Forms.Panel
        Me.UltraLabel79 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel77 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel73 = New Infragistics.Win.Misc.UltraLabel
        Me.txtFiskalName = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel72 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel70 = New Infragistics.Win.Misc.UltraLabel
        Me.copySettings = New Infragistics.Win.Misc.UltraButton
        Me.UltraLabel69 = New Infragistics.Win.Misc.UltraLabel
        Me.lblComputerName = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel68 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel76 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel67 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel66 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel16 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel15 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel
        Me.cboPL10Mena = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel
        Me.cboPL9Mena = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraLabel10 = New Infragistics.Win.Misc.UltraLabel
        Me.cboPL8Mena = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraLabel11 = New Infragistics.Win.Misc.UltraLabel
        Me.cboPL7Mena = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraLabel14 = New Infragistics.Win.Misc.UltraLabel
        Me.cboPL6Mena = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.chkShowPlatebniKarta = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.txtPL10Popis = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.chkShowStravenky = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.txtPL9Popis = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.chkShowSeky = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.txtPL8Popis = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.chkShowPL6 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.txtPL7Popis = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.chkShowPL7 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.txtPL6Popis = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.chkShowPL8 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkShowPL10 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkShowPL9 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.grdFormaUhrady = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me._Panel9_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._Panel9_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Panel9_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Panel9_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.mnZarovnatKusy = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.nmDelkaPolozky = New System.Windows.Forms.NumericUpDown
        Me.Label9 = New System.Windows.Forms.Label
        Me.nmZarovnavatCastky = New System.Windows.Forms.NumericUpDown
        Me.Label8 = New System.Windows.Forms.Label
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox
        Me.UltraTabControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.richZahlavi = New RichTextBoxSyntaxHighligtFT4000
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.richZapati = New RichTextBoxSyntaxHighligtFT4000
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel
        Me.RichPolozky = New RichTextBoxSyntaxHighligtFT4000
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.UltraTabPageControl23 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.GroupBox18 = New System.Windows.Forms.GroupBox
        Me.nmZarovnatKusyStorno = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.nmDelkaPolozkyStorno = New System.Windows.Forms.NumericUpDown
        Me.Label96 = New System.Windows.Forms.Label
        Me.nmZarovnavatCastkyStorno = New System.Windows.Forms.NumericUpDown
        Me.Label97 = New System.Windows.Forms.Label
        Me.UltraLabel75 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraGroupBox10 = New Infragistics.Win.Misc.UltraGroupBox
        Me.UltraTabControl12 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage14 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.richZahlaviStorno = New RichTextBoxSyntaxHighligtFT4000
        Me.richZapatiStorno = New RichTextBoxSyntaxHighligtFT4000
        Me.UltraLabel71 = New Infragistics.Win.Misc.UltraLabel
        Me.richPolozkyStorno = New RichTextBoxSyntaxHighligtFT4000
        Me.UltraLabel74 = New Infragistics.Win.Misc.UltraLabel
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.nmVkladDelkaUcelu = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.nmZarovnavatCastkyVklad = New System.Windows.Forms.NumericUpDown
        Me.Label85 = New System.Windows.Forms.Label
        Me.UltraGroupBox2 = New Infragistics.Win.Misc.UltraGroupBox
        Me.UltraTabControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage3 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.richZahlaviVklad = New RichTextBoxSyntaxHighligtFT4000
        Me.UltraLabel12 = New Infragistics.Win.Misc.UltraLabel
        Me.richZapatiVklad = New RichTextBoxSyntaxHighligtFT4000
        Me.UltraLabel13 = New Infragistics.Win.Misc.UltraLabel
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.UltraTabPageControl28 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.GroupBox16 = New System.Windows.Forms.GroupBox
        Me.nmVydejDelkaUcelu = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.nmZarovnavatCastkyVyber = New System.Windows.Forms.NumericUpDown
        Me.Label120 = New System.Windows.Forms.Label
        Me.UltraLabel65 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraGroupBox11 = New Infragistics.Win.Misc.UltraGroupBox
        Me.UltraTabControl14 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage13 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.richZahlaviVydej = New RichTextBoxSyntaxHighligtFT4000
        Me.richZapatiVydej = New RichTextBoxSyntaxHighligtFT4000
        Me.UltraLabel78 = New Infragistics.Win.Misc.UltraLabel
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.UltraTabPageControl55 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.GroupBox17 = New System.Windows.Forms.GroupBox
        Me.nmDelkaPolozkyUhrada = New System.Windows.Forms.NumericUpDown
        Me.Label128 = New System.Windows.Forms.Label
        Me.nmZarovnavatCastkyUhrada = New System.Windows.Forms.NumericUpDown
        Me.Label129 = New System.Windows.Forms.Label
        Me.UltraLabel82 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraGroupBox12 = New Infragistics.Win.Misc.UltraGroupBox
        Me.UltraTabControl15 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage15 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.richZahlaviUhrada = New RichTextBoxSyntaxHighligtFT4000
        Me.richZapatiUhrada = New RichTextBoxSyntaxHighligtFT4000
        Me.UltraLabel86 = New Infragistics.Win.Misc.UltraLabel
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.UltraTabPageControl16 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTextEditor7 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl14 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTextEditor5 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl15 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTextEditor6 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl17 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTextEditor8 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl21 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTextEditor14 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl19 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTextEditor12 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl20 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTextEditor13 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl22 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTextEditor15 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl33 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTextEditor28 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl31 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTextEditor26 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl32 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTextEditor27 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl34 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTextEditor29 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl38 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTextEditor35 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl36 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTextEditor33 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl37 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTextEditor34 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl39 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTextEditor36 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabSharedControlsPage4 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabPageControl12 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.UltraButton1 = New Infragistics.Win.Misc.UltraButton
        Me.UltraLabel17 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel18 = New Infragistics.Win.Misc.UltraLabel
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.UltraButton2 = New Infragistics.Win.Misc.UltraButton
        Me.UltraTextEditor1 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.UltraNumericEditor1 = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.UltraComboEditor1 = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label22 = New System.Windows.Forms.Label
        Me.UltraComboEditor2 = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label23 = New System.Windows.Forms.Label
        Me.UltraComboEditor3 = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.UltraComboEditor4 = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label26 = New System.Windows.Forms.Label
        Me.UltraComboEditor5 = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraComboEditor6 = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraTabPageControl13 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.RichTextBoxSyntaxHighligt1 = New RichTextBoxSyntaxHighligtFT4000
        Me.RichTextBoxSyntaxHighligt2 = New RichTextBoxSyntaxHighligtFT4000
        Me.UltraLabel19 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel20 = New Infragistics.Win.Misc.UltraLabel
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.UltraTextEditor2 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTextEditor3 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTextEditor4 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.Label30 = New System.Windows.Forms.Label
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown
        Me.Label33 = New System.Windows.Forms.Label
        Me.NumericUpDown4 = New System.Windows.Forms.NumericUpDown
        Me.Label34 = New System.Windows.Forms.Label
        Me.NumericUpDown5 = New System.Windows.Forms.NumericUpDown
        Me.Label35 = New System.Windows.Forms.Label
        Me.UltraLabel21 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraGroupBox3 = New Infragistics.Win.Misc.UltraGroupBox
        Me.UltraTabControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage5 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.RichTextBoxSyntaxHighligt3 = New RichTextBoxSyntaxHighligtFT4000
        Me.UltraLabel22 = New Infragistics.Win.Misc.UltraLabel
        Me.RichTextBoxSyntaxHighligt4 = New RichTextBoxSyntaxHighligtFT4000
        Me.UltraLabel23 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel24 = New Infragistics.Win.Misc.UltraLabel
        Me.RichTextBoxSyntaxHighligt5 = New RichTextBoxSyntaxHighligtFT4000
        Me.UltraLabel25 = New Infragistics.Win.Misc.UltraLabel
        Me.RichTextBoxSyntaxHighligt6 = New RichTextBoxSyntaxHighligtFT4000
        Me.UltraLabel26 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraTabPageControl18 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.RichTextBoxSyntaxHighligt7 = New RichTextBoxSyntaxHighligtFT4000
        Me.RichTextBoxSyntaxHighligt8 = New RichTextBoxSyntaxHighligtFT4000
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.UltraTextEditor9 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTextEditor10 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTextEditor11 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.NumericUpDown6 = New System.Windows.Forms.NumericUpDown
        Me.Label39 = New System.Windows.Forms.Label
        Me.NumericUpDown7 = New System.Windows.Forms.NumericUpDown
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.NumericUpDown8 = New System.Windows.Forms.NumericUpDown
        Me.Label42 = New System.Windows.Forms.Label
        Me.NumericUpDown9 = New System.Windows.Forms.NumericUpDown
        Me.Label43 = New System.Windows.Forms.Label
        Me.NumericUpDown10 = New System.Windows.Forms.NumericUpDown
        Me.Label44 = New System.Windows.Forms.Label
        Me.UltraLabel27 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel28 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel29 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraGroupBox4 = New Infragistics.Win.Misc.UltraGroupBox
        Me.UltraTabControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage6 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.RichTextBoxSyntaxHighligt9 = New RichTextBoxSyntaxHighligtFT4000
        Me.UltraLabel30 = New Infragistics.Win.Misc.UltraLabel
        Me.RichTextBoxSyntaxHighligt10 = New RichTextBoxSyntaxHighligtFT4000
        Me.UltraLabel31 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel32 = New Infragistics.Win.Misc.UltraLabel
        Me.RichTextBoxSyntaxHighligt11 = New RichTextBoxSyntaxHighligtFT4000
        Me.UltraLabel33 = New Infragistics.Win.Misc.UltraLabel
        Me.RichTextBoxSyntaxHighligt12 = New RichTextBoxSyntaxHighligtFT4000
        Me.UltraLabel34 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraTabPageControl24 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.RichTextBoxSyntaxHighligt13 = New RichTextBoxSyntaxHighligtFT4000
        Me.RichTextBoxSyntaxHighligt14 = New RichTextBoxSyntaxHighligtFT4000
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.UltraTextEditor16 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTextEditor17 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTextEditor18 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.NumericUpDown11 = New System.Windows.Forms.NumericUpDown
        Me.Label48 = New System.Windows.Forms.Label
        Me.NumericUpDown12 = New System.Windows.Forms.NumericUpDown
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.NumericUpDown13 = New System.Windows.Forms.NumericUpDown
        Me.Label51 = New System.Windows.Forms.Label
        Me.NumericUpDown14 = New System.Windows.Forms.NumericUpDown
        Me.Label52 = New System.Windows.Forms.Label
        Me.NumericUpDown15 = New System.Windows.Forms.NumericUpDown
        Me.Label53 = New System.Windows.Forms.Label
        Me.UltraLabel35 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel36 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel37 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel38 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraGroupBox5 = New Infragistics.Win.Misc.UltraGroupBox
        Me.UltraTabControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage7 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabPageControl25 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTextEditor19 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl26 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTextEditor20 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl27 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTextEditor21 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage8 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabPageControl29 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.UltraButton3 = New Infragistics.Win.Misc.UltraButton
        Me.UltraLabel39 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel40 = New Infragistics.Win.Misc.UltraLabel
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.UltraButton4 = New Infragistics.Win.Misc.UltraButton
        Me.UltraTextEditor22 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.UltraNumericEditor2 = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.UltraComboEditor7 = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label56 = New System.Windows.Forms.Label
        Me.UltraComboEditor8 = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label57 = New System.Windows.Forms.Label
        Me.UltraComboEditor9 = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.UltraComboEditor10 = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label60 = New System.Windows.Forms.Label
        Me.UltraComboEditor11 = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraComboEditor12 = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraTabPageControl30 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.RichTextBoxSyntaxHighligt15 = New RichTextBoxSyntaxHighligtFT4000
        Me.RichTextBoxSyntaxHighligt16 = New RichTextBoxSyntaxHighligtFT4000
        Me.UltraLabel41 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel42 = New Infragistics.Win.Misc.UltraLabel
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.UltraTextEditor23 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTextEditor24 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTextEditor25 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.NumericUpDown16 = New System.Windows.Forms.NumericUpDown
        Me.Label64 = New System.Windows.Forms.Label
        Me.NumericUpDown17 = New System.Windows.Forms.NumericUpDown
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.NumericUpDown18 = New System.Windows.Forms.NumericUpDown
        Me.Label67 = New System.Windows.Forms.Label
        Me.NumericUpDown19 = New System.Windows.Forms.NumericUpDown
        Me.Label68 = New System.Windows.Forms.Label
        Me.NumericUpDown20 = New System.Windows.Forms.NumericUpDown
        Me.Label69 = New System.Windows.Forms.Label
        Me.UltraLabel43 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraGroupBox6 = New Infragistics.Win.Misc.UltraGroupBox
        Me.UltraTabControl9 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage9 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.RichTextBoxSyntaxHighligt17 = New RichTextBoxSyntaxHighligtFT4000
        Me.UltraLabel44 = New Infragistics.Win.Misc.UltraLabel
        Me.RichTextBoxSyntaxHighligt18 = New RichTextBoxSyntaxHighligtFT4000
        Me.UltraLabel45 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel46 = New Infragistics.Win.Misc.UltraLabel
        Me.RichTextBoxSyntaxHighligt19 = New RichTextBoxSyntaxHighligtFT4000
        Me.UltraLabel47 = New Infragistics.Win.Misc.UltraLabel
        Me.RichTextBoxSyntaxHighligt20 = New RichTextBoxSyntaxHighligtFT4000
        Me.UltraLabel48 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraTabPageControl35 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.RichTextBoxSyntaxHighligt21 = New RichTextBoxSyntaxHighligtFT4000
        Me.RichTextBoxSyntaxHighligt22 = New RichTextBoxSyntaxHighligtFT4000
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.UltraTextEditor30 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTextEditor31 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTextEditor32 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.NumericUpDown21 = New System.Windows.Forms.NumericUpDown
        Me.Label73 = New System.Windows.Forms.Label
        Me.NumericUpDown22 = New System.Windows.Forms.NumericUpDown
        Me.Label74 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.NumericUpDown23 = New System.Windows.Forms.NumericUpDown
        Me.Label76 = New System.Windows.Forms.Label
        Me.NumericUpDown24 = New System.Windows.Forms.NumericUpDown
        Me.Label77 = New System.Windows.Forms.Label
        Me.NumericUpDown25 = New System.Windows.Forms.NumericUpDown
        Me.Label78 = New System.Windows.Forms.Label
        Me.UltraLabel49 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel50 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel51 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraGroupBox7 = New Infragistics.Win.Misc.UltraGroupBox
        Me.UltraTabControl10 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage10 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.RichTextBoxSyntaxHighligt23 = New RichTextBoxSyntaxHighligtFT4000
        Me.UltraLabel52 = New Infragistics.Win.Misc.UltraLabel
        Me.RichTextBoxSyntaxHighligt24 = New RichTextBoxSyntaxHighligtFT4000
        Me.UltraLabel53 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel54 = New Infragistics.Win.Misc.UltraLabel
        Me.RichTextBoxSyntaxHighligt25 = New RichTextBoxSyntaxHighligtFT4000
        Me.UltraLabel55 = New Infragistics.Win.Misc.UltraLabel
        Me.RichTextBoxSyntaxHighligt26 = New RichTextBoxSyntaxHighligtFT4000
        Me.UltraLabel56 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraTabPageControl40 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.RichTextBoxSyntaxHighligt27 = New RichTextBoxSyntaxHighligtFT4000
        Me.RichTextBoxSyntaxHighligt28 = New RichTextBoxSyntaxHighligtFT4000
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.UltraTextEditor37 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTextEditor38 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTextEditor39 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label79 = New System.Windows.Forms.Label
        Me.Label80 = New System.Windows.Forms.Label
        Me.Label81 = New System.Windows.Forms.Label
        Me.NumericUpDown26 = New System.Windows.Forms.NumericUpDown
        Me.Label82 = New System.Windows.Forms.Label
        Me.NumericUpDown27 = New System.Windows.Forms.NumericUpDown
        Me.Label98 = New System.Windows.Forms.Label
        Me.Label99 = New System.Windows.Forms.Label
        Me.NumericUpDown28 = New System.Windows.Forms.NumericUpDown
        Me.Label100 = New System.Windows.Forms.Label
        Me.NumericUpDown29 = New System.Windows.Forms.NumericUpDown
        Me.Label101 = New System.Windows.Forms.Label
        Me.NumericUpDown30 = New System.Windows.Forms.NumericUpDown
        Me.Label102 = New System.Windows.Forms.Label
        Me.UltraLabel57 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel58 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel59 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel60 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraGroupBox8 = New Infragistics.Win.Misc.UltraGroupBox
        Me.UltraTabControl11 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage11 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabPageControl41 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTextEditor40 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl43 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTextEditor41 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl44 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTextEditor42 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabControl8 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.GroupBox15 = New System.Windows.Forms.GroupBox
        Me.UltraTextEditor43 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTextEditor44 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTextEditor45 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label103 = New System.Windows.Forms.Label
        Me.Label104 = New System.Windows.Forms.Label
        Me.Label105 = New System.Windows.Forms.Label
        Me.NumericUpDown31 = New System.Windows.Forms.NumericUpDown
        Me.Label106 = New System.Windows.Forms.Label
        Me.NumericUpDown32 = New System.Windows.Forms.NumericUpDown
        Me.Label107 = New System.Windows.Forms.Label
        Me.Label108 = New System.Windows.Forms.Label
        Me.NumericUpDown33 = New System.Windows.Forms.NumericUpDown
        Me.Label109 = New System.Windows.Forms.Label
        Me.NumericUpDown34 = New System.Windows.Forms.NumericUpDown
        Me.Label110 = New System.Windows.Forms.Label
        Me.NumericUpDown35 = New System.Windows.Forms.NumericUpDown
        Me.Label111 = New System.Windows.Forms.Label
        Me.UltraLabel61 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel62 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel63 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel64 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraGroupBox9 = New Infragistics.Win.Misc.UltraGroupBox
        Me.UltraTabControl13 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage12 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabPageControl45 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTextEditor46 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl46 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTextEditor47 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl50 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTextEditor48 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.RichTextBoxSyntaxHighligt30 = New RichTextBoxSyntaxHighligtFT4000
        Me.RichTextBoxSyntaxHighligt29 = New RichTextBoxSyntaxHighligtFT4000
        Me.UltraTabPageControl5.SuspendLayout()
        CType(Me.txtZakladniInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.txtAdresy, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl60.SuspendLayout()
        CType(Me.txtPolozky, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.txtSouhrnDPH, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl10.SuspendLayout()
        CType(Me.txtDisplay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl48.SuspendLayout()
        CType(Me.txtZakladniInfoStorno, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl42.SuspendLayout()
        CType(Me.txtAdresyStorno, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl61.SuspendLayout()
        CType(Me.txtPoložkyStorno, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl47.SuspendLayout()
        CType(Me.txtSouhrnDPHStorno, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl49.SuspendLayout()
        CType(Me.txtDisplayStorno, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl9.SuspendLayout()
        CType(Me.txtZakladniInfoVklad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl11.SuspendLayout()
        CType(Me.txtGrafikaVklad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl53.SuspendLayout()
        CType(Me.txtZakladniInfoVyber, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl54.SuspendLayout()
        CType(Me.txtGrafikaVyber, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl58.SuspendLayout()
        CType(Me.txtZakladniInfoUhrada, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl56.SuspendLayout()
        CType(Me.txtAdresyUhrada, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl59.SuspendLayout()
        CType(Me.txtGrafikaUhrada, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl1.SuspendLayout()
        Me.set_Ctecka_Fill_Panel.SuspendLayout()
        CType(Me.txtFiskalName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboPL10Mena, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboPL9Mena, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboPL8Mena, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboPL7Mena, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboPL6Mena, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkShowPlatebniKarta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPL10Popis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkShowStravenky, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPL9Popis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkShowSeky, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPL8Popis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkShowPL6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPL7Popis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkShowPL7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPL6Popis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkShowPL8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkShowPL10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkShowPL9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl7.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel9.SuspendLayout()
        CType(Me.grdFormaUhrady, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.mnZarovnatKusy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmDelkaPolozky, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmZarovnavatCastky, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        CType(Me.UltraTabControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl2.SuspendLayout()
        Me.UltraTabPageControl23.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        CType(Me.nmZarovnatKusyStorno, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmDelkaPolozkyStorno, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmZarovnavatCastkyStorno, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox10.SuspendLayout()
        CType(Me.UltraTabControl12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl12.SuspendLayout()
        Me.UltraTabPageControl6.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.nmVkladDelkaUcelu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmZarovnavatCastkyVklad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox2.SuspendLayout()
        CType(Me.UltraTabControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl3.SuspendLayout()
        Me.UltraTabPageControl28.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        CType(Me.nmVydejDelkaUcelu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmZarovnavatCastkyVyber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox11.SuspendLayout()
        CType(Me.UltraTabControl14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl14.SuspendLayout()
        Me.UltraTabPageControl55.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        CType(Me.nmDelkaPolozkyUhrada, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmZarovnavatCastkyUhrada, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox12.SuspendLayout()
        CType(Me.UltraTabControl15, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl15.SuspendLayout()
        Me.UltraTabPageControl16.SuspendLayout()
        CType(Me.UltraTextEditor7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl14.SuspendLayout()
        CType(Me.UltraTextEditor5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl15.SuspendLayout()
        CType(Me.UltraTextEditor6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl17.SuspendLayout()
        CType(Me.UltraTextEditor8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl21.SuspendLayout()
        CType(Me.UltraTextEditor14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl19.SuspendLayout()
        CType(Me.UltraTextEditor12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl20.SuspendLayout()
        CType(Me.UltraTextEditor13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl22.SuspendLayout()
        CType(Me.UltraTextEditor15, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl33.SuspendLayout()
        CType(Me.UltraTextEditor28, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl31.SuspendLayout()
        CType(Me.UltraTextEditor26, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl32.SuspendLayout()
        CType(Me.UltraTextEditor27, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl34.SuspendLayout()
        CType(Me.UltraTextEditor29, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl38.SuspendLayout()
        CType(Me.UltraTextEditor35, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl36.SuspendLayout()
        CType(Me.UltraTextEditor33, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl37.SuspendLayout()
        CType(Me.UltraTextEditor34, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl39.SuspendLayout()
        CType(Me.UltraTextEditor36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        Me.UltraTabPageControl12.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.UltraTextEditor1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        CType(Me.UltraNumericEditor1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl13.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.UltraTextEditor2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTextEditor3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTextEditor4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox3.SuspendLayout()
        CType(Me.UltraTabControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl5.SuspendLayout()
        Me.UltraTabPageControl18.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        CType(Me.UltraTextEditor9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTextEditor10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTextEditor11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox4.SuspendLayout()
        CType(Me.UltraTabControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl6.SuspendLayout()
        Me.UltraTabPageControl24.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        CType(Me.UltraTextEditor16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTextEditor17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTextEditor18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTabControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl7.SuspendLayout()
        Me.UltraTabPageControl25.SuspendLayout()
        CType(Me.UltraTextEditor19, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl26.SuspendLayout()
        CType(Me.UltraTextEditor20, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl27.SuspendLayout()
        CType(Me.UltraTextEditor21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTabControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl4.SuspendLayout()
        Me.UltraTabPageControl29.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        CType(Me.UltraTextEditor22, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox11.SuspendLayout()
        CType(Me.UltraNumericEditor2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl30.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        CType(Me.UltraTextEditor23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTextEditor24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTextEditor25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox6.SuspendLayout()
        CType(Me.UltraTabControl9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl9.SuspendLayout()
        Me.UltraTabPageControl35.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        CType(Me.UltraTextEditor30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTextEditor31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTextEditor32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox7.SuspendLayout()
        CType(Me.UltraTabControl10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl10.SuspendLayout()
        Me.UltraTabPageControl40.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        CType(Me.UltraTextEditor37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTextEditor38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTextEditor39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTabControl11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl11.SuspendLayout()
        Me.UltraTabPageControl41.SuspendLayout()
        CType(Me.UltraTextEditor40, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl43.SuspendLayout()
        CType(Me.UltraTextEditor41, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl44.SuspendLayout()
        CType(Me.UltraTextEditor42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTabControl8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl8.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        CType(Me.UltraTextEditor43, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTextEditor44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTextEditor45, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTabControl13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl13.SuspendLayout()
        Me.UltraTabPageControl45.SuspendLayout()
        CType(Me.UltraTextEditor46, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl46.SuspendLayout()
        CType(Me.UltraTextEditor47, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl50.SuspendLayout()
        CType(Me.UltraTextEditor48, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'UltraTabPageControl5
        Me.UltraTabPageControl5.Controls.Add(Me.txtZakladniInfo)
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(1, 23)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(359, 356)
        'txtZakladniInfo
        Appearance57.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtZakladniInfo.Appearance = Appearance57
        Me.txtZakladniInfo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtZakladniInfo.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.txtZakladniInfo.Location = New System.Drawing.Point(21, 25)
        Me.txtZakladniInfo.Multiline = True
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
        Me.InitializeComponentPart7()
        Me.InitializeComponentPart8()
    End Sub
    End Class
End Namespace
