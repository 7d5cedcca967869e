Namespace Setting.ActiveXControls
Partial Class sctlSetFM520
    Inherits System.Windows.Forms.UserControl

    'Required by the Control Designer
    'It can be modified using the Control Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.txtZakladniInfo = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.txtAdresy = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.txtSouhrnDPH = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl10 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.txtGrafika = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl9 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.txtZakladniInfoKopie = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.txtAdresyKopie = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl8 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.txtSouhrnDPHKopie = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl11 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.txtGrafikaKopie = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl48 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.txtZakladniInfoStorno = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl42 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.txtAdresyStorno = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl47 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.txtSouhrnDPHStorno = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl49 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.txtGrafikaStorno = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.set_Ctecka_Fill_Panel = New System.Windows.Forms.Panel
        Me.copySettings = New Infragistics.Win.Misc.UltraButton
        Me.lblComputerName = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel76 = New Infragistics.Win.Misc.UltraLabel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnPrint = New Infragistics.Win.Misc.UltraButton
        Me.txtVolnytext = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.groupBox2 = New System.Windows.Forms.GroupBox
        Me.nmTimeOut = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.cboHandshake = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.label5 = New System.Windows.Forms.Label
        Me.cboData = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.label4 = New System.Windows.Forms.Label
        Me.cboStop = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.label3 = New System.Windows.Forms.Label
        Me.label2 = New System.Windows.Forms.Label
        Me.cboParity = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboBaud = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.cboPort = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.txtCelkovySoucetPo = New RichTextBoxSyntaxHighligt
        Me.txtCelkovySoucetPred = New RichTextBoxSyntaxHighligt
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.txtTretiRidiciZnak = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.txtDruhyRidiciZnak = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.txtPrvniRidiciZnak = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label91 = New System.Windows.Forms.Label
        Me.Label90 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.nmPocetRidicichZnaku = New System.Windows.Forms.NumericUpDown
        Me.Label89 = New System.Windows.Forms.Label
        Me.nmPosunPocetRadku = New System.Windows.Forms.NumericUpDown
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.nmImpulzOtevreniZasuvky = New System.Windows.Forms.NumericUpDown
        Me.Label10 = New System.Windows.Forms.Label
        Me.nmDelkaPolozky = New System.Windows.Forms.NumericUpDown
        Me.Label9 = New System.Windows.Forms.Label
        Me.nmZarovnavatCastky = New System.Windows.Forms.NumericUpDown
        Me.Label8 = New System.Windows.Forms.Label
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox
        Me.UltraTabControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.richZahlavi = New RichTextBoxSyntaxHighligt
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.richZapati = New RichTextBoxSyntaxHighligt
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel
        Me.RichSouhrnDPH = New RichTextBoxSyntaxHighligt
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.RichPolozky = New RichTextBoxSyntaxHighligt
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.txtCelkovySoucetPoKopie = New RichTextBoxSyntaxHighligt
        Me.txtCelkovySoucetPredKopie = New RichTextBoxSyntaxHighligt
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.txtTřetíRidiciZnakKopie = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.txtDruhýRidiciZnakKopie = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.txtPrvniRidiciZnakKopie = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.nmPocetRidicichZnakuKopie = New System.Windows.Forms.NumericUpDown
        Me.Label16 = New System.Windows.Forms.Label
        Me.nmPosunPocetRadkuKopie = New System.Windows.Forms.NumericUpDown
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.nmImpulzOtevreniZasuvkyKopie = New System.Windows.Forms.NumericUpDown
        Me.Label83 = New System.Windows.Forms.Label
        Me.nmDelkaPolozkyKopie = New System.Windows.Forms.NumericUpDown
        Me.Label84 = New System.Windows.Forms.Label
        Me.nmZarovnavatCastkyKopie = New System.Windows.Forms.NumericUpDown
        Me.Label85 = New System.Windows.Forms.Label
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel10 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel11 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraGroupBox2 = New Infragistics.Win.Misc.UltraGroupBox
        Me.UltraTabControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage3 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.richZahlaviKopie = New RichTextBoxSyntaxHighligt
        Me.UltraLabel12 = New Infragistics.Win.Misc.UltraLabel
        Me.richZapatiKopie = New RichTextBoxSyntaxHighligt
        Me.UltraLabel13 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel14 = New Infragistics.Win.Misc.UltraLabel
        Me.RichSouhrnDPHKopie = New RichTextBoxSyntaxHighligt
        Me.UltraLabel15 = New Infragistics.Win.Misc.UltraLabel
        Me.RichPolozkyKopie = New RichTextBoxSyntaxHighligt
        Me.UltraLabel16 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraTabPageControl23 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.txtCelkovySoucetPoStorno = New RichTextBoxSyntaxHighligt
        Me.txtCelkovySoucetPredStorno = New RichTextBoxSyntaxHighligt
        Me.GroupBox18 = New System.Windows.Forms.GroupBox
        Me.txtTretiRidiciZnakStorno = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.txtDruhyiRidiciZnakStorno = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.txtPrvniRidiciZnakStorno = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label86 = New System.Windows.Forms.Label
        Me.Label87 = New System.Windows.Forms.Label
        Me.Label88 = New System.Windows.Forms.Label
        Me.nmPocetRidicichZnakuStorno = New System.Windows.Forms.NumericUpDown
        Me.Label92 = New System.Windows.Forms.Label
        Me.nmPosunPocetRadkuStorno = New System.Windows.Forms.NumericUpDown
        Me.Label93 = New System.Windows.Forms.Label
        Me.Label94 = New System.Windows.Forms.Label
        Me.nmImpulzOtevreniZasuvkyStorno = New System.Windows.Forms.NumericUpDown
        Me.Label95 = New System.Windows.Forms.Label
        Me.nmDelkaPolozkyStorno = New System.Windows.Forms.NumericUpDown
        Me.Label96 = New System.Windows.Forms.Label
        Me.nmZarovnavatCastkyStorno = New System.Windows.Forms.NumericUpDown
        Me.Label97 = New System.Windows.Forms.Label
        Me.UltraLabel75 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel68 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel69 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel70 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraGroupBox10 = New Infragistics.Win.Misc.UltraGroupBox
        Me.UltraTabControl12 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage14 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.richZahlaviStorno = New RichTextBoxSyntaxHighligt
        Me.richZapatiStorno = New RichTextBoxSyntaxHighligt
        Me.UltraLabel71 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel72 = New Infragistics.Win.Misc.UltraLabel
        Me.richSouhrnDPHStorno = New RichTextBoxSyntaxHighligt
        Me.UltraLabel73 = New Infragistics.Win.Misc.UltraLabel
        Me.richPolozkyStorno = New RichTextBoxSyntaxHighligt
        Me.UltraLabel74 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraTabPageControl16 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTextEditor4 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl14 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTextEditor2 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl15 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTextEditor3 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl17 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTextEditor5 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl21 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTextEditor10 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl19 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTextEditor8 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl20 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTextEditor9 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl22 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTextEditor11 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl28 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTextEditor15 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl26 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTextEditor13 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl27 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTextEditor14 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl29 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTextEditor16 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl33 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTextEditor21 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl31 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTextEditor19 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl32 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTextEditor20 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl34 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTextEditor22 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl39 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTextEditor26 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl37 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTextEditor24 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl38 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTextEditor25 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl40 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTextEditor27 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl45 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTextEditor34 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl43 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTextEditor32 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl44 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTextEditor33 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl46 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTextEditor35 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabSharedControlsPage4 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabPageControl12 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.UltraCheckEditor1 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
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
        Me.RichTextBoxSyntaxHighligt1 = New RichTextBoxSyntaxHighligt
        Me.RichTextBoxSyntaxHighligt2 = New RichTextBoxSyntaxHighligt
        Me.UltraLabel17 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel18 = New Infragistics.Win.Misc.UltraLabel
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown
        Me.Label29 = New System.Windows.Forms.Label
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown
        Me.Label30 = New System.Windows.Forms.Label
        Me.NumericUpDown4 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown5 = New System.Windows.Forms.NumericUpDown
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.UltraLabel19 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraButton3 = New Infragistics.Win.Misc.UltraButton
        Me.UltraGroupBox3 = New Infragistics.Win.Misc.UltraGroupBox
        Me.UltraTabControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage5 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.RichTextBoxSyntaxHighligt3 = New RichTextBoxSyntaxHighligt
        Me.UltraLabel20 = New Infragistics.Win.Misc.UltraLabel
        Me.RichTextBoxSyntaxHighligt4 = New RichTextBoxSyntaxHighligt
        Me.UltraLabel21 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel22 = New Infragistics.Win.Misc.UltraLabel
        Me.RichTextBoxSyntaxHighligt5 = New RichTextBoxSyntaxHighligt
        Me.UltraLabel23 = New Infragistics.Win.Misc.UltraLabel
        Me.RichTextBoxSyntaxHighligt6 = New RichTextBoxSyntaxHighligt
        Me.UltraLabel24 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraTabPageControl18 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraLabel25 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel26 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraTextEditor6 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.NumericUpDown6 = New System.Windows.Forms.NumericUpDown
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.NumericUpDown7 = New System.Windows.Forms.NumericUpDown
        Me.Label35 = New System.Windows.Forms.Label
        Me.NumericUpDown8 = New System.Windows.Forms.NumericUpDown
        Me.Label36 = New System.Windows.Forms.Label
        Me.NumericUpDown9 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown10 = New System.Windows.Forms.NumericUpDown
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.UltraTextEditor7 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel27 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraButton4 = New Infragistics.Win.Misc.UltraButton
        Me.UltraGroupBox4 = New Infragistics.Win.Misc.UltraGroupBox
        Me.UltraTabControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage6 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.RichTextBoxSyntaxHighligt7 = New RichTextBoxSyntaxHighligt
        Me.UltraLabel28 = New Infragistics.Win.Misc.UltraLabel
        Me.RichTextBoxSyntaxHighligt8 = New RichTextBoxSyntaxHighligt
        Me.UltraLabel29 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel30 = New Infragistics.Win.Misc.UltraLabel
        Me.RichTextBoxSyntaxHighligt9 = New RichTextBoxSyntaxHighligt
        Me.UltraLabel31 = New Infragistics.Win.Misc.UltraLabel
        Me.RichTextBoxSyntaxHighligt10 = New RichTextBoxSyntaxHighligt
        Me.UltraLabel32 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraTabSharedControlsPage7 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabPageControl24 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.UltraCheckEditor2 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.UltraButton5 = New Infragistics.Win.Misc.UltraButton
        Me.UltraTextEditor12 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.UltraNumericEditor2 = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.UltraComboEditor7 = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label41 = New System.Windows.Forms.Label
        Me.UltraComboEditor8 = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label42 = New System.Windows.Forms.Label
        Me.UltraComboEditor9 = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.UltraComboEditor10 = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label45 = New System.Windows.Forms.Label
        Me.UltraComboEditor11 = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraComboEditor12 = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraTabPageControl25 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.RichTextBoxSyntaxHighligt11 = New RichTextBoxSyntaxHighligt
        Me.RichTextBoxSyntaxHighligt12 = New RichTextBoxSyntaxHighligt
        Me.UltraLabel33 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel34 = New Infragistics.Win.Misc.UltraLabel
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.NumericUpDown11 = New System.Windows.Forms.NumericUpDown
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.NumericUpDown12 = New System.Windows.Forms.NumericUpDown
        Me.Label48 = New System.Windows.Forms.Label
        Me.NumericUpDown13 = New System.Windows.Forms.NumericUpDown
        Me.Label49 = New System.Windows.Forms.Label
        Me.NumericUpDown14 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown15 = New System.Windows.Forms.NumericUpDown
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.UltraLabel35 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraButton6 = New Infragistics.Win.Misc.UltraButton
        Me.UltraGroupBox5 = New Infragistics.Win.Misc.UltraGroupBox
        Me.UltraTabControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage8 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.RichTextBoxSyntaxHighligt13 = New RichTextBoxSyntaxHighligt
        Me.UltraLabel36 = New Infragistics.Win.Misc.UltraLabel
        Me.RichTextBoxSyntaxHighligt14 = New RichTextBoxSyntaxHighligt
        Me.UltraLabel37 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel38 = New Infragistics.Win.Misc.UltraLabel
        Me.RichTextBoxSyntaxHighligt15 = New RichTextBoxSyntaxHighligt
        Me.UltraLabel39 = New Infragistics.Win.Misc.UltraLabel
        Me.RichTextBoxSyntaxHighligt16 = New RichTextBoxSyntaxHighligt
        Me.UltraLabel40 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraTabPageControl30 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraLabel41 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel42 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraTextEditor17 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.NumericUpDown16 = New System.Windows.Forms.NumericUpDown
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.NumericUpDown17 = New System.Windows.Forms.NumericUpDown
        Me.Label54 = New System.Windows.Forms.Label
        Me.NumericUpDown18 = New System.Windows.Forms.NumericUpDown
        Me.Label55 = New System.Windows.Forms.Label
        Me.NumericUpDown19 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown20 = New System.Windows.Forms.NumericUpDown
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.UltraTextEditor18 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel43 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraButton7 = New Infragistics.Win.Misc.UltraButton
        Me.UltraGroupBox6 = New Infragistics.Win.Misc.UltraGroupBox
        Me.UltraTabControl8 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage9 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.RichTextBoxSyntaxHighligt17 = New RichTextBoxSyntaxHighligt
        Me.UltraLabel44 = New Infragistics.Win.Misc.UltraLabel
        Me.RichTextBoxSyntaxHighligt18 = New RichTextBoxSyntaxHighligt
        Me.UltraLabel45 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel46 = New Infragistics.Win.Misc.UltraLabel
        Me.RichTextBoxSyntaxHighligt19 = New RichTextBoxSyntaxHighligt
        Me.UltraLabel47 = New Infragistics.Win.Misc.UltraLabel
        Me.RichTextBoxSyntaxHighligt20 = New RichTextBoxSyntaxHighligt
        Me.UltraLabel48 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraTabControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage10 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabPageControl35 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.UltraCheckEditor3 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.UltraButton8 = New Infragistics.Win.Misc.UltraButton
        Me.UltraTextEditor23 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.UltraNumericEditor3 = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.UltraComboEditor13 = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label60 = New System.Windows.Forms.Label
        Me.UltraComboEditor14 = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label61 = New System.Windows.Forms.Label
        Me.UltraComboEditor15 = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.UltraComboEditor16 = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label64 = New System.Windows.Forms.Label
        Me.UltraComboEditor17 = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraComboEditor18 = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraTabPageControl36 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.RichTextBoxSyntaxHighligt21 = New RichTextBoxSyntaxHighligt
        Me.RichTextBoxSyntaxHighligt22 = New RichTextBoxSyntaxHighligt
        Me.UltraLabel49 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel50 = New Infragistics.Win.Misc.UltraLabel
        Me.GroupBox15 = New System.Windows.Forms.GroupBox
        Me.NumericUpDown21 = New System.Windows.Forms.NumericUpDown
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.NumericUpDown22 = New System.Windows.Forms.NumericUpDown
        Me.Label67 = New System.Windows.Forms.Label
        Me.NumericUpDown23 = New System.Windows.Forms.NumericUpDown
        Me.Label68 = New System.Windows.Forms.Label
        Me.NumericUpDown24 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown25 = New System.Windows.Forms.NumericUpDown
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.UltraLabel51 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraButton9 = New Infragistics.Win.Misc.UltraButton
        Me.UltraGroupBox7 = New Infragistics.Win.Misc.UltraGroupBox
        Me.UltraTabControl9 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage11 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.RichTextBoxSyntaxHighligt23 = New RichTextBoxSyntaxHighligt
        Me.UltraLabel52 = New Infragistics.Win.Misc.UltraLabel
        Me.RichTextBoxSyntaxHighligt24 = New RichTextBoxSyntaxHighligt
        Me.UltraLabel53 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel54 = New Infragistics.Win.Misc.UltraLabel
        Me.RichTextBoxSyntaxHighligt25 = New RichTextBoxSyntaxHighligt
        Me.UltraLabel55 = New Infragistics.Win.Misc.UltraLabel
        Me.RichTextBoxSyntaxHighligt26 = New RichTextBoxSyntaxHighligt
        Me.UltraLabel56 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraTabPageControl41 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraLabel57 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel58 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraTextEditor28 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.GroupBox16 = New System.Windows.Forms.GroupBox
        Me.NumericUpDown26 = New System.Windows.Forms.NumericUpDown
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.NumericUpDown27 = New System.Windows.Forms.NumericUpDown
        Me.Label73 = New System.Windows.Forms.Label
        Me.NumericUpDown28 = New System.Windows.Forms.NumericUpDown
        Me.Label74 = New System.Windows.Forms.Label
        Me.NumericUpDown29 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown30 = New System.Windows.Forms.NumericUpDown
        Me.Label75 = New System.Windows.Forms.Label
        Me.Label76 = New System.Windows.Forms.Label
        Me.UltraTextEditor29 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel59 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraButton10 = New Infragistics.Win.Misc.UltraButton
        Me.UltraGroupBox8 = New Infragistics.Win.Misc.UltraGroupBox
        Me.UltraTabControl10 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage12 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraLabel60 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel61 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraTextEditor30 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.GroupBox17 = New System.Windows.Forms.GroupBox
        Me.NumericUpDown31 = New System.Windows.Forms.NumericUpDown
        Me.Label77 = New System.Windows.Forms.Label
        Me.Label78 = New System.Windows.Forms.Label
        Me.NumericUpDown32 = New System.Windows.Forms.NumericUpDown
        Me.Label79 = New System.Windows.Forms.Label
        Me.NumericUpDown33 = New System.Windows.Forms.NumericUpDown
        Me.Label80 = New System.Windows.Forms.Label
        Me.NumericUpDown34 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown35 = New System.Windows.Forms.NumericUpDown
        Me.Label81 = New System.Windows.Forms.Label
        Me.Label82 = New System.Windows.Forms.Label
        Me.UltraTextEditor31 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel62 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraButton11 = New Infragistics.Win.Misc.UltraButton
        Me.UltraGroupBox9 = New Infragistics.Win.Misc.UltraGroupBox
        Me.UltraTabControl11 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage13 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraLabel63 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel64 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel65 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel66 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel67 = New Infragistics.Win.Misc.UltraLabel
        Me.RichTextBoxSyntaxHighligt27 = New RichTextBoxSyntaxHighligt
        Me.RichTextBoxSyntaxHighligt28 = New RichTextBoxSyntaxHighligt
        Me.RichTextBoxSyntaxHighligt29 = New RichTextBoxSyntaxHighligt
        Me.RichTextBoxSyntaxHighligt30 = New RichTextBoxSyntaxHighligt
        Me.UltraTabPageControl5.SuspendLayout()
        CType(Me.txtZakladniInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.txtAdresy, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.txtSouhrnDPH, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl10.SuspendLayout()
        CType(Me.txtGrafika, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl9.SuspendLayout()
        CType(Me.txtZakladniInfoKopie, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl7.SuspendLayout()
        CType(Me.txtAdresyKopie, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl8.SuspendLayout()
        CType(Me.txtSouhrnDPHKopie, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl11.SuspendLayout()
        CType(Me.txtGrafikaKopie, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl48.SuspendLayout()
        CType(Me.txtZakladniInfoStorno, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl42.SuspendLayout()
        CType(Me.txtAdresyStorno, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl47.SuspendLayout()
        CType(Me.txtSouhrnDPHStorno, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl49.SuspendLayout()
        CType(Me.txtGrafikaStorno, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl1.SuspendLayout()
        Me.set_Ctecka_Fill_Panel.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.txtVolnytext, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupBox2.SuspendLayout()
        CType(Me.nmTimeOut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboHandshake, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboStop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboParity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboBaud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboPort, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.txtTretiRidiciZnak, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDruhyRidiciZnak, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPrvniRidiciZnak, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmPocetRidicichZnaku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmPosunPocetRadku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmImpulzOtevreniZasuvky, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmDelkaPolozky, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmZarovnavatCastky, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        CType(Me.UltraTabControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl2.SuspendLayout()
        Me.UltraTabPageControl6.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.txtTřetíRidiciZnakKopie, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDruhýRidiciZnakKopie, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPrvniRidiciZnakKopie, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmPocetRidicichZnakuKopie, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmPosunPocetRadkuKopie, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmImpulzOtevreniZasuvkyKopie, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmDelkaPolozkyKopie, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmZarovnavatCastkyKopie, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox2.SuspendLayout()
        CType(Me.UltraTabControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl3.SuspendLayout()
        Me.UltraTabPageControl23.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        CType(Me.txtTretiRidiciZnakStorno, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDruhyiRidiciZnakStorno, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPrvniRidiciZnakStorno, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmPocetRidicichZnakuStorno, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmPosunPocetRadkuStorno, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmImpulzOtevreniZasuvkyStorno, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmDelkaPolozkyStorno, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmZarovnavatCastkyStorno, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox10.SuspendLayout()
        CType(Me.UltraTabControl12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl12.SuspendLayout()
        Me.UltraTabPageControl16.SuspendLayout()
        CType(Me.UltraTextEditor4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl14.SuspendLayout()
        CType(Me.UltraTextEditor2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl15.SuspendLayout()
        CType(Me.UltraTextEditor3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl17.SuspendLayout()
        CType(Me.UltraTextEditor5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl21.SuspendLayout()
        CType(Me.UltraTextEditor10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl19.SuspendLayout()
        CType(Me.UltraTextEditor8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl20.SuspendLayout()
        CType(Me.UltraTextEditor9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl22.SuspendLayout()
        CType(Me.UltraTextEditor11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl28.SuspendLayout()
        CType(Me.UltraTextEditor15, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl26.SuspendLayout()
        CType(Me.UltraTextEditor13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl27.SuspendLayout()
        CType(Me.UltraTextEditor14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl29.SuspendLayout()
        CType(Me.UltraTextEditor16, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl33.SuspendLayout()
        CType(Me.UltraTextEditor21, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl31.SuspendLayout()
        CType(Me.UltraTextEditor19, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl32.SuspendLayout()
        CType(Me.UltraTextEditor20, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl34.SuspendLayout()
        CType(Me.UltraTextEditor22, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl39.SuspendLayout()
        CType(Me.UltraTextEditor26, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl37.SuspendLayout()
        CType(Me.UltraTextEditor24, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl38.SuspendLayout()
        CType(Me.UltraTextEditor25, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl40.SuspendLayout()
        CType(Me.UltraTextEditor27, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl45.SuspendLayout()
        CType(Me.UltraTextEditor34, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl43.SuspendLayout()
        CType(Me.UltraTextEditor32, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl44.SuspendLayout()
        CType(Me.UltraTextEditor33, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl46.SuspendLayout()
        CType(Me.UltraTextEditor35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        Me.UltraTabPageControl12.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.UltraCheckEditor1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.UltraTextEditor6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox8.SuspendLayout()
        CType(Me.NumericUpDown6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTextEditor7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox4.SuspendLayout()
        CType(Me.UltraTabControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl6.SuspendLayout()
        Me.UltraTabPageControl24.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.UltraCheckEditor2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox9.SuspendLayout()
        CType(Me.UltraTextEditor12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox10.SuspendLayout()
        CType(Me.UltraNumericEditor2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl25.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        CType(Me.NumericUpDown11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox5.SuspendLayout()
        CType(Me.UltraTabControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl7.SuspendLayout()
        Me.UltraTabPageControl30.SuspendLayout()
        CType(Me.UltraTextEditor17, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox12.SuspendLayout()
        CType(Me.NumericUpDown16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTextEditor18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox6.SuspendLayout()
        CType(Me.UltraTabControl8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl8.SuspendLayout()
        CType(Me.UltraTabControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl4.SuspendLayout()
        Me.UltraTabPageControl35.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.UltraCheckEditor3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox13.SuspendLayout()
        CType(Me.UltraTextEditor23, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox14.SuspendLayout()
        CType(Me.UltraNumericEditor3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor18, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl36.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        CType(Me.NumericUpDown21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox7.SuspendLayout()
        CType(Me.UltraTabControl9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl9.SuspendLayout()
        Me.UltraTabPageControl41.SuspendLayout()
        CType(Me.UltraTextEditor28, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox16.SuspendLayout()
        CType(Me.NumericUpDown26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTextEditor29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTabControl10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTextEditor30, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox17.SuspendLayout()
        CType(Me.NumericUpDown31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTextEditor31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox9.SuspendLayout()
        CType(Me.UltraTabControl11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl11.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Controls.Add(Me.txtZakladniInfo)
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(1, 23)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(359, 356)
        '
        'txtZakladniInfo
        '
        Appearance2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtZakladniInfo.Appearance = Appearance2
        Me.txtZakladniInfo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtZakladniInfo.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.txtZakladniInfo.Location = New System.Drawing.Point(21, 25)
        Me.txtZakladniInfo.Multiline = True
        Me.txtZakladniInfo.Name = "txtZakladniInfo"
        Me.txtZakladniInfo.ReadOnly = True
        Me.txtZakladniInfo.Size = New System.Drawing.Size(305, 314)
        Me.txtZakladniInfo.TabIndex = 0
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.txtAdresy)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(359, 356)
        '
        'txtAdresy
        '
        Appearance37.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtAdresy.Appearance = Appearance37
        Me.txtAdresy.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtAdresy.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.txtAdresy.Location = New System.Drawing.Point(27, 25)
        Me.txtAdresy.Multiline = True
        Me.txtAdresy.Name = "txtAdresy"
        Me.txtAdresy.ReadOnly = True
        Me.txtAdresy.Size = New System.Drawing.Size(305, 313)
        Me.txtAdresy.TabIndex = 1
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.txtSouhrnDPH)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(359, 356)
        '
        'txtSouhrnDPH
        '
        Appearance38.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtSouhrnDPH.Appearance = Appearance38
        Me.txtSouhrnDPH.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtSouhrnDPH.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.txtSouhrnDPH.Location = New System.Drawing.Point(27, 25)
        Me.txtSouhrnDPH.Multiline = True
        Me.txtSouhrnDPH.Name = "txtSouhrnDPH"
        Me.txtSouhrnDPH.ReadOnly = True
        Me.txtSouhrnDPH.Size = New System.Drawing.Size(305, 303)
        Me.txtSouhrnDPH.TabIndex = 1
        '
        'UltraTabPageControl10
        '
        Me.UltraTabPageControl10.Controls.Add(Me.txtGrafika)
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
