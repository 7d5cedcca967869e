Partial Class Add_Doprava_Polozka
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblNahled As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmPocet As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtSufix As System.Windows.Forms.TextBox
    Friend WithEvents txtPrefix As System.Windows.Forms.TextBox
    Friend WithEvents txtKonec As System.Windows.Forms.TextBox
    Friend WithEvents txtPocatek As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtPocetKonec As System.Windows.Forms.TextBox
    Friend WithEvents chkAdresniStitek As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkPostovniPoukazka As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lbl2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboAdresniStitek As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cboPostovniPoukazka As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cboNakladovyList As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtAdresa As System.Windows.Forms.TextBox
    Friend WithEvents chkOnline As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chk_UseCR As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents txtRTSvozDepoKodZeme As System.Windows.Forms.TextBox
    Friend WithEvents txtRTSvozTrasa As System.Windows.Forms.TextBox
    Friend WithEvents txtRTSvozDepo As System.Windows.Forms.TextBox
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtCP_DruhZasilky As System.Windows.Forms.TextBox
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtCP_DruhCarovehoKodu As System.Windows.Forms.TextBox
    Friend WithEvents txtCP_Podavatel As System.Windows.Forms.TextBox
    Friend WithEvents txtCP_SbernaPosta As System.Windows.Forms.TextBox
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraTabControl2 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl7 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents nmCP_CastkaVyplatneho_Prevodem As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents txtCP_KodySluzebPrevodem As System.Windows.Forms.TextBox
    Friend WithEvents UltraLabel10 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraTabPageControl8 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents nmCP_CastkaVyplatneho_Dobirka As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents txtCP_KodySluzebDobirka As System.Windows.Forms.TextBox
    Friend WithEvents UltraLabel11 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel12 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraTabPageControl9 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents txtCP_KodAviza As System.Windows.Forms.TextBox
    Friend WithEvents UltraLabel13 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmCP_UdanaCena As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents UltraLabel14 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents tbPhones_Customer As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage3 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage4 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl10 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl11 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl12 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl23 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl24 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl13 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel15 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents chkRozvoz As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel16 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboRidic As Infragistics.Win.UltraWinEditors.UltraComboEditor
#Region "Podpora kód pro Designer - nemìnit !"
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab9 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab8 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab7 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.UltraTabPageControl9 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.nmCP_UdanaCena = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.UltraLabel14 = New Infragistics.Win.Misc.UltraLabel
        Me.txtCP_KodAviza = New System.Windows.Forms.TextBox
        Me.UltraLabel13 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.nmCP_CastkaVyplatneho_Prevodem = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.txtCP_KodySluzebPrevodem = New System.Windows.Forms.TextBox
        Me.UltraLabel10 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraTabPageControl8 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.nmCP_CastkaVyplatneho_Dobirka = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.txtCP_KodySluzebDobirka = New System.Windows.Forms.TextBox
        Me.UltraLabel11 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel12 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraTabPageControl10 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.TxtNazev = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.TxtPoznamka = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label7 = New Infragistics.Win.Misc.UltraLabel
        Me.Label13 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraTabPageControl12 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.chk_UseCR = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.txtPocetKonec = New System.Windows.Forms.TextBox
        Me.Label4 = New Infragistics.Win.Misc.UltraLabel
        Me.Label10 = New Infragistics.Win.Misc.UltraLabel
        Me.Label5 = New Infragistics.Win.Misc.UltraLabel
        Me.lblNahled = New Infragistics.Win.Misc.UltraLabel
        Me.Label6 = New Infragistics.Win.Misc.UltraLabel
        Me.nmPocet = New System.Windows.Forms.NumericUpDown
        Me.Label8 = New Infragistics.Win.Misc.UltraLabel
        Me.txtSufix = New System.Windows.Forms.TextBox
        Me.Label9 = New Infragistics.Win.Misc.UltraLabel
        Me.txtPrefix = New System.Windows.Forms.TextBox
        Me.txtPocatek = New System.Windows.Forms.TextBox
        Me.txtKonec = New System.Windows.Forms.TextBox
        Me.UltraTabPageControl11 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.cboAdresniStitek = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.cboNakladovyList = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.cboPostovniPoukazka = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.chkPostovniPoukazka = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkAdresniStitek = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.lbl3 = New Infragistics.Win.Misc.UltraLabel
        Me.lbl1 = New Infragistics.Win.Misc.UltraLabel
        Me.lbl2 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraTabPageControl23 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.chkOnline = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.Label1 = New Infragistics.Win.Misc.UltraLabel
        Me.Label2 = New Infragistics.Win.Misc.UltraLabel
        Me.txtAdresa = New System.Windows.Forms.TextBox
        Me.UltraTabPageControl24 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.txtRTSvozDepoKodZeme = New System.Windows.Forms.TextBox
        Me.txtRTSvozDepo = New System.Windows.Forms.TextBox
        Me.txtRTSvozTrasa = New System.Windows.Forms.TextBox
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraTabPageControl13 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraTabControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel
        Me.txtCP_DruhZasilky = New System.Windows.Forms.TextBox
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel
        Me.txtCP_DruhCarovehoKodu = New System.Windows.Forms.TextBox
        Me.txtCP_SbernaPosta = New System.Windows.Forms.TextBox
        Me.txtCP_Podavatel = New System.Windows.Forms.TextBox
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton
        Me.tbPhones_Customer = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage3 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabSharedControlsPage4 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.UltraLabel15 = New Infragistics.Win.Misc.UltraLabel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.chkRozvoz = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraLabel16 = New Infragistics.Win.Misc.UltraLabel
        Me.cboRidic = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraTabPageControl9.SuspendLayout()
        CType(Me.nmCP_UdanaCena, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl7.SuspendLayout()
        CType(Me.nmCP_CastkaVyplatneho_Prevodem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl8.SuspendLayout()
        CType(Me.nmCP_CastkaVyplatneho_Dobirka, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl10.SuspendLayout()
        CType(Me.TxtNazev, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtPoznamka, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl12.SuspendLayout()
        CType(Me.chk_UseCR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmPocet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl11.SuspendLayout()
        CType(Me.cboAdresniStitek, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboNakladovyList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboPostovniPoukazka, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPostovniPoukazka, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAdresniStitek, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl23.SuspendLayout()
        CType(Me.chkOnline, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl24.SuspendLayout()
        Me.UltraTabPageControl13.SuspendLayout()
        CType(Me.UltraTabControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl2.SuspendLayout()
        CType(Me.tbPhones_Customer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbPhones_Customer.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.chkRozvoz, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboRidic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraTabPageControl9
        '
        Me.UltraTabPageControl9.Controls.Add(Me.nmCP_UdanaCena)
        Me.UltraTabPageControl9.Controls.Add(Me.UltraLabel14)
        Me.UltraTabPageControl9.Controls.Add(Me.txtCP_KodAviza)
        Me.UltraTabPageControl9.Controls.Add(Me.UltraLabel13)
        Me.UltraTabPageControl9.Location = New System.Drawing.Point(1, 23)
        Me.UltraTabPageControl9.Name = "UltraTabPageControl9"
        Me.UltraTabPageControl9.Size = New System.Drawing.Size(532, 146)
        '
        'nmCP_UdanaCena
        '
        Me.nmCP_UdanaCena.Location = New System.Drawing.Point(199, 44)
        Me.nmCP_UdanaCena.Name = "nmCP_UdanaCena"
        Me.nmCP_UdanaCena.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nmCP_UdanaCena.Size = New System.Drawing.Size(171, 21)
        Me.nmCP_UdanaCena.TabIndex = 320
        '
        'UltraLabel14
        '
        Appearance17.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel14.Appearance = Appearance17
        Me.UltraLabel14.AutoSize = True
        Me.UltraLabel14.Location = New System.Drawing.Point(12, 44)
        Me.UltraLabel14.Name = "UltraLabel14"
        Me.UltraLabel14.Size = New System.Drawing.Size(120, 14)
        Me.UltraLabel14.TabIndex = 319
        Me.UltraLabel14.Tag = ""
        Me.UltraLabel14.Text = "Udávaná cena zásilky :"
        '
        'txtCP_KodAviza
        '
        Me.txtCP_KodAviza.Location = New System.Drawing.Point(198, 14)
        Me.txtCP_KodAviza.Name = "txtCP_KodAviza"
        Me.txtCP_KodAviza.Size = New System.Drawing.Size(171, 20)
        Me.txtCP_KodAviza.TabIndex = 318
        '
        'UltraLabel13
        '
        Appearance21.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel13.Appearance = Appearance21
        Me.UltraLabel13.AutoSize = True
        Me.UltraLabel13.Location = New System.Drawing.Point(12, 19)
        Me.UltraLabel13.Name = "UltraLabel13"
        Me.UltraLabel13.Size = New System.Drawing.Size(165, 14)
        Me.UltraLabel13.TabIndex = 317
        Me.UltraLabel13.Tag = ""
        Me.UltraLabel13.Text = "Kód služby (avizovaná zásilka) :"
        '
        'UltraTabPageControl7
        '
        Me.UltraTabPageControl7.Controls.Add(Me.nmCP_CastkaVyplatneho_Prevodem)
        Me.UltraTabPageControl7.Controls.Add(Me.txtCP_KodySluzebPrevodem)
        Me.UltraTabPageControl7.Controls.Add(Me.UltraLabel10)
        Me.UltraTabPageControl7.Controls.Add(Me.UltraLabel9)
        Me.UltraTabPageControl7.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl7.Name = "UltraTabPageControl7"
        Me.UltraTabPageControl7.Size = New System.Drawing.Size(455, 146)
        '
        'nmCP_CastkaVyplatneho_Prevodem
        '
        Me.nmCP_CastkaVyplatneho_Prevodem.Location = New System.Drawing.Point(199, 44)
        Me.nmCP_CastkaVyplatneho_Prevodem.Name = "nmCP_CastkaVyplatneho_Prevodem"
        Me.nmCP_CastkaVyplatneho_Prevodem.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nmCP_CastkaVyplatneho_Prevodem.Size = New System.Drawing.Size(171, 21)
        Me.nmCP_CastkaVyplatneho_Prevodem.TabIndex = 318
        '
        'txtCP_KodySluzebPrevodem
        '
        Me.txtCP_KodySluzebPrevodem.Location = New System.Drawing.Point(199, 14)
        Me.txtCP_KodySluzebPrevodem.Name = "txtCP_KodySluzebPrevodem"
        Me.txtCP_KodySluzebPrevodem.Size = New System.Drawing.Size(171, 20)
        Me.txtCP_KodySluzebPrevodem.TabIndex = 316
        '
        'UltraLabel10
        '
        Appearance22.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel10.Appearance = Appearance22
        Me.UltraLabel10.AutoSize = True
        Me.UltraLabel10.Location = New System.Drawing.Point(12, 19)
        Me.UltraLabel10.Name = "UltraLabel10"
        Me.UltraLabel10.Size = New System.Drawing.Size(72, 14)
        Me.UltraLabel10.TabIndex = 314
        Me.UltraLabel10.Tag = ""
        Me.UltraLabel10.Text = "Kódy služeb :"
        '
        'UltraLabel9
        '
        Appearance7.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel9.Appearance = Appearance7
        Me.UltraLabel9.AutoSize = True
        Me.UltraLabel9.Location = New System.Drawing.Point(12, 44)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(103, 14)
        Me.UltraLabel9.TabIndex = 315
        Me.UltraLabel9.Tag = ""
        Me.UltraLabel9.Text = "Částka vyplatného :"
        '
        'UltraTabPageControl8
        '
        Me.UltraTabPageControl8.Controls.Add(Me.nmCP_CastkaVyplatneho_Dobirka)
        Me.UltraTabPageControl8.Controls.Add(Me.txtCP_KodySluzebDobirka)
        Me.UltraTabPageControl8.Controls.Add(Me.UltraLabel11)
        Me.UltraTabPageControl8.Controls.Add(Me.UltraLabel12)
        Me.UltraTabPageControl8.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl8.Name = "UltraTabPageControl8"
        Me.UltraTabPageControl8.Size = New System.Drawing.Size(455, 146)
        '
        'nmCP_CastkaVyplatneho_Dobirka
        '
        Me.nmCP_CastkaVyplatneho_Dobirka.Location = New System.Drawing.Point(199, 44)
        Me.nmCP_CastkaVyplatneho_Dobirka.Name = "nmCP_CastkaVyplatneho_Dobirka"
        Me.nmCP_CastkaVyplatneho_Dobirka.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nmCP_CastkaVyplatneho_Dobirka.Size = New System.Drawing.Size(171, 21)
        Me.nmCP_CastkaVyplatneho_Dobirka.TabIndex = 322
        '
        'txtCP_KodySluzebDobirka
        '
        Me.txtCP_KodySluzebDobirka.Location = New System.Drawing.Point(199, 14)
        Me.txtCP_KodySluzebDobirka.Name = "txtCP_KodySluzebDobirka"
        Me.txtCP_KodySluzebDobirka.Size = New System.Drawing.Size(171, 20)
        Me.txtCP_KodySluzebDobirka.TabIndex = 321
        '
        'UltraLabel11
        '
        Appearance24.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel11.Appearance = Appearance24
        Me.UltraLabel11.AutoSize = True
        Me.UltraLabel11.Location = New System.Drawing.Point(12, 19)
        Me.UltraLabel11.Name = "UltraLabel11"
        Me.UltraLabel11.Size = New System.Drawing.Size(72, 14)
        Me.UltraLabel11.TabIndex = 319
        Me.UltraLabel11.Tag = ""
        Me.UltraLabel11.Text = "Kódy služeb :"
        '
        'UltraLabel12
        '
        Appearance8.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel12.Appearance = Appearance8
        Me.UltraLabel12.AutoSize = True
        Me.UltraLabel12.Location = New System.Drawing.Point(12, 44)
        Me.UltraLabel12.Name = "UltraLabel12"
        Me.UltraLabel12.Size = New System.Drawing.Size(103, 14)
        Me.UltraLabel12.TabIndex = 320
        Me.UltraLabel12.Tag = ""
        Me.UltraLabel12.Text = "Částka vyplatného :"
        '
        'UltraTabPageControl10
        '
        Me.UltraTabPageControl10.Controls.Add(Me.UltraLabel16)
        Me.UltraTabPageControl10.Controls.Add(Me.cboRidic)
        Me.UltraTabPageControl10.Controls.Add(Me.chkRozvoz)
        Me.UltraTabPageControl10.Controls.Add(Me.TxtNazev)
        Me.UltraTabPageControl10.Controls.Add(Me.TxtPoznamka)
        Me.UltraTabPageControl10.Controls.Add(Me.Label7)
        Me.UltraTabPageControl10.Controls.Add(Me.Label13)
        Me.UltraTabPageControl10.Location = New System.Drawing.Point(1, 34)
        Me.UltraTabPageControl10.Name = "UltraTabPageControl10"
        Me.UltraTabPageControl10.Size = New System.Drawing.Size(546, 338)
        '
        'TxtNazev
        '
        Me.TxtNazev.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.TxtNazev.Location = New System.Drawing.Point(131, 14)
        Me.TxtNazev.Name = "TxtNazev"
        Me.TxtNazev.Size = New System.Drawing.Size(387, 19)
        Me.TxtNazev.TabIndex = 295
        '
        'TxtPoznamka
        '
        Me.TxtPoznamka.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.TxtPoznamka.Location = New System.Drawing.Point(131, 36)
        Me.TxtPoznamka.Multiline = True
        Me.TxtPoznamka.Name = "TxtPoznamka"
        Me.TxtPoznamka.Size = New System.Drawing.Size(387, 65)
        Me.TxtPoznamka.TabIndex = 291
        '
        'Label7
        '
        Appearance2.TextHAlignAsString = "Right"
        Me.Label7.Appearance = Appearance2
        Me.Label7.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(15, 14)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(114, 19)
        Me.Label7.TabIndex = 296
        Me.Label7.Tag = "<LS:1395#>"
        Me.Label7.Text = "Název :"
        '
        'Label13
        '
        Appearance3.TextHAlignAsString = "Right"
        Me.Label13.Appearance = Appearance3
        Me.Label13.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(15, 38)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(114, 19)
        Me.Label13.TabIndex = 294
        Me.Label13.Tag = "<LS:1396#>"
        Me.Label13.Text = "Poznámka :"
        '
        'UltraTabPageControl12
        '
        Me.UltraTabPageControl12.Controls.Add(Me.chk_UseCR)
        Me.UltraTabPageControl12.Controls.Add(Me.txtPocetKonec)
        Me.UltraTabPageControl12.Controls.Add(Me.Label4)
        Me.UltraTabPageControl12.Controls.Add(Me.Label10)
        Me.UltraTabPageControl12.Controls.Add(Me.Label5)
        Me.UltraTabPageControl12.Controls.Add(Me.lblNahled)
        Me.UltraTabPageControl12.Controls.Add(Me.Label6)
        Me.UltraTabPageControl12.Controls.Add(Me.nmPocet)
        Me.UltraTabPageControl12.Controls.Add(Me.Label8)
        Me.UltraTabPageControl12.Controls.Add(Me.txtSufix)
        Me.UltraTabPageControl12.Controls.Add(Me.Label9)
        Me.UltraTabPageControl12.Controls.Add(Me.txtPrefix)
        Me.UltraTabPageControl12.Controls.Add(Me.txtPocatek)
        Me.UltraTabPageControl12.Controls.Add(Me.txtKonec)
        Me.UltraTabPageControl12.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl12.Name = "UltraTabPageControl12"
        Me.UltraTabPageControl12.Padding = New System.Windows.Forms.Padding(5)
        Me.UltraTabPageControl12.Size = New System.Drawing.Size(546, 338)
        '
        'chk_UseCR
        '
        Me.chk_UseCR.Location = New System.Drawing.Point(15, 15)
        Me.chk_UseCR.Name = "chk_UseCR"
        Me.chk_UseCR.Size = New System.Drawing.Size(465, 20)
        Me.chk_UseCR.TabIndex = 304
        Me.chk_UseCR.Tag = "<LS:1397#>"
        Me.chk_UseCR.Text = "Nepoužívat číselnou řadu , číslo bude sejmuto čtečkou čárových kódů"
        '
        'txtPocetKonec
        '
        Me.txtPocetKonec.Location = New System.Drawing.Point(202, 184)
        Me.txtPocetKonec.Name = "txtPocetKonec"
        Me.txtPocetKonec.Size = New System.Drawing.Size(171, 20)
        Me.txtPocetKonec.TabIndex = 302
        '
        'Label4
        '
        Appearance18.TextHAlignAsString = "Right"
        Appearance18.TextVAlignAsString = "Middle"
        Me.Label4.Appearance = Appearance18
        Me.Label4.Location = New System.Drawing.Point(15, 71)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(181, 14)
        Me.Label4.TabIndex = 290
        Me.Label4.Tag = "<LS:1399#>"
        Me.Label4.Text = "Počáteční hodnota číselné řady : "
        '
        'Label10
        '
        Appearance19.TextHAlignAsString = "Right"
        Appearance19.TextVAlignAsString = "Middle"
        Me.Label10.Appearance = Appearance19
        Me.Label10.Location = New System.Drawing.Point(15, 186)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(181, 14)
        Me.Label10.TabIndex = 301
        Me.Label10.Tag = "<LS:1404#>"
        Me.Label10.Text = "Upozornit na konec číselné řady při : "
        '
        'Label5
        '
        Appearance27.TextHAlignAsString = "Right"
        Appearance27.TextVAlignAsString = "Middle"
        Me.Label5.Appearance = Appearance27
        Me.Label5.Location = New System.Drawing.Point(15, 94)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(181, 14)
        Me.Label5.TabIndex = 291
        Me.Label5.Tag = "<LS:1400#>"
        Me.Label5.Text = "Konečná hodnota číselné řady : "
        '
        'lblNahled
        '
        Appearance12.TextHAlignAsString = "Center"
        Me.lblNahled.Appearance = Appearance12
        Me.lblNahled.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblNahled.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNahled.Location = New System.Drawing.Point(5, 262)
        Me.lblNahled.Name = "lblNahled"
        Me.lblNahled.Size = New System.Drawing.Size(536, 71)
        Me.lblNahled.TabIndex = 300
        Me.lblNahled.Tag = "<LS:1405#>"
        Me.lblNahled.Text = "Náhled"
        '
        'Label6
        '
        Appearance11.TextHAlignAsString = "Right"
        Appearance11.TextVAlignAsString = "Middle"
        Me.Label6.Appearance = Appearance11
        Me.Label6.Location = New System.Drawing.Point(15, 117)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(181, 14)
        Me.Label6.TabIndex = 292
        Me.Label6.Tag = "<LS:1401#>"
        Me.Label6.Text = "Znaky před (# Prefix ) :"
        '
        'nmPocet
        '
        Me.nmPocet.Location = New System.Drawing.Point(202, 161)
        Me.nmPocet.Name = "nmPocet"
        Me.nmPocet.Size = New System.Drawing.Size(171, 20)
        Me.nmPocet.TabIndex = 299
        '
        'Label8
        '
        Appearance20.TextHAlignAsString = "Right"
        Appearance20.TextVAlignAsString = "Middle"
        Me.Label8.Appearance = Appearance20
        Me.Label8.Location = New System.Drawing.Point(15, 140)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(181, 14)
        Me.Label8.TabIndex = 293
        Me.Label8.Tag = "<LS:1402#>"
        Me.Label8.Text = "Znaky po ( # Sufix )"
        '
        'txtSufix
        '
        Me.txtSufix.Location = New System.Drawing.Point(202, 138)
        Me.txtSufix.Name = "txtSufix"
        Me.txtSufix.Size = New System.Drawing.Size(171, 20)
        Me.txtSufix.TabIndex = 298
        '
        'Label9
        '
        Appearance25.TextHAlignAsString = "Right"
        Appearance25.TextVAlignAsString = "Middle"
        Me.Label9.Appearance = Appearance25
        Me.Label9.Location = New System.Drawing.Point(15, 163)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(181, 14)
        Me.Label9.TabIndex = 294
        Me.Label9.Tag = ""
        Me.Label9.Text = "Počet míst číselné řady :"
        '
        'txtPrefix
        '
        Me.txtPrefix.Location = New System.Drawing.Point(202, 115)
        Me.txtPrefix.Name = "txtPrefix"
        Me.txtPrefix.Size = New System.Drawing.Size(171, 20)
        Me.txtPrefix.TabIndex = 297
        '
        'txtPocatek
        '
        Me.txtPocatek.Location = New System.Drawing.Point(202, 70)
        Me.txtPocatek.Name = "txtPocatek"
        Me.txtPocatek.Size = New System.Drawing.Size(171, 20)
        Me.txtPocatek.TabIndex = 295
        '
        'txtKonec
        '
        Me.txtKonec.Location = New System.Drawing.Point(202, 92)
        Me.txtKonec.Name = "txtKonec"
        Me.txtKonec.Size = New System.Drawing.Size(171, 20)
        Me.txtKonec.TabIndex = 296
        '
        'UltraTabPageControl11
        '
        Me.UltraTabPageControl11.Controls.Add(Me.cboAdresniStitek)
        Me.UltraTabPageControl11.Controls.Add(Me.cboNakladovyList)
        Me.UltraTabPageControl11.Controls.Add(Me.cboPostovniPoukazka)
        Me.UltraTabPageControl11.Controls.Add(Me.chkPostovniPoukazka)
        Me.UltraTabPageControl11.Controls.Add(Me.chkAdresniStitek)
        Me.UltraTabPageControl11.Controls.Add(Me.lbl3)
        Me.UltraTabPageControl11.Controls.Add(Me.lbl1)
        Me.UltraTabPageControl11.Controls.Add(Me.lbl2)
        Me.UltraTabPageControl11.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl11.Name = "UltraTabPageControl11"
        Me.UltraTabPageControl11.Size = New System.Drawing.Size(546, 338)
        '
        'cboAdresniStitek
        '
        Me.cboAdresniStitek.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.cboAdresniStitek.Location = New System.Drawing.Point(165, 58)
        Me.cboAdresniStitek.Name = "cboAdresniStitek"
        Me.cboAdresniStitek.Size = New System.Drawing.Size(359, 21)
        Me.cboAdresniStitek.TabIndex = 296
        '
        'cboNakladovyList
        '
        Me.cboNakladovyList.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.cboNakladovyList.Location = New System.Drawing.Point(165, 12)
        Me.cboNakladovyList.Name = "cboNakladovyList"
        Me.cboNakladovyList.Size = New System.Drawing.Size(359, 21)
        Me.cboNakladovyList.TabIndex = 294
        '
        'cboPostovniPoukazka
        '
        Me.cboPostovniPoukazka.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.cboPostovniPoukazka.Location = New System.Drawing.Point(165, 35)
        Me.cboPostovniPoukazka.Name = "cboPostovniPoukazka"
        Me.cboPostovniPoukazka.Size = New System.Drawing.Size(359, 21)
        Me.cboPostovniPoukazka.TabIndex = 295
        '
        'chkPostovniPoukazka
        '
        Me.chkPostovniPoukazka.Location = New System.Drawing.Point(165, 86)
        Me.chkPostovniPoukazka.Name = "chkPostovniPoukazka"
        Me.chkPostovniPoukazka.Size = New System.Drawing.Size(231, 17)
        Me.chkPostovniPoukazka.TabIndex = 289
        Me.chkPostovniPoukazka.Tag = "<LS:1409#>"
        Me.chkPostovniPoukazka.Text = "Tisknout poštovní poukázku"
        '
        'chkAdresniStitek
        '
        Me.chkAdresniStitek.Location = New System.Drawing.Point(165, 114)
        Me.chkAdresniStitek.Name = "chkAdresniStitek"
        Me.chkAdresniStitek.Size = New System.Drawing.Size(231, 17)
        Me.chkAdresniStitek.TabIndex = 290
        Me.chkAdresniStitek.Tag = "<LS:1410#>"
        Me.chkAdresniStitek.Text = "Tisknout adresní štítek"
        '
        'lbl3
        '
        Me.lbl3.AutoSize = True
        Me.lbl3.Location = New System.Drawing.Point(14, 61)
        Me.lbl3.Name = "lbl3"
        Me.lbl3.Size = New System.Drawing.Size(128, 14)
        Me.lbl3.TabIndex = 293
        Me.lbl3.Tag = "<LS:1408#>"
        Me.lbl3.Text = "Tiskopis adresního štítku"
        '
        'lbl1
        '
        Me.lbl1.AutoSize = True
        Me.lbl1.Location = New System.Drawing.Point(14, 18)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(143, 14)
        Me.lbl1.TabIndex = 291
        Me.lbl1.Tag = "<LS:1406#>"
        Me.lbl1.Text = "Tiskopis nákladového listu :"
        '
        'lbl2
        '
        Me.lbl2.AutoSize = True
        Me.lbl2.Location = New System.Drawing.Point(14, 40)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Size = New System.Drawing.Size(148, 14)
        Me.lbl2.TabIndex = 292
        Me.lbl2.Tag = "<LS:1407#>"
        Me.lbl2.Text = "Tiskopis poštovní poukázky :"
        '
        'UltraTabPageControl23
        '
        Me.UltraTabPageControl23.Controls.Add(Me.chkOnline)
        Me.UltraTabPageControl23.Controls.Add(Me.Label1)
        Me.UltraTabPageControl23.Controls.Add(Me.Label2)
        Me.UltraTabPageControl23.Controls.Add(Me.txtAdresa)
        Me.UltraTabPageControl23.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl23.Name = "UltraTabPageControl23"
        Me.UltraTabPageControl23.Size = New System.Drawing.Size(546, 338)
        '
        'chkOnline
        '
        Me.chkOnline.Location = New System.Drawing.Point(18, 44)
        Me.chkOnline.Name = "chkOnline"
        Me.chkOnline.Size = New System.Drawing.Size(311, 17)
        Me.chkOnline.TabIndex = 293
        Me.chkOnline.Tag = "<LS:1412#>"
        Me.chkOnline.Text = "Tato dopravní služba umožnuje Online sledování zásilek"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(15, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(200, 14)
        Me.Label1.TabIndex = 290
        Me.Label1.Tag = "<LS:1411#>"
        Me.Label1.Text = "WWW adresa pro sledování zásilek :"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(14, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(492, 37)
        Me.Label2.TabIndex = 291
        Me.Label2.Tag = "<LS:1413#>"
        Me.Label2.Text = "Do pole zadejte adresu , v parametru zadejte ""HODNOTA"", tento řetězec budu za cho" & _
            "du aplikace nahrazen číslem zásilky."
        '
        'txtAdresa
        '
        Me.txtAdresa.Location = New System.Drawing.Point(15, 140)
        Me.txtAdresa.Name = "txtAdresa"
        Me.txtAdresa.Size = New System.Drawing.Size(499, 20)
        Me.txtAdresa.TabIndex = 289
        '
        'UltraTabPageControl24
        '
        Me.UltraTabPageControl24.Controls.Add(Me.txtRTSvozDepoKodZeme)
        Me.UltraTabPageControl24.Controls.Add(Me.txtRTSvozDepo)
        Me.UltraTabPageControl24.Controls.Add(Me.txtRTSvozTrasa)
        Me.UltraTabPageControl24.Controls.Add(Me.UltraLabel3)
        Me.UltraTabPageControl24.Controls.Add(Me.UltraLabel2)
        Me.UltraTabPageControl24.Controls.Add(Me.UltraLabel1)
        Me.UltraTabPageControl24.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl24.Name = "UltraTabPageControl24"
        Me.UltraTabPageControl24.Size = New System.Drawing.Size(546, 338)
        '
        'txtRTSvozDepoKodZeme
        '
        Me.txtRTSvozDepoKodZeme.Location = New System.Drawing.Point(202, 61)
        Me.txtRTSvozDepoKodZeme.Name = "txtRTSvozDepoKodZeme"
        Me.txtRTSvozDepoKodZeme.Size = New System.Drawing.Size(171, 20)
        Me.txtRTSvozDepoKodZeme.TabIndex = 303
        '
        'txtRTSvozDepo
        '
        Me.txtRTSvozDepo.Location = New System.Drawing.Point(202, 16)
        Me.txtRTSvozDepo.Name = "txtRTSvozDepo"
        Me.txtRTSvozDepo.Size = New System.Drawing.Size(171, 20)
        Me.txtRTSvozDepo.TabIndex = 301
        '
        'txtRTSvozTrasa
        '
        Me.txtRTSvozTrasa.Location = New System.Drawing.Point(202, 38)
        Me.txtRTSvozTrasa.Name = "txtRTSvozTrasa"
        Me.txtRTSvozTrasa.Size = New System.Drawing.Size(171, 20)
        Me.txtRTSvozTrasa.TabIndex = 302
        '
        'UltraLabel3
        '
        Appearance5.TextHAlignAsString = "Right"
        Appearance5.TextVAlignAsString = "Middle"
        Me.UltraLabel3.Appearance = Appearance5
        Me.UltraLabel3.Location = New System.Drawing.Point(15, 17)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(181, 14)
        Me.UltraLabel3.TabIndex = 298
        Me.UltraLabel3.Tag = "<LS:1414#>"
        Me.UltraLabel3.Text = "Svozové depo :"
        '
        'UltraLabel2
        '
        Appearance31.TextHAlignAsString = "Right"
        Appearance31.TextVAlignAsString = "Middle"
        Me.UltraLabel2.Appearance = Appearance31
        Me.UltraLabel2.Location = New System.Drawing.Point(15, 40)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(181, 14)
        Me.UltraLabel2.TabIndex = 299
        Me.UltraLabel2.Tag = "<LS:1415#>"
        Me.UltraLabel2.Text = "Svozová trasa :"
        '
        'UltraLabel1
        '
        Appearance30.TextHAlignAsString = "Right"
        Appearance30.TextVAlignAsString = "Middle"
        Me.UltraLabel1.Appearance = Appearance30
        Me.UltraLabel1.Location = New System.Drawing.Point(15, 63)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(181, 14)
        Me.UltraLabel1.TabIndex = 300
        Me.UltraLabel1.Tag = "<LS:1416#>"
        Me.UltraLabel1.Text = "Kód země svozového depa :"
        '
        'UltraTabPageControl13
        '
        Me.UltraTabPageControl13.Controls.Add(Me.UltraLabel8)
        Me.UltraTabPageControl13.Controls.Add(Me.UltraLabel7)
        Me.UltraTabPageControl13.Controls.Add(Me.UltraTabControl2)
        Me.UltraTabPageControl13.Controls.Add(Me.UltraLabel6)
        Me.UltraTabPageControl13.Controls.Add(Me.txtCP_DruhZasilky)
        Me.UltraTabPageControl13.Controls.Add(Me.UltraLabel5)
        Me.UltraTabPageControl13.Controls.Add(Me.UltraLabel4)
        Me.UltraTabPageControl13.Controls.Add(Me.txtCP_DruhCarovehoKodu)
        Me.UltraTabPageControl13.Controls.Add(Me.txtCP_SbernaPosta)
        Me.UltraTabPageControl13.Controls.Add(Me.txtCP_Podavatel)
        Me.UltraTabPageControl13.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl13.Name = "UltraTabPageControl13"
        Me.UltraTabPageControl13.Padding = New System.Windows.Forms.Padding(5)
        Me.UltraTabPageControl13.Size = New System.Drawing.Size(546, 338)
        '
        'UltraLabel8
        '
        Appearance9.BackColor = System.Drawing.Color.Transparent
        Appearance9.FontData.BoldAsString = "True"
        Appearance9.FontData.Name = "Arial"
        Me.UltraLabel8.Appearance = Appearance9
        Me.UltraLabel8.AutoSize = True
        Me.UltraLabel8.Location = New System.Drawing.Point(24, 135)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(179, 14)
        Me.UltraLabel8.TabIndex = 313
        Me.UltraLabel8.Tag = ""
        Me.UltraLabel8.Text = "Kódy služeb , částky výplatného"
        '
        'UltraLabel7
        '
        Appearance10.BackColor = System.Drawing.Color.Transparent
        Appearance10.TextHAlignAsString = "Right"
        Appearance10.TextVAlignAsString = "Middle"
        Me.UltraLabel7.Appearance = Appearance10
        Me.UltraLabel7.Location = New System.Drawing.Point(18, 16)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(181, 14)
        Me.UltraLabel7.TabIndex = 310
        Me.UltraLabel7.Tag = ""
        Me.UltraLabel7.Text = "Označení druhu zásilky :"
        '
        'UltraTabControl2
        '
        Appearance32.BackColor = System.Drawing.Color.Transparent
        Me.UltraTabControl2.Appearance = Appearance32
        Me.UltraTabControl2.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabPageControl7)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabPageControl8)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabPageControl9)
        Me.UltraTabControl2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.UltraTabControl2.Location = New System.Drawing.Point(5, 161)
        Me.UltraTabControl2.Name = "UltraTabControl2"
        Me.UltraTabControl2.SharedControlsPage = Me.UltraTabSharedControlsPage2
        Me.UltraTabControl2.Size = New System.Drawing.Size(536, 172)
        Me.UltraTabControl2.TabIndex = 312
        UltraTab1.TabPage = Me.UltraTabPageControl9
        UltraTab1.Text = "Společné nastavení"
        UltraTab3.TabPage = Me.UltraTabPageControl7
        UltraTab3.Text = "Platba převodem"
        UltraTab2.TabPage = Me.UltraTabPageControl8
        UltraTab2.Text = "Platba dobírkou"
        Me.UltraTabControl2.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab3, UltraTab2})
        '
        'UltraTabSharedControlsPage2
        '
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(532, 146)
        '
        'UltraLabel6
        '
        Appearance15.BackColor = System.Drawing.Color.Transparent
        Appearance15.TextHAlignAsString = "Right"
        Appearance15.TextVAlignAsString = "Middle"
        Me.UltraLabel6.Appearance = Appearance15
        Me.UltraLabel6.Location = New System.Drawing.Point(18, 38)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(181, 14)
        Me.UltraLabel6.TabIndex = 304
        Me.UltraLabel6.Tag = ""
        Me.UltraLabel6.Text = "Číslo sběrné pošty"
        '
        'txtCP_DruhZasilky
        '
        Me.txtCP_DruhZasilky.Location = New System.Drawing.Point(205, 13)
        Me.txtCP_DruhZasilky.Name = "txtCP_DruhZasilky"
        Me.txtCP_DruhZasilky.Size = New System.Drawing.Size(171, 20)
        Me.txtCP_DruhZasilky.TabIndex = 311
        '
        'UltraLabel5
        '
        Appearance28.BackColor = System.Drawing.Color.Transparent
        Appearance28.TextHAlignAsString = "Right"
        Appearance28.TextVAlignAsString = "Middle"
        Me.UltraLabel5.Appearance = Appearance28
        Me.UltraLabel5.Location = New System.Drawing.Point(18, 60)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(181, 14)
        Me.UltraLabel5.TabIndex = 305
        Me.UltraLabel5.Tag = ""
        Me.UltraLabel5.Text = "Číslo podavatele :"
        '
        'UltraLabel4
        '
        Appearance13.BackColor = System.Drawing.Color.Transparent
        Appearance13.TextHAlignAsString = "Right"
        Appearance13.TextVAlignAsString = "Middle"
        Me.UltraLabel4.Appearance = Appearance13
        Me.UltraLabel4.Location = New System.Drawing.Point(18, 81)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(181, 14)
        Me.UltraLabel4.TabIndex = 306
        Me.UltraLabel4.Tag = ""
        Me.UltraLabel4.Text = "Druh čárového kódu :"
        '
        'txtCP_DruhCarovehoKodu
        '
        Me.txtCP_DruhCarovehoKodu.Location = New System.Drawing.Point(205, 79)
        Me.txtCP_DruhCarovehoKodu.Name = "txtCP_DruhCarovehoKodu"
        Me.txtCP_DruhCarovehoKodu.Size = New System.Drawing.Size(171, 20)
        Me.txtCP_DruhCarovehoKodu.TabIndex = 309
        '
        'txtCP_SbernaPosta
        '
        Me.txtCP_SbernaPosta.Location = New System.Drawing.Point(205, 35)
        Me.txtCP_SbernaPosta.Name = "txtCP_SbernaPosta"
        Me.txtCP_SbernaPosta.Size = New System.Drawing.Size(171, 20)
        Me.txtCP_SbernaPosta.TabIndex = 307
        '
        'txtCP_Podavatel
        '
        Me.txtCP_Podavatel.Location = New System.Drawing.Point(205, 57)
        Me.txtCP_Podavatel.Name = "txtCP_Podavatel"
        Me.txtCP_Podavatel.Size = New System.Drawing.Size(171, 20)
        Me.txtCP_Podavatel.TabIndex = 308
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOK.Location = New System.Drawing.Point(399, 9)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.ShowOutline = False
        Me.BtnOK.Size = New System.Drawing.Size(72, 25)
        Me.BtnOK.TabIndex = 287
        Me.BtnOK.Tag = "<LS:1417#>"
        Me.BtnOK.Text = "Uložit"
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(476, 9)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.ShowOutline = False
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 288
        Me.BtnStorno.Tag = "<LS:1418#>"
        Me.BtnStorno.Text = "Zavřít"
        '
        'tbPhones_Customer
        '
        Me.tbPhones_Customer.AccessibleName = ""
        Appearance14.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance14.BackColor2 = System.Drawing.Color.White
        Appearance14.BackGradientStyle = CType(27, Infragistics.Win.GradientStyle)
        Appearance14.BorderColor = System.Drawing.Color.DarkGray
        Appearance14.FontData.BoldAsString = "True"
        Appearance14.FontData.Name = "Tahoma"
        Me.tbPhones_Customer.ActiveTabAppearance = Appearance14
        Appearance26.BackColor = System.Drawing.SystemColors.Control
        Appearance26.BorderColor = System.Drawing.Color.Silver
        Me.tbPhones_Customer.Appearance = Appearance26
        Appearance23.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance23.BorderColor = System.Drawing.Color.DarkGray
        Me.tbPhones_Customer.ClientAreaAppearance = Appearance23
        Me.tbPhones_Customer.Controls.Add(Me.UltraTabSharedControlsPage3)
        Me.tbPhones_Customer.Controls.Add(Me.UltraTabSharedControlsPage4)
        Me.tbPhones_Customer.Controls.Add(Me.UltraTabPageControl10)
        Me.tbPhones_Customer.Controls.Add(Me.UltraTabPageControl11)
        Me.tbPhones_Customer.Controls.Add(Me.UltraTabPageControl12)
        Me.tbPhones_Customer.Controls.Add(Me.UltraTabPageControl23)
        Me.tbPhones_Customer.Controls.Add(Me.UltraTabPageControl24)
        Me.tbPhones_Customer.Controls.Add(Me.UltraTabPageControl13)
        Me.tbPhones_Customer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbPhones_Customer.Location = New System.Drawing.Point(5, 5)
        Me.tbPhones_Customer.Name = "tbPhones_Customer"
        Me.tbPhones_Customer.SharedControlsPage = Me.UltraTabSharedControlsPage3
        Me.tbPhones_Customer.Size = New System.Drawing.Size(548, 373)
        Me.tbPhones_Customer.SpaceAfterTabs = New Infragistics.Win.DefaultableInteger(0)
        Me.tbPhones_Customer.SpaceBeforeTabs = New Infragistics.Win.DefaultableInteger(0)
        Me.tbPhones_Customer.Style = CType(12, Infragistics.Win.UltraWinTabControl.UltraTabControlStyle)
        Appearance16.BackColor = System.Drawing.SystemColors.Control
        Me.tbPhones_Customer.TabHeaderAreaAppearance = Appearance16
        Me.tbPhones_Customer.TabIndex = 342
        Me.tbPhones_Customer.TabPadding = New System.Drawing.Size(2, 8)
        UltraTab9.TabPage = Me.UltraTabPageControl10
        UltraTab9.Text = "Obecné"
        UltraTab8.TabPage = Me.UltraTabPageControl12
        UltraTab8.Text = "Číselná řada"
        UltraTab7.TabPage = Me.UltraTabPageControl11
        UltraTab7.Text = "Nastavení tisku"
        UltraTab5.TabPage = Me.UltraTabPageControl23
        UltraTab5.Text = "Sledování zásilek"
        UltraTab6.TabPage = Me.UltraTabPageControl24
        UltraTab6.Text = "Routing"
        UltraTab6.Visible = False
        UltraTab4.TabPage = Me.UltraTabPageControl13
        UltraTab4.Text = "Czech post"
        Me.tbPhones_Customer.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab9, UltraTab8, UltraTab7, UltraTab5, UltraTab6, UltraTab4})
        Me.tbPhones_Customer.UseAppStyling = False
        Me.tbPhones_Customer.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.tbPhones_Customer.ViewStyle = CType(2, Infragistics.Win.UltraWinTabControl.ViewStyle)
        '
        'UltraTabSharedControlsPage3
        '
        Me.UltraTabSharedControlsPage3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage3.Name = "UltraTabSharedControlsPage3"
        Me.UltraTabSharedControlsPage3.Size = New System.Drawing.Size(546, 338)
        '
        'UltraTabSharedControlsPage4
        '
        Me.UltraTabSharedControlsPage4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage4.Name = "UltraTabSharedControlsPage4"
        Me.UltraTabSharedControlsPage4.Size = New System.Drawing.Size(701, 285)
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel6.Controls.Add(Me.UltraLabel15)
        Me.Panel6.Controls.Add(Me.BtnOK)
        Me.Panel6.Controls.Add(Me.BtnStorno)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel6.Location = New System.Drawing.Point(0, 383)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(558, 44)
        Me.Panel6.TabIndex = 430
        '
        'UltraLabel15
        '
        Appearance29.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance29.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance29.BackGradientStyle = CType(6, Infragistics.Win.GradientStyle)
        Me.UltraLabel15.Appearance = Appearance29
        Me.UltraLabel15.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel15.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel15.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel15.Name = "UltraLabel15"
        Me.UltraLabel15.Size = New System.Drawing.Size(558, 1)
        Me.UltraLabel15.TabIndex = 8
        Me.UltraLabel15.TextRenderingMode = CType(0, Infragistics.Win.TextRenderingMode)
        Me.UltraLabel15.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel15.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.tbPhones_Customer)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(5)
        Me.Panel1.Size = New System.Drawing.Size(558, 383)
        Me.Panel1.TabIndex = 431
        '
        'chkRozvoz
        '
        Me.chkRozvoz.Location = New System.Drawing.Point(131, 116)
        Me.chkRozvoz.Name = "chkRozvoz"
        Me.chkRozvoz.Size = New System.Drawing.Size(286, 26)
        Me.chkRozvoz.TabIndex = 297
        Me.chkRozvoz.Tag = ""
        Me.chkRozvoz.Text = "Nabízet do rozvozové pokladny"
        '
        'UltraLabel16
        '
        Appearance35.TextHAlignAsString = "Right"
        Appearance35.TextVAlignAsString = "Middle"
        Me.UltraLabel16.Appearance = Appearance35
        Me.UltraLabel16.Location = New System.Drawing.Point(15, 148)
        Me.UltraLabel16.Name = "UltraLabel16"
        Me.UltraLabel16.Size = New System.Drawing.Size(114, 21)
        Me.UltraLabel16.TabIndex = 299
        Me.UltraLabel16.Text = "Rozvozce :"
        '
        'cboRidic
        '
        Me.cboRidic.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.cboRidic.Location = New System.Drawing.Point(131, 148)
        Me.cboRidic.Name = "cboRidic"
        Me.cboRidic.Size = New System.Drawing.Size(387, 21)
        Me.cboRidic.TabIndex = 298
        '
        'Add_Doprava_Polozka
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(558, 427)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel6)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Add_Doprava_Polozka"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Položka - dopravy"
        Me.UltraTabPageControl9.ResumeLayout(False)
        Me.UltraTabPageControl9.PerformLayout()
        CType(Me.nmCP_UdanaCena, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl7.ResumeLayout(False)
        Me.UltraTabPageControl7.PerformLayout()
        CType(Me.nmCP_CastkaVyplatneho_Prevodem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl8.ResumeLayout(False)
        Me.UltraTabPageControl8.PerformLayout()
        CType(Me.nmCP_CastkaVyplatneho_Dobirka, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl10.ResumeLayout(False)
        Me.UltraTabPageControl10.PerformLayout()
        CType(Me.TxtNazev, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtPoznamka, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl12.ResumeLayout(False)
        Me.UltraTabPageControl12.PerformLayout()
        CType(Me.chk_UseCR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmPocet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl11.ResumeLayout(False)
        Me.UltraTabPageControl11.PerformLayout()
        CType(Me.cboAdresniStitek, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboNakladovyList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboPostovniPoukazka, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPostovniPoukazka, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAdresniStitek, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl23.ResumeLayout(False)
        Me.UltraTabPageControl23.PerformLayout()
        CType(Me.chkOnline, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl24.ResumeLayout(False)
        Me.UltraTabPageControl24.PerformLayout()
        Me.UltraTabPageControl13.ResumeLayout(False)
        Me.UltraTabPageControl13.PerformLayout()
        CType(Me.UltraTabControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl2.ResumeLayout(False)
        CType(Me.tbPhones_Customer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbPhones_Customer.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.chkRozvoz, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboRidic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region

    Friend WithEvents TxtPoznamka As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label13 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents TxtNazev As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label7 As Infragistics.Win.Misc.UltraLabel
End Class
