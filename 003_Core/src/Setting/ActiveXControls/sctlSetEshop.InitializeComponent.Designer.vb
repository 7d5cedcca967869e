Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.Misc
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinTabControl

Namespace Setting.ActiveXControls
    Partial Public Class sctlSetEshop
        Inherits System.Windows.Forms.UserControl

        'NOTE: The following procedure is required by the Windows Form Designer
        'It can be modified using the Windows Form Designer.  
        'Do not modify it using the code editor.
        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance104 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance64 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance74 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance63 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance105 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance85 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance75 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance97 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance92 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance99 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance93 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance107 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance72 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance95 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance71 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance100 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance101 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance102 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance103 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
            Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
            Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
            Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
            Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
            Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
            Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance106 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
            Me.btnSetSklady = New Infragistics.Win.Misc.UltraButton()
            Me.chkUseTecDoc = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
            Me.UltraLabel31 = New Infragistics.Win.Misc.UltraLabel()
            Me.txtEshopKontaktniUdaje = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
            Me.cboStredisko = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
            Me.Label7 = New Infragistics.Win.Misc.UltraLabel()
            Me.cboSklad = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
            Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
            Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
            Me.txtZkratkaStavuSkladuDodavatele = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
            Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
            Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel()
            Me.txtEshopZahlaví = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
            Me.cboShowAfterLogin = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
            Me.UltraTabPageControl8 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
            Me.chkShowTecDocParams = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
            Me.nmPocetPolozkeNaStrankuDlazdice = New System.Windows.Forms.NumericUpDown()
            Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
            Me.chkShowTecDocMarks = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
            Me.nmPocetPolozkeNaStrankuSeznam = New System.Windows.Forms.NumericUpDown()
            Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
            Me.UltraLabel39 = New Infragistics.Win.Misc.UltraLabel()
            Me.chkViewBonusInfo = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
            Me.chkViewMechanicalItemsDetail = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
            Me.nmPocetPolozkeNaStrankuDetail = New System.Windows.Forms.NumericUpDown()
            Me.Label9 = New Infragistics.Win.Misc.UltraLabel()
            Me.chkZobrazitSlevu = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
            Me.chkViewOrders = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
            Me.chkViewSellInfo = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
            Me.chkViewInvoices = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
            Me.UltraTabPageControl24 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
            Me.ChkDen_0 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
            Me.txtPopisDenniSlevaEshop = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
            Me.UltraLabel20 = New Infragistics.Win.Misc.UltraLabel()
            Me.ChkDen_6 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
            Me.UltraLabel15 = New Infragistics.Win.Misc.UltraLabel()
            Me.chkZobrazitInfoDenniSleva = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
            Me.nmSlevaDen_3 = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
            Me.ChkDen_1 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
            Me.nmSlevaDen_2 = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
            Me.UltraLabel27 = New Infragistics.Win.Misc.UltraLabel()
            Me.UltraLabel19 = New Infragistics.Win.Misc.UltraLabel()
            Me.ChkDen_7 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
            Me.UltraLabel17 = New Infragistics.Win.Misc.UltraLabel()
            Me.nmSlevaDen_7 = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
            Me.UltraLabel22 = New Infragistics.Win.Misc.UltraLabel()
            Me.ChkDen_5 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
            Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
            Me.UltraLabel28 = New Infragistics.Win.Misc.UltraLabel()
            Me.nmSlevaDen_4 = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
            Me.ChkDen_4 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
            Me.nmSlevaDen_1 = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
            Me.UltraLabel25 = New Infragistics.Win.Misc.UltraLabel()
            Me.UltraLabel21 = New Infragistics.Win.Misc.UltraLabel()
            Me.ChkDen_2 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
            Me.UltraLabel14 = New Infragistics.Win.Misc.UltraLabel()
            Me.nmSlevaDen_6 = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
            Me.UltraLabel24 = New Infragistics.Win.Misc.UltraLabel()
            Me.ChkDen_3 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
            Me.UltraLabel18 = New Infragistics.Win.Misc.UltraLabel()
            Me.UltraLabel26 = New Infragistics.Win.Misc.UltraLabel()
            Me.nmSlevaDen_5 = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
            Me.UltraLabel16 = New Infragistics.Win.Misc.UltraLabel()
            Me.nmSlevaDen_0 = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
            Me.UltraLabel23 = New Infragistics.Win.Misc.UltraLabel()
            Me.UltraTabPageControl10 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
            Me.SctlSetEshop_IPAdresy1 = New Core.Setting.ActiveXControls.sctlSetEshop_IPAdresy()
            Me.Panel1 = New System.Windows.Forms.Panel()
            Me.chkPouzivatBlackList = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
            Me.Panel2 = New System.Windows.Forms.Panel()
            Me.chkPouzivatUzamykaniUctu = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
            Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
            Me.chkZamykatUctyTrvale = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
            Me.chkFreeLogin = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
            Me.nmLimitDennihoPoctuHledani = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
            Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
            Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel()
            Me.txtEmailText = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
            Me.txtEshopMailAdress = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
            Me.UltraLabel11 = New Infragistics.Win.Misc.UltraLabel()
            Me.txtSMTPLogin = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
            Me.UltraLabel30 = New Infragistics.Win.Misc.UltraLabel()
            Me.chkUseSSL = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
            Me.UltraLabel12 = New Infragistics.Win.Misc.UltraLabel()
            Me.UltraLabel13 = New Infragistics.Win.Misc.UltraLabel()
            Me.txtEmailPredmet = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
            Me.UltraLabel10 = New Infragistics.Win.Misc.UltraLabel()
            Me.txtSMTPPass = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
            Me.txtSMTPServer = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
            Me.UltraLabel29 = New Infragistics.Win.Misc.UltraLabel()
            Me.nmSMTPPort = New System.Windows.Forms.NumericUpDown()
            Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
            Me.chkZobrazitCislaSkupinVElektru = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
            Me.Nastaveni_Eshop_Fill_Panel = New System.Windows.Forms.Panel()
            Me.tbPhones_Customer = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
            Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
            Me.UltraTabSharedControlsPage4 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
            Me.txtEmailCopy = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
            Me.chkEmailCopy = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
            Me.UltraTabPageControl6.SuspendLayout()
            CType(Me.chkUseTecDoc, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.txtEshopKontaktniUdaje, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.cboStredisko, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.cboSklad, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.txtZkratkaStavuSkladuDodavatele, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.txtEshopZahlaví, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.cboShowAfterLogin, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.UltraTabPageControl8.SuspendLayout()
            CType(Me.chkShowTecDocParams, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.nmPocetPolozkeNaStrankuDlazdice, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.chkShowTecDocMarks, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.nmPocetPolozkeNaStrankuSeznam, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.chkViewBonusInfo, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.chkViewMechanicalItemsDetail, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.nmPocetPolozkeNaStrankuDetail, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.chkZobrazitSlevu, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.chkViewOrders, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.chkViewSellInfo, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.chkViewInvoices, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.UltraTabPageControl24.SuspendLayout()
            CType(Me.ChkDen_0, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.txtPopisDenniSlevaEshop, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.ChkDen_6, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.chkZobrazitInfoDenniSleva, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.nmSlevaDen_3, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.ChkDen_1, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.nmSlevaDen_2, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.ChkDen_7, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.nmSlevaDen_7, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.ChkDen_5, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.nmSlevaDen_4, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.ChkDen_4, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.nmSlevaDen_1, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.ChkDen_2, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.nmSlevaDen_6, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.ChkDen_3, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.nmSlevaDen_5, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.nmSlevaDen_0, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.UltraTabPageControl10.SuspendLayout()
            Me.Panel1.SuspendLayout()
            CType(Me.chkPouzivatBlackList, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.Panel2.SuspendLayout()
            CType(Me.chkPouzivatUzamykaniUctu, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.chkZamykatUctyTrvale, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.chkFreeLogin, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.nmLimitDennihoPoctuHledani, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.UltraTabPageControl7.SuspendLayout()
            CType(Me.txtEmailText, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.txtEshopMailAdress, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.txtSMTPLogin, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.chkUseSSL, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.txtEmailPredmet, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.txtSMTPPass, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.txtSMTPServer, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.nmSMTPPort, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.UltraTabPageControl1.SuspendLayout()
            CType(Me.chkZobrazitCislaSkupinVElektru, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.Nastaveni_Eshop_Fill_Panel.SuspendLayout()
            CType(Me.tbPhones_Customer, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.tbPhones_Customer.SuspendLayout()
            CType(Me.txtEmailCopy, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.chkEmailCopy, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'UltraTabPageControl6
            '
            Me.UltraTabPageControl6.Controls.Add(Me.btnSetSklady)
            Me.UltraTabPageControl6.Controls.Add(Me.chkUseTecDoc)
            Me.UltraTabPageControl6.Controls.Add(Me.UltraLabel31)
            Me.UltraTabPageControl6.Controls.Add(Me.txtEshopKontaktniUdaje)
            Me.UltraTabPageControl6.Controls.Add(Me.cboStredisko)
            Me.UltraTabPageControl6.Controls.Add(Me.Label7)
            Me.UltraTabPageControl6.Controls.Add(Me.cboSklad)
            Me.UltraTabPageControl6.Controls.Add(Me.UltraLabel1)
            Me.UltraTabPageControl6.Controls.Add(Me.UltraLabel5)
            Me.UltraTabPageControl6.Controls.Add(Me.txtZkratkaStavuSkladuDodavatele)
            Me.UltraTabPageControl6.Controls.Add(Me.UltraLabel4)
            Me.UltraTabPageControl6.Controls.Add(Me.UltraLabel8)
            Me.UltraTabPageControl6.Controls.Add(Me.txtEshopZahlaví)
            Me.UltraTabPageControl6.Controls.Add(Me.cboShowAfterLogin)
            Me.UltraTabPageControl6.Location = New System.Drawing.Point(-10000, -10000)
            Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
            Me.UltraTabPageControl6.Size = New System.Drawing.Size(732, 525)
            '
            'btnSetSklady
            '
            Me.btnSetSklady.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonToggleButton
            Me.btnSetSklady.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.btnSetSklady.Location = New System.Drawing.Point(282, 140)
            Me.btnSetSklady.Name = "btnSetSklady"
            Me.btnSetSklady.ShowOutline = False
            Me.btnSetSklady.Size = New System.Drawing.Size(360, 34)
            Me.btnSetSklady.TabIndex = 388
            Me.btnSetSklady.Tag = ""
            Me.btnSetSklady.Text = "Nastavení zobrazení skladů"
            '
            'chkUseTecDoc
            '
            Me.chkUseTecDoc.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonToggleButton
            Me.chkUseTecDoc.Location = New System.Drawing.Point(282, 180)
            Me.chkUseTecDoc.Name = "chkUseTecDoc"
            Me.chkUseTecDoc.Size = New System.Drawing.Size(360, 20)
            Me.chkUseTecDoc.TabIndex = 399
            Me.chkUseTecDoc.Tag = "<LS:1507#>"
            Me.chkUseTecDoc.Text = "Používat TecDoc v prostředí eshopu"
            '
            'UltraLabel31
            '
            Appearance13.TextHAlignAsString = "Right"
            Me.UltraLabel31.Appearance = Appearance13
            Me.UltraLabel31.BackColorInternal = System.Drawing.Color.Transparent
            Me.UltraLabel31.Location = New System.Drawing.Point(3, 13)
            Me.UltraLabel31.Name = "UltraLabel31"
            Me.UltraLabel31.Size = New System.Drawing.Size(273, 20)
            Me.UltraLabel31.TabIndex = 403
            Me.UltraLabel31.Tag = "<LS:1502#>"
            Me.UltraLabel31.Text = "Název internetového obchodu (záhlaví) :"
            '
            'txtEshopKontaktniUdaje
            '
            Appearance2.BorderColor = System.Drawing.Color.Silver
            Me.txtEshopKontaktniUdaje.Appearance = Appearance2
            Me.txtEshopKontaktniUdaje.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
            Me.txtEshopKontaktniUdaje.Location = New System.Drawing.Point(282, 33)
            Me.txtEshopKontaktniUdaje.Name = "txtEshopKontaktniUdaje"
            Me.txtEshopKontaktniUdaje.Size = New System.Drawing.Size(360, 19)
            Me.txtEshopKontaktniUdaje.TabIndex = 405
            '
            'cboStredisko
            '
            Appearance3.BorderColor = System.Drawing.Color.Silver
            Me.cboStredisko.Appearance = Appearance3
            Me.cboStredisko.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
            Me.cboStredisko.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonToggleButton
            Me.cboStredisko.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
            Me.cboStredisko.Location = New System.Drawing.Point(282, 96)
            Me.cboStredisko.Name = "cboStredisko"
            Me.cboStredisko.Size = New System.Drawing.Size(360, 19)
            Me.cboStredisko.TabIndex = 385
            '
            'Label7
            '
            Appearance52.TextHAlignAsString = "Right"
            Me.Label7.Appearance = Appearance52
            Me.Label7.BackColorInternal = System.Drawing.Color.Transparent
            Me.Label7.Location = New System.Drawing.Point(3, 55)
            Me.Label7.Name = "Label7"
            Me.Label7.Size = New System.Drawing.Size(273, 20)
            Me.Label7.TabIndex = 375
            Me.Label7.Tag = "<LS:1504#>"
            Me.Label7.Text = "Zkratka pro stav skladu dodavatele "
            '
            'cboSklad
            '
            Appearance104.BorderColor = System.Drawing.Color.Silver
            Me.cboSklad.Appearance = Appearance104
            Me.cboSklad.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
            Me.cboSklad.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonToggleButton
            Me.cboSklad.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
            Me.cboSklad.Location = New System.Drawing.Point(282, 117)
            Me.cboSklad.Name = "cboSklad"
            Me.cboSklad.Size = New System.Drawing.Size(360, 19)
            Me.cboSklad.TabIndex = 387
            '
            'UltraLabel1
            '
            Appearance32.TextHAlignAsString = "Right"
            Me.UltraLabel1.Appearance = Appearance32
            Me.UltraLabel1.BackColorInternal = System.Drawing.Color.Transparent
            Me.UltraLabel1.Location = New System.Drawing.Point(3, 34)
            Me.UltraLabel1.Name = "UltraLabel1"
            Me.UltraLabel1.Size = New System.Drawing.Size(273, 20)
            Me.UltraLabel1.TabIndex = 406
            Me.UltraLabel1.Tag = "<LS:1503#>"
            Me.UltraLabel1.Text = "Kontaktní údaje v zápatí internetového obchodu :"
            '
            'UltraLabel5
            '
            Appearance1.TextHAlignAsString = "Right"
            Appearance1.TextVAlignAsString = "Middle"
            Me.UltraLabel5.Appearance = Appearance1
            Me.UltraLabel5.Location = New System.Drawing.Point(3, 118)
            Me.UltraLabel5.Name = "UltraLabel5"
            Me.UltraLabel5.Size = New System.Drawing.Size(273, 20)
            Me.UltraLabel5.TabIndex = 386
            Me.UltraLabel5.Tag = ""
            Me.UltraLabel5.Text = "Výchozí sklad:"
            '
            'txtZkratkaStavuSkladuDodavatele
            '
            Appearance6.BorderColor = System.Drawing.Color.Silver
            Me.txtZkratkaStavuSkladuDodavatele.Appearance = Appearance6
            Me.txtZkratkaStavuSkladuDodavatele.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
            Me.txtZkratkaStavuSkladuDodavatele.Location = New System.Drawing.Point(282, 54)
            Me.txtZkratkaStavuSkladuDodavatele.Name = "txtZkratkaStavuSkladuDodavatele"
            Me.txtZkratkaStavuSkladuDodavatele.Size = New System.Drawing.Size(360, 19)
            Me.txtZkratkaStavuSkladuDodavatele.TabIndex = 374
            '
            'UltraLabel4
            '
            Appearance38.TextHAlignAsString = "Right"
            Appearance38.TextVAlignAsString = "Middle"
            Me.UltraLabel4.Appearance = Appearance38
            Me.UltraLabel4.Location = New System.Drawing.Point(3, 97)
            Me.UltraLabel4.Name = "UltraLabel4"
            Me.UltraLabel4.Size = New System.Drawing.Size(273, 20)
            Me.UltraLabel4.TabIndex = 384
            Me.UltraLabel4.Tag = "<LS:1490#>"
            Me.UltraLabel4.Text = "Výchozí středisko:"
            '
            'UltraLabel8
            '
            Appearance64.TextHAlignAsString = "Right"
            Appearance64.TextVAlignAsString = "Middle"
            Me.UltraLabel8.Appearance = Appearance64
            Me.UltraLabel8.Location = New System.Drawing.Point(3, 76)
            Me.UltraLabel8.Name = "UltraLabel8"
            Me.UltraLabel8.Size = New System.Drawing.Size(273, 20)
            Me.UltraLabel8.TabIndex = 400
            Me.UltraLabel8.Tag = "<LS:1508#>"
            Me.UltraLabel8.Text = "Po příhlašení zobrazit :"
            '
            'txtEshopZahlaví
            '
            Appearance74.BorderColor = System.Drawing.Color.Silver
            Me.txtEshopZahlaví.Appearance = Appearance74
            Me.txtEshopZahlaví.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
            Me.txtEshopZahlaví.Location = New System.Drawing.Point(282, 12)
            Me.txtEshopZahlaví.Name = "txtEshopZahlaví"
            Me.txtEshopZahlaví.Size = New System.Drawing.Size(360, 19)
            Me.txtEshopZahlaví.TabIndex = 402
            '
            'cboShowAfterLogin
            '
            Appearance63.BorderColor = System.Drawing.Color.Silver
            Me.cboShowAfterLogin.Appearance = Appearance63
            Me.cboShowAfterLogin.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
            Me.cboShowAfterLogin.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonToggleButton
            Me.cboShowAfterLogin.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
            Me.cboShowAfterLogin.Location = New System.Drawing.Point(282, 75)
            Me.cboShowAfterLogin.Name = "cboShowAfterLogin"
            Me.cboShowAfterLogin.Size = New System.Drawing.Size(360, 19)
            Me.cboShowAfterLogin.TabIndex = 401
            '
            'UltraTabPageControl8
            '
            Me.UltraTabPageControl8.Controls.Add(Me.chkShowTecDocParams)
            Me.UltraTabPageControl8.Controls.Add(Me.nmPocetPolozkeNaStrankuDlazdice)
            Me.UltraTabPageControl8.Controls.Add(Me.UltraLabel7)
            Me.UltraTabPageControl8.Controls.Add(Me.chkShowTecDocMarks)
            Me.UltraTabPageControl8.Controls.Add(Me.nmPocetPolozkeNaStrankuSeznam)
            Me.UltraTabPageControl8.Controls.Add(Me.UltraLabel3)
            Me.UltraTabPageControl8.Controls.Add(Me.UltraLabel39)
            Me.UltraTabPageControl8.Controls.Add(Me.chkViewBonusInfo)
            Me.UltraTabPageControl8.Controls.Add(Me.chkViewMechanicalItemsDetail)
            Me.UltraTabPageControl8.Controls.Add(Me.nmPocetPolozkeNaStrankuDetail)
            Me.UltraTabPageControl8.Controls.Add(Me.Label9)
            Me.UltraTabPageControl8.Controls.Add(Me.chkZobrazitSlevu)
            Me.UltraTabPageControl8.Controls.Add(Me.chkViewOrders)
            Me.UltraTabPageControl8.Controls.Add(Me.chkViewSellInfo)
            Me.UltraTabPageControl8.Controls.Add(Me.chkViewInvoices)
            Me.UltraTabPageControl8.Location = New System.Drawing.Point(-10000, -10000)
            Me.UltraTabPageControl8.Name = "UltraTabPageControl8"
            Me.UltraTabPageControl8.Size = New System.Drawing.Size(732, 525)
            '
            'chkShowTecDocParams
            '
            Me.chkShowTecDocParams.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonToggleButton
            Me.chkShowTecDocParams.Location = New System.Drawing.Point(232, 243)
            Me.chkShowTecDocParams.Name = "chkShowTecDocParams"
            Me.chkShowTecDocParams.Size = New System.Drawing.Size(360, 20)
            Me.chkShowTecDocParams.TabIndex = 408
            Me.chkShowTecDocParams.Tag = ""
            Me.chkShowTecDocParams.Text = "Zobrazovat zákazníkovi volbu technických parametrů"
            '
            'nmPocetPolozkeNaStrankuDlazdice
            '
            Me.nmPocetPolozkeNaStrankuDlazdice.Location = New System.Drawing.Point(232, 185)
            Me.nmPocetPolozkeNaStrankuDlazdice.Name = "nmPocetPolozkeNaStrankuDlazdice"
            Me.nmPocetPolozkeNaStrankuDlazdice.Size = New System.Drawing.Size(50, 20)
            Me.nmPocetPolozkeNaStrankuDlazdice.TabIndex = 416
            '
            'UltraLabel7
            '
            Appearance105.TextHAlignAsString = "Right"
            Appearance105.TextVAlignAsString = "Middle"
            Me.UltraLabel7.Appearance = Appearance105
            Me.UltraLabel7.Location = New System.Drawing.Point(8, 185)
            Me.UltraLabel7.Name = "UltraLabel7"
            Me.UltraLabel7.Size = New System.Drawing.Size(218, 20)
            Me.UltraLabel7.TabIndex = 415
            Me.UltraLabel7.Tag = ""
            Me.UltraLabel7.Text = "Počet položek na stránku (dlaždice):"
            '
            'chkShowTecDocMarks
            '
            Me.chkShowTecDocMarks.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonToggleButton
            Me.chkShowTecDocMarks.Location = New System.Drawing.Point(232, 221)
            Me.chkShowTecDocMarks.Name = "chkShowTecDocMarks"
            Me.chkShowTecDocMarks.Size = New System.Drawing.Size(360, 20)
            Me.chkShowTecDocMarks.TabIndex = 407
            Me.chkShowTecDocMarks.Tag = ""
            Me.chkShowTecDocMarks.Text = "Zobrazovat zákazníkovi rozpis výrobců pro konstrukční skupinu"
            '
            'nmPocetPolozkeNaStrankuSeznam
            '
            Me.nmPocetPolozkeNaStrankuSeznam.Location = New System.Drawing.Point(232, 163)
            Me.nmPocetPolozkeNaStrankuSeznam.Name = "nmPocetPolozkeNaStrankuSeznam"
            Me.nmPocetPolozkeNaStrankuSeznam.Size = New System.Drawing.Size(50, 20)
            Me.nmPocetPolozkeNaStrankuSeznam.TabIndex = 414
            '
            'UltraLabel3
            '
            Appearance85.TextHAlignAsString = "Right"
            Appearance85.TextVAlignAsString = "Middle"
            Me.UltraLabel3.Appearance = Appearance85
            Me.UltraLabel3.Location = New System.Drawing.Point(8, 163)
            Me.UltraLabel3.Name = "UltraLabel3"
            Me.UltraLabel3.Size = New System.Drawing.Size(218, 20)
            Me.UltraLabel3.TabIndex = 413
            Me.UltraLabel3.Tag = ""
            Me.UltraLabel3.Text = "Počet položek na stránku (seznam):"
            '
            'UltraLabel39
            '
            Appearance75.BackColor = System.Drawing.Color.Transparent
            Appearance75.Image = My.Resources.Resources.Info_161
            Appearance75.ImageVAlign = Infragistics.Win.VAlign.Top
            Me.UltraLabel39.Appearance = Appearance75
            Me.UltraLabel39.Location = New System.Drawing.Point(248, 316)
            Me.UltraLabel39.Name = "UltraLabel39"
            Me.UltraLabel39.Size = New System.Drawing.Size(264, 64)
            Me.UltraLabel39.TabIndex = 4
            Me.UltraLabel39.Text = "Možnost zobrazit u hledané položky rozpis dodavatelů (zobrazuje se pouze nazev pr" & _
                "o eshop, skutecny nazev dodavatele se nezobrazuje)"
            '
            'chkViewBonusInfo
            '
            Me.chkViewBonusInfo.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonToggleButton
            Me.chkViewBonusInfo.Location = New System.Drawing.Point(232, 103)
            Me.chkViewBonusInfo.Name = "chkViewBonusInfo"
            Me.chkViewBonusInfo.Size = New System.Drawing.Size(368, 20)
            Me.chkViewBonusInfo.TabIndex = 412
            Me.chkViewBonusInfo.Tag = "<LS:3087#>"
            Me.chkViewBonusInfo.Text = "Zobrazovat informace o bonusovém programu"
            '
            'chkViewMechanicalItemsDetail
            '
            Appearance57.Image = My.Resources.Resources.Warning_16
            Me.chkViewMechanicalItemsDetail.Appearance = Appearance57
            Me.chkViewMechanicalItemsDetail.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonToggleButton
            Me.chkViewMechanicalItemsDetail.Location = New System.Drawing.Point(232, 290)
            Me.chkViewMechanicalItemsDetail.Name = "chkViewMechanicalItemsDetail"
            Me.chkViewMechanicalItemsDetail.Size = New System.Drawing.Size(368, 20)
            Me.chkViewMechanicalItemsDetail.TabIndex = 411
            Me.chkViewMechanicalItemsDetail.Tag = ""
            Me.chkViewMechanicalItemsDetail.Text = "Zobrazit rozpis dodavatelů u položek"
            '
            'nmPocetPolozkeNaStrankuDetail
            '
            Me.nmPocetPolozkeNaStrankuDetail.Location = New System.Drawing.Point(232, 141)
            Me.nmPocetPolozkeNaStrankuDetail.Name = "nmPocetPolozkeNaStrankuDetail"
            Me.nmPocetPolozkeNaStrankuDetail.Size = New System.Drawing.Size(50, 20)
            Me.nmPocetPolozkeNaStrankuDetail.TabIndex = 389
            '
            'Label9
            '
            Appearance97.TextHAlignAsString = "Right"
            Appearance97.TextVAlignAsString = "Middle"
            Me.Label9.Appearance = Appearance97
            Me.Label9.Location = New System.Drawing.Point(8, 141)
            Me.Label9.Name = "Label9"
            Me.Label9.Size = New System.Drawing.Size(218, 20)
            Me.Label9.TabIndex = 388
            Me.Label9.Tag = ""
            Me.Label9.Text = "Počet položek na stránku (detail):"
            '
            'chkZobrazitSlevu
            '
            Me.chkZobrazitSlevu.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonToggleButton
            Me.chkZobrazitSlevu.Location = New System.Drawing.Point(232, 14)
            Me.chkZobrazitSlevu.Name = "chkZobrazitSlevu"
            Me.chkZobrazitSlevu.Size = New System.Drawing.Size(368, 20)
            Me.chkZobrazitSlevu.TabIndex = 404
            Me.chkZobrazitSlevu.Tag = "<LS:1496#>"
            Me.chkZobrazitSlevu.Text = "Zobrazovat slevu zákazníka v eshopu"
            '
            'chkViewOrders
            '
            Me.chkViewOrders.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonToggleButton
            Me.chkViewOrders.Location = New System.Drawing.Point(232, 36)
            Me.chkViewOrders.Name = "chkViewOrders"
            Me.chkViewOrders.Size = New System.Drawing.Size(368, 20)
            Me.chkViewOrders.TabIndex = 408
            Me.chkViewOrders.Tag = "<LS:1497#>"
            Me.chkViewOrders.Text = "Zobrazovat přehled objednávek"
            '
            'chkViewSellInfo
            '
            Me.chkViewSellInfo.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonToggleButton
            Me.chkViewSellInfo.Location = New System.Drawing.Point(232, 81)
            Me.chkViewSellInfo.Name = "chkViewSellInfo"
            Me.chkViewSellInfo.Size = New System.Drawing.Size(368, 20)
            Me.chkViewSellInfo.TabIndex = 410
            Me.chkViewSellInfo.Tag = "<LS:1500#>"
            Me.chkViewSellInfo.Text = "Zobrazovat přehled obratů"
            '
            'chkViewInvoices
            '
            Me.chkViewInvoices.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonToggleButton
            Me.chkViewInvoices.Location = New System.Drawing.Point(232, 59)
            Me.chkViewInvoices.Name = "chkViewInvoices"
            Me.chkViewInvoices.Size = New System.Drawing.Size(368, 20)
            Me.chkViewInvoices.TabIndex = 409
            Me.chkViewInvoices.Tag = ""
            Me.chkViewInvoices.Text = "Zobrazovat přehled faktur/dodacích listů"
            '
            'UltraTabPageControl24
            '
            Me.UltraTabPageControl24.Controls.Add(Me.ChkDen_0)
            Me.UltraTabPageControl24.Controls.Add(Me.txtPopisDenniSlevaEshop)
            Me.UltraTabPageControl24.Controls.Add(Me.UltraLabel20)
            Me.UltraTabPageControl24.Controls.Add(Me.ChkDen_6)
            Me.UltraTabPageControl24.Controls.Add(Me.UltraLabel15)
            Me.UltraTabPageControl24.Controls.Add(Me.chkZobrazitInfoDenniSleva)
            Me.UltraTabPageControl24.Controls.Add(Me.nmSlevaDen_3)
            Me.UltraTabPageControl24.Controls.Add(Me.ChkDen_1)
            Me.UltraTabPageControl24.Controls.Add(Me.nmSlevaDen_2)
            Me.UltraTabPageControl24.Controls.Add(Me.UltraLabel27)
            Me.UltraTabPageControl24.Controls.Add(Me.UltraLabel19)
            Me.UltraTabPageControl24.Controls.Add(Me.ChkDen_7)
            Me.UltraTabPageControl24.Controls.Add(Me.UltraLabel17)
            Me.UltraTabPageControl24.Controls.Add(Me.nmSlevaDen_7)
            Me.UltraTabPageControl24.Controls.Add(Me.UltraLabel22)
            Me.UltraTabPageControl24.Controls.Add(Me.ChkDen_5)
            Me.UltraTabPageControl24.Controls.Add(Me.UltraLabel6)
            Me.UltraTabPageControl24.Controls.Add(Me.UltraLabel28)
            Me.UltraTabPageControl24.Controls.Add(Me.nmSlevaDen_4)
            Me.UltraTabPageControl24.Controls.Add(Me.ChkDen_4)
            Me.UltraTabPageControl24.Controls.Add(Me.nmSlevaDen_1)
            Me.UltraTabPageControl24.Controls.Add(Me.UltraLabel25)
            Me.UltraTabPageControl24.Controls.Add(Me.UltraLabel21)
            Me.UltraTabPageControl24.Controls.Add(Me.ChkDen_2)
            Me.UltraTabPageControl24.Controls.Add(Me.UltraLabel14)
            Me.UltraTabPageControl24.Controls.Add(Me.nmSlevaDen_6)
            Me.UltraTabPageControl24.Controls.Add(Me.UltraLabel24)
            Me.UltraTabPageControl24.Controls.Add(Me.ChkDen_3)
            Me.UltraTabPageControl24.Controls.Add(Me.UltraLabel18)
            Me.UltraTabPageControl24.Controls.Add(Me.UltraLabel26)
            Me.UltraTabPageControl24.Controls.Add(Me.nmSlevaDen_5)
            Me.UltraTabPageControl24.Controls.Add(Me.UltraLabel16)
            Me.UltraTabPageControl24.Controls.Add(Me.nmSlevaDen_0)
            Me.UltraTabPageControl24.Controls.Add(Me.UltraLabel23)
            Me.UltraTabPageControl24.Location = New System.Drawing.Point(-10000, -10000)
            Me.UltraTabPageControl24.Name = "UltraTabPageControl24"
            Me.UltraTabPageControl24.Size = New System.Drawing.Size(732, 525)
            '
            'ChkDen_0
            '
            Me.ChkDen_0.BackColor = System.Drawing.Color.Transparent
            Me.ChkDen_0.BackColorInternal = System.Drawing.Color.Transparent
            Me.ChkDen_0.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
            Me.ChkDen_0.Cursor = System.Windows.Forms.Cursors.Default
            Me.ChkDen_0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
            Me.ChkDen_0.Location = New System.Drawing.Point(18, 14)
            Me.ChkDen_0.Name = "ChkDen_0"
            Me.ChkDen_0.RightToLeft = System.Windows.Forms.RightToLeft.No
            Me.ChkDen_0.Size = New System.Drawing.Size(57, 21)
            Me.ChkDen_0.TabIndex = 320
            Me.ChkDen_0.Tag = "<LS:1515#>"
            Me.ChkDen_0.Text = "Vždy :"
            '
            'txtPopisDenniSlevaEshop
            '
            Appearance92.BorderColor = System.Drawing.Color.Silver
            Me.txtPopisDenniSlevaEshop.Appearance = Appearance92
            Me.txtPopisDenniSlevaEshop.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
            Me.txtPopisDenniSlevaEshop.Location = New System.Drawing.Point(308, 35)
            Me.txtPopisDenniSlevaEshop.Multiline = True
            Me.txtPopisDenniSlevaEshop.Name = "txtPopisDenniSlevaEshop"
            Me.txtPopisDenniSlevaEshop.Size = New System.Drawing.Size(335, 152)
            Me.txtPopisDenniSlevaEshop.TabIndex = 375
            '
            'UltraLabel20
            '
            Appearance14.TextHAlignAsString = "Right"
            Appearance14.TextVAlignAsString = "Middle"
            Me.UltraLabel20.Appearance = Appearance14
            Me.UltraLabel20.Location = New System.Drawing.Point(78, 80)
            Me.UltraLabel20.Name = "UltraLabel20"
            Me.UltraLabel20.Size = New System.Drawing.Size(54, 19)
            Me.UltraLabel20.TabIndex = 350
            Me.UltraLabel20.Tag = "<LS:1523#>"
            Me.UltraLabel20.Text = "Sleva:"
            '
            'ChkDen_6
            '
            Me.ChkDen_6.BackColor = System.Drawing.Color.Transparent
            Me.ChkDen_6.BackColorInternal = System.Drawing.Color.Transparent
            Me.ChkDen_6.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
            Me.ChkDen_6.Cursor = System.Windows.Forms.Cursors.Default
            Me.ChkDen_6.ForeColor = System.Drawing.Color.DarkGreen
            Me.ChkDen_6.Location = New System.Drawing.Point(18, 144)
            Me.ChkDen_6.Name = "ChkDen_6"
            Me.ChkDen_6.RightToLeft = System.Windows.Forms.RightToLeft.No
            Me.ChkDen_6.Size = New System.Drawing.Size(57, 21)
            Me.ChkDen_6.TabIndex = 322
            Me.ChkDen_6.Tag = "<LS:1521#>"
            Me.ChkDen_6.Text = "SO :"
            '
            'UltraLabel15
            '
            Appearance11.TextHAlignAsString = "Left"
            Appearance11.TextVAlignAsString = "Middle"
            Me.UltraLabel15.Appearance = Appearance11
            Me.UltraLabel15.Location = New System.Drawing.Point(229, 58)
            Me.UltraLabel15.Name = "UltraLabel15"
            Me.UltraLabel15.Size = New System.Drawing.Size(28, 19)
            Me.UltraLabel15.TabIndex = 349
            Me.UltraLabel15.Text = "%"
            '
            'chkZobrazitInfoDenniSleva
            '
            Me.chkZobrazitInfoDenniSleva.BackColor = System.Drawing.Color.Transparent
            Me.chkZobrazitInfoDenniSleva.BackColorInternal = System.Drawing.Color.Transparent
            Me.chkZobrazitInfoDenniSleva.Cursor = System.Windows.Forms.Cursors.Default
            Me.chkZobrazitInfoDenniSleva.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
            Me.chkZobrazitInfoDenniSleva.Location = New System.Drawing.Point(308, 14)
            Me.chkZobrazitInfoDenniSleva.Name = "chkZobrazitInfoDenniSleva"
            Me.chkZobrazitInfoDenniSleva.RightToLeft = System.Windows.Forms.RightToLeft.No
            Me.chkZobrazitInfoDenniSleva.Size = New System.Drawing.Size(335, 21)
            Me.chkZobrazitInfoDenniSleva.TabIndex = 365
            Me.chkZobrazitInfoDenniSleva.Tag = "<LS:1524#>"
            Me.chkZobrazitInfoDenniSleva.Text = "Zobrazit popis k denní slevě na eshopu"
            '
            'nmSlevaDen_3
            '
            Appearance99.BorderColor = System.Drawing.Color.Silver
            Me.nmSlevaDen_3.Appearance = Appearance99
            Me.nmSlevaDen_3.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
            Me.nmSlevaDen_3.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonToggleButton
            Me.nmSlevaDen_3.FormatString = "#0.00"
            Me.nmSlevaDen_3.Location = New System.Drawing.Point(138, 80)
            Me.nmSlevaDen_3.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
            Me.nmSlevaDen_3.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
            Me.nmSlevaDen_3.MaskInput = "nnnn.nn"
            Me.nmSlevaDen_3.MaxValue = 999999
            Me.nmSlevaDen_3.MinValue = -99999
            Me.nmSlevaDen_3.Name = "nmSlevaDen_3"
            Me.nmSlevaDen_3.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
            Me.nmSlevaDen_3.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.nmSlevaDen_3.Size = New System.Drawing.Size(85, 19)
            Me.nmSlevaDen_3.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
            Me.nmSlevaDen_3.TabIndex = 351
            Me.nmSlevaDen_3.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
            '
            'ChkDen_1
            '
            Me.ChkDen_1.BackColor = System.Drawing.Color.Transparent
            Me.ChkDen_1.BackColorInternal = System.Drawing.Color.Transparent
            Me.ChkDen_1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
            Me.ChkDen_1.Cursor = System.Windows.Forms.Cursors.Default
            Me.ChkDen_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
            Me.ChkDen_1.Location = New System.Drawing.Point(18, 36)
            Me.ChkDen_1.Name = "ChkDen_1"
            Me.ChkDen_1.RightToLeft = System.Windows.Forms.RightToLeft.No
            Me.ChkDen_1.Size = New System.Drawing.Size(57, 21)
            Me.ChkDen_1.TabIndex = 327
            Me.ChkDen_1.Tag = "<LS:1516#>"
            Me.ChkDen_1.Text = "PO :"
            '
            'nmSlevaDen_2
            '
            Appearance93.BorderColor = System.Drawing.Color.Silver
            Me.nmSlevaDen_2.Appearance = Appearance93
            Me.nmSlevaDen_2.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
            Me.nmSlevaDen_2.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonToggleButton
            Me.nmSlevaDen_2.FormatString = "#0.00"
            Me.nmSlevaDen_2.Location = New System.Drawing.Point(138, 58)
            Me.nmSlevaDen_2.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
            Me.nmSlevaDen_2.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
            Me.nmSlevaDen_2.MaskInput = "nnnn.nn"
            Me.nmSlevaDen_2.MaxValue = 999999
            Me.nmSlevaDen_2.MinValue = -99999
            Me.nmSlevaDen_2.Name = "nmSlevaDen_2"
            Me.nmSlevaDen_2.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
            Me.nmSlevaDen_2.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.nmSlevaDen_2.Size = New System.Drawing.Size(85, 19)
            Me.nmSlevaDen_2.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
            Me.nmSlevaDen_2.TabIndex = 348
            Me.nmSlevaDen_2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
            '
            'UltraLabel27
            '
            Appearance107.TextHAlignAsString = "Left"
            Appearance107.TextVAlignAsString = "Middle"
            Me.UltraLabel27.Appearance = Appearance107
            Me.UltraLabel27.Location = New System.Drawing.Point(229, 168)
            Me.UltraLabel27.Name = "UltraLabel27"
            Me.UltraLabel27.Size = New System.Drawing.Size(28, 19)
            Me.UltraLabel27.TabIndex = 364
            Me.UltraLabel27.Text = "%"
            '
            'UltraLabel19
            '
            Appearance15.TextHAlignAsString = "Left"
            Appearance15.TextVAlignAsString = "Middle"
            Me.UltraLabel19.Appearance = Appearance15
            Me.UltraLabel19.Location = New System.Drawing.Point(229, 80)
            Me.UltraLabel19.Name = "UltraLabel19"
            Me.UltraLabel19.Size = New System.Drawing.Size(28, 19)
            Me.UltraLabel19.TabIndex = 352
            Me.UltraLabel19.Text = "%"
            '
            'ChkDen_7
            '
            Me.ChkDen_7.BackColor = System.Drawing.Color.Transparent
            Me.ChkDen_7.BackColorInternal = System.Drawing.Color.Transparent
            Me.ChkDen_7.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
            Me.ChkDen_7.Cursor = System.Windows.Forms.Cursors.Default
            Me.ChkDen_7.ForeColor = System.Drawing.Color.Brown
            Me.ChkDen_7.Location = New System.Drawing.Point(18, 166)
            Me.ChkDen_7.Name = "ChkDen_7"
            Me.ChkDen_7.RightToLeft = System.Windows.Forms.RightToLeft.No
            Me.ChkDen_7.Size = New System.Drawing.Size(57, 21)
            Me.ChkDen_7.TabIndex = 321
            Me.ChkDen_7.Tag = "<LS:1522#>"
            Me.ChkDen_7.Text = "NE :"
            '
            'UltraLabel17
            '
            Appearance72.TextHAlignAsString = "Right"
            Appearance72.TextVAlignAsString = "Middle"
            Me.UltraLabel17.Appearance = Appearance72
            Me.UltraLabel17.Location = New System.Drawing.Point(78, 58)
            Me.UltraLabel17.Name = "UltraLabel17"
            Me.UltraLabel17.Size = New System.Drawing.Size(54, 19)
            Me.UltraLabel17.TabIndex = 347
            Me.UltraLabel17.Tag = "<LS:1523#>"
            Me.UltraLabel17.Text = "Sleva:"
            '
            'nmSlevaDen_7
            '
            Appearance95.BorderColor = System.Drawing.Color.Silver
            Me.nmSlevaDen_7.Appearance = Appearance95
            Me.nmSlevaDen_7.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
            Me.nmSlevaDen_7.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonToggleButton
            Me.nmSlevaDen_7.FormatString = "#0.00"
            Me.nmSlevaDen_7.Location = New System.Drawing.Point(138, 168)
            Me.nmSlevaDen_7.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
            Me.nmSlevaDen_7.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
            Me.nmSlevaDen_7.MaskInput = "nnnn.nn"
            Me.nmSlevaDen_7.MaxValue = 999999
            Me.nmSlevaDen_7.MinValue = -99999
            Me.nmSlevaDen_7.Name = "nmSlevaDen_7"
            Me.nmSlevaDen_7.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
            Me.nmSlevaDen_7.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.nmSlevaDen_7.Size = New System.Drawing.Size(85, 19)
            Me.nmSlevaDen_7.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
            Me.nmSlevaDen_7.TabIndex = 363
            Me.nmSlevaDen_7.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
            '
            'UltraLabel22
            '
            Appearance16.TextHAlignAsString = "Right"
            Appearance16.TextVAlignAsString = "Middle"
            Me.UltraLabel22.Appearance = Appearance16
            Me.UltraLabel22.Location = New System.Drawing.Point(78, 102)
            Me.UltraLabel22.Name = "UltraLabel22"
            Me.UltraLabel22.Size = New System.Drawing.Size(54, 19)
            Me.UltraLabel22.TabIndex = 353
            Me.UltraLabel22.Tag = "<LS:1523#>"
            Me.UltraLabel22.Text = "Sleva:"
            '
            'ChkDen_5
            '
            Me.ChkDen_5.BackColor = System.Drawing.Color.Transparent
            Me.ChkDen_5.BackColorInternal = System.Drawing.Color.Transparent
            Me.ChkDen_5.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
            Me.ChkDen_5.Cursor = System.Windows.Forms.Cursors.Default
            Me.ChkDen_5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
            Me.ChkDen_5.Location = New System.Drawing.Point(18, 122)
            Me.ChkDen_5.Name = "ChkDen_5"
            Me.ChkDen_5.RightToLeft = System.Windows.Forms.RightToLeft.No
            Me.ChkDen_5.Size = New System.Drawing.Size(57, 21)
            Me.ChkDen_5.TabIndex = 323
            Me.ChkDen_5.Tag = "<LS:1520#>"
            Me.ChkDen_5.Text = "PÁ :"
            '
            'UltraLabel6
            '
            Appearance71.TextHAlignAsString = "Left"
            Appearance71.TextVAlignAsString = "Middle"
            Me.UltraLabel6.Appearance = Appearance71
            Me.UltraLabel6.Location = New System.Drawing.Point(229, 36)
            Me.UltraLabel6.Name = "UltraLabel6"
            Me.UltraLabel6.Size = New System.Drawing.Size(28, 19)
            Me.UltraLabel6.TabIndex = 346
            Me.UltraLabel6.Text = "%"
            '
            'UltraLabel28
            '
            Appearance26.TextHAlignAsString = "Right"
            Appearance26.TextVAlignAsString = "Middle"
            Me.UltraLabel28.Appearance = Appearance26
            Me.UltraLabel28.Location = New System.Drawing.Point(78, 168)
            Me.UltraLabel28.Name = "UltraLabel28"
            Me.UltraLabel28.Size = New System.Drawing.Size(54, 19)
            Me.UltraLabel28.TabIndex = 362
            Me.UltraLabel28.Tag = "<LS:1523#>"
            Me.UltraLabel28.Text = "Sleva:"
            '
            'nmSlevaDen_4
            '
            Appearance100.BorderColor = System.Drawing.Color.Silver
            Me.nmSlevaDen_4.Appearance = Appearance100
            Me.nmSlevaDen_4.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
            Me.nmSlevaDen_4.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonToggleButton
            Me.nmSlevaDen_4.FormatString = "#0.00"
            Me.nmSlevaDen_4.Location = New System.Drawing.Point(138, 102)
            Me.nmSlevaDen_4.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
            Me.nmSlevaDen_4.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
            Me.nmSlevaDen_4.MaskInput = "nnnn.nn"
            Me.nmSlevaDen_4.MaxValue = 999999
            Me.nmSlevaDen_4.MinValue = -99999
            Me.nmSlevaDen_4.Name = "nmSlevaDen_4"
            Me.nmSlevaDen_4.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
            Me.nmSlevaDen_4.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.nmSlevaDen_4.Size = New System.Drawing.Size(85, 19)
            Me.nmSlevaDen_4.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
            Me.nmSlevaDen_4.TabIndex = 354
            Me.nmSlevaDen_4.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
            '
            'ChkDen_4
            '
            Me.ChkDen_4.BackColor = System.Drawing.Color.Transparent
            Me.ChkDen_4.BackColorInternal = System.Drawing.Color.Transparent
            Me.ChkDen_4.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
            Me.ChkDen_4.Cursor = System.Windows.Forms.Cursors.Default
            Me.ChkDen_4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
            Me.ChkDen_4.Location = New System.Drawing.Point(18, 100)
            Me.ChkDen_4.Name = "ChkDen_4"
            Me.ChkDen_4.RightToLeft = System.Windows.Forms.RightToLeft.No
            Me.ChkDen_4.Size = New System.Drawing.Size(57, 21)
            Me.ChkDen_4.TabIndex = 324
            Me.ChkDen_4.Tag = "<LS:1519#>"
            Me.ChkDen_4.Text = "ČT :"
            '
            'nmSlevaDen_1
            '
            Appearance43.BorderColor = System.Drawing.Color.Silver
            Me.nmSlevaDen_1.Appearance = Appearance43
            Me.nmSlevaDen_1.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
            Me.nmSlevaDen_1.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonToggleButton
            Me.nmSlevaDen_1.FormatString = "#0.00"
            Me.nmSlevaDen_1.Location = New System.Drawing.Point(138, 36)
            Me.nmSlevaDen_1.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
            Me.nmSlevaDen_1.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
            Me.nmSlevaDen_1.MaskInput = "nnnn.nn"
            Me.nmSlevaDen_1.MaxValue = 999999
            Me.nmSlevaDen_1.MinValue = -99999
            Me.nmSlevaDen_1.Name = "nmSlevaDen_1"
            Me.nmSlevaDen_1.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
            Me.nmSlevaDen_1.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.nmSlevaDen_1.Size = New System.Drawing.Size(85, 19)
            Me.nmSlevaDen_1.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
            Me.nmSlevaDen_1.TabIndex = 345
            Me.nmSlevaDen_1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
            '
            'UltraLabel25
            '
            Appearance21.TextHAlignAsString = "Left"
            Appearance21.TextVAlignAsString = "Middle"
            Me.UltraLabel25.Appearance = Appearance21
            Me.UltraLabel25.Location = New System.Drawing.Point(229, 146)
            Me.UltraLabel25.Name = "UltraLabel25"
            Me.UltraLabel25.Size = New System.Drawing.Size(28, 19)
            Me.UltraLabel25.TabIndex = 361
            Me.UltraLabel25.Text = "%"
            '
            'UltraLabel21
            '
            Appearance42.TextHAlignAsString = "Left"
            Appearance42.TextVAlignAsString = "Middle"
            Me.UltraLabel21.Appearance = Appearance42
            Me.UltraLabel21.Location = New System.Drawing.Point(229, 102)
            Me.UltraLabel21.Name = "UltraLabel21"
            Me.UltraLabel21.Size = New System.Drawing.Size(28, 19)
            Me.UltraLabel21.TabIndex = 355
            Me.UltraLabel21.Text = "%"
            '
            'ChkDen_2
            '
            Me.ChkDen_2.BackColor = System.Drawing.Color.Transparent
            Me.ChkDen_2.BackColorInternal = System.Drawing.Color.Transparent
            Me.ChkDen_2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
            Me.ChkDen_2.Cursor = System.Windows.Forms.Cursors.Default
            Me.ChkDen_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
            Me.ChkDen_2.Location = New System.Drawing.Point(18, 58)
            Me.ChkDen_2.Name = "ChkDen_2"
            Me.ChkDen_2.RightToLeft = System.Windows.Forms.RightToLeft.No
            Me.ChkDen_2.Size = New System.Drawing.Size(57, 21)
            Me.ChkDen_2.TabIndex = 326
            Me.ChkDen_2.Tag = "<LS:1517#>"
            Me.ChkDen_2.Text = "ÚT :"
            '
            'UltraLabel14
            '
            Appearance40.TextHAlignAsString = "Right"
            Appearance40.TextVAlignAsString = "Middle"
            Me.UltraLabel14.Appearance = Appearance40
            Me.UltraLabel14.Location = New System.Drawing.Point(78, 36)
            Me.UltraLabel14.Name = "UltraLabel14"
            Me.UltraLabel14.Size = New System.Drawing.Size(54, 19)
            Me.UltraLabel14.TabIndex = 344
            Me.UltraLabel14.Tag = "<LS:1523#>"
            Me.UltraLabel14.Text = "Sleva:"
            '
            'nmSlevaDen_6
            '
            Appearance101.BorderColor = System.Drawing.Color.Silver
            Me.nmSlevaDen_6.Appearance = Appearance101
            Me.nmSlevaDen_6.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
            Me.nmSlevaDen_6.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonToggleButton
            Me.nmSlevaDen_6.FormatString = "#0.00"
            Me.nmSlevaDen_6.Location = New System.Drawing.Point(138, 146)
            Me.nmSlevaDen_6.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
            Me.nmSlevaDen_6.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
            Me.nmSlevaDen_6.MaskInput = "nnnn.nn"
            Me.nmSlevaDen_6.MaxValue = 999999
            Me.nmSlevaDen_6.MinValue = -99999
            Me.nmSlevaDen_6.Name = "nmSlevaDen_6"
            Me.nmSlevaDen_6.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
            Me.nmSlevaDen_6.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.nmSlevaDen_6.Size = New System.Drawing.Size(85, 19)
            Me.nmSlevaDen_6.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
            Me.nmSlevaDen_6.TabIndex = 360
            Me.nmSlevaDen_6.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
            '
            'UltraLabel24
            '
            Appearance22.TextHAlignAsString = "Right"
            Appearance22.TextVAlignAsString = "Middle"
            Me.UltraLabel24.Appearance = Appearance22
            Me.UltraLabel24.Location = New System.Drawing.Point(78, 124)
            Me.UltraLabel24.Name = "UltraLabel24"
            Me.UltraLabel24.Size = New System.Drawing.Size(54, 19)
            Me.UltraLabel24.TabIndex = 356
            Me.UltraLabel24.Tag = "<LS:1523#>"
            Me.UltraLabel24.Text = "Sleva:"
            '
            'ChkDen_3
            '
            Me.ChkDen_3.BackColor = System.Drawing.Color.Transparent
            Me.ChkDen_3.BackColorInternal = System.Drawing.Color.Transparent
            Me.ChkDen_3.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
            Me.ChkDen_3.Cursor = System.Windows.Forms.Cursors.Default
            Me.ChkDen_3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
            Me.ChkDen_3.Location = New System.Drawing.Point(18, 80)
            Me.ChkDen_3.Name = "ChkDen_3"
            Me.ChkDen_3.RightToLeft = System.Windows.Forms.RightToLeft.No
            Me.ChkDen_3.Size = New System.Drawing.Size(57, 21)
            Me.ChkDen_3.TabIndex = 325
            Me.ChkDen_3.Tag = "<LS:1518#>"
            Me.ChkDen_3.Text = "ST :"
            '
            'UltraLabel18
            '
            Appearance4.TextHAlignAsString = "Left"
            Appearance4.TextVAlignAsString = "Middle"
            Me.UltraLabel18.Appearance = Appearance4
            Me.UltraLabel18.Location = New System.Drawing.Point(229, 14)
            Me.UltraLabel18.Name = "UltraLabel18"
            Me.UltraLabel18.Size = New System.Drawing.Size(28, 19)
            Me.UltraLabel18.TabIndex = 343
            Me.UltraLabel18.Text = "%"
            '
            'UltraLabel26
            '
            Appearance23.TextHAlignAsString = "Right"
            Appearance23.TextVAlignAsString = "Middle"
            Me.UltraLabel26.Appearance = Appearance23
            Me.UltraLabel26.Location = New System.Drawing.Point(78, 146)
            Me.UltraLabel26.Name = "UltraLabel26"
            Me.UltraLabel26.Size = New System.Drawing.Size(54, 19)
            Me.UltraLabel26.TabIndex = 359
            Me.UltraLabel26.Tag = "<LS:1523#>"
            Me.UltraLabel26.Text = "Sleva:"
            '
            'nmSlevaDen_5
            '
            Appearance102.BorderColor = System.Drawing.Color.Silver
            Me.nmSlevaDen_5.Appearance = Appearance102
            Me.nmSlevaDen_5.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
            Me.nmSlevaDen_5.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonToggleButton
            Me.nmSlevaDen_5.FormatString = "#0.00"
            Me.nmSlevaDen_5.Location = New System.Drawing.Point(138, 124)
            Me.nmSlevaDen_5.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
            Me.nmSlevaDen_5.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
            Me.nmSlevaDen_5.MaskInput = "nnnn.nn"
            Me.nmSlevaDen_5.MaxValue = 999999
            Me.nmSlevaDen_5.MinValue = -99999
            Me.nmSlevaDen_5.Name = "nmSlevaDen_5"
            Me.nmSlevaDen_5.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
            Me.nmSlevaDen_5.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.nmSlevaDen_5.Size = New System.Drawing.Size(85, 19)
            Me.nmSlevaDen_5.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
            Me.nmSlevaDen_5.TabIndex = 357
            Me.nmSlevaDen_5.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
            '
            'UltraLabel16
            '
            Appearance17.TextHAlignAsString = "Right"
            Appearance17.TextVAlignAsString = "Middle"
            Me.UltraLabel16.Appearance = Appearance17
            Me.UltraLabel16.Location = New System.Drawing.Point(78, 14)
            Me.UltraLabel16.Name = "UltraLabel16"
            Me.UltraLabel16.Size = New System.Drawing.Size(54, 19)
            Me.UltraLabel16.TabIndex = 341
            Me.UltraLabel16.Tag = "<LS:1523#>"
            Me.UltraLabel16.Text = "Sleva:"
            '
            'nmSlevaDen_0
            '
            Appearance103.BorderColor = System.Drawing.Color.Silver
            Me.nmSlevaDen_0.Appearance = Appearance103
            Me.nmSlevaDen_0.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
            Me.nmSlevaDen_0.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonToggleButton
            Me.nmSlevaDen_0.FormatString = "#0.00"
            Me.nmSlevaDen_0.Location = New System.Drawing.Point(138, 14)
            Me.nmSlevaDen_0.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
            Me.nmSlevaDen_0.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
            Me.nmSlevaDen_0.MaskInput = "nnnn.nn"
            Me.nmSlevaDen_0.MaxValue = 999999
            Me.nmSlevaDen_0.MinValue = -99999
            Me.nmSlevaDen_0.Name = "nmSlevaDen_0"
            Me.nmSlevaDen_0.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
            Me.nmSlevaDen_0.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.nmSlevaDen_0.Size = New System.Drawing.Size(85, 19)
            Me.nmSlevaDen_0.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
            Me.nmSlevaDen_0.TabIndex = 342
            Me.nmSlevaDen_0.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
            '
            'UltraLabel23
            '
            Appearance53.TextHAlignAsString = "Left"
            Appearance53.TextVAlignAsString = "Middle"
            Me.UltraLabel23.Appearance = Appearance53
            Me.UltraLabel23.Location = New System.Drawing.Point(229, 124)
            Me.UltraLabel23.Name = "UltraLabel23"
            Me.UltraLabel23.Size = New System.Drawing.Size(28, 19)
            Me.UltraLabel23.TabIndex = 358
            Me.UltraLabel23.Text = "%"
            '
            'UltraTabPageControl10
            '
            Me.UltraTabPageControl10.Controls.Add(Me.SctlSetEshop_IPAdresy1)
            Me.UltraTabPageControl10.Controls.Add(Me.Panel1)
            Me.UltraTabPageControl10.Controls.Add(Me.Panel2)
            Me.UltraTabPageControl10.Location = New System.Drawing.Point(-10000, -10000)
            Me.UltraTabPageControl10.Name = "UltraTabPageControl10"
            Me.UltraTabPageControl10.Size = New System.Drawing.Size(732, 525)
            '
            'SctlSetEshop_IPAdresy1
            '
            Me.SctlSetEshop_IPAdresy1.Dock = System.Windows.Forms.DockStyle.Fill
            Me.SctlSetEshop_IPAdresy1.Location = New System.Drawing.Point(0, 138)
            Me.SctlSetEshop_IPAdresy1.Name = "SctlSetEshop_IPAdresy1"
            Me.SctlSetEshop_IPAdresy1.Size = New System.Drawing.Size(732, 387)
            Me.SctlSetEshop_IPAdresy1.TabIndex = 404
            '
            'Panel1
            '
            Me.Panel1.Controls.Add(Me.chkPouzivatBlackList)
            Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
            Me.Panel1.Location = New System.Drawing.Point(0, 105)
            Me.Panel1.Name = "Panel1"
            Me.Panel1.Padding = New System.Windows.Forms.Padding(10)
            Me.Panel1.Size = New System.Drawing.Size(732, 33)
            Me.Panel1.TabIndex = 403
            '
            'chkPouzivatBlackList
            '
            Me.chkPouzivatBlackList.Dock = System.Windows.Forms.DockStyle.Fill
            Me.chkPouzivatBlackList.Location = New System.Drawing.Point(10, 10)
            Me.chkPouzivatBlackList.Name = "chkPouzivatBlackList"
            Me.chkPouzivatBlackList.Size = New System.Drawing.Size(712, 13)
            Me.chkPouzivatBlackList.TabIndex = 402
            Me.chkPouzivatBlackList.Tag = "<LS:1533#>"
            Me.chkPouzivatBlackList.Text = "Používat systém blokování přístupu dle IP adres"
            '
            'Panel2
            '
            Me.Panel2.Controls.Add(Me.chkPouzivatUzamykaniUctu)
            Me.Panel2.Controls.Add(Me.UltraLabel2)
            Me.Panel2.Controls.Add(Me.chkZamykatUctyTrvale)
            Me.Panel2.Controls.Add(Me.chkFreeLogin)
            Me.Panel2.Controls.Add(Me.nmLimitDennihoPoctuHledani)
            Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
            Me.Panel2.Location = New System.Drawing.Point(0, 0)
            Me.Panel2.Name = "Panel2"
            Me.Panel2.Size = New System.Drawing.Size(732, 105)
            Me.Panel2.TabIndex = 406
            '
            'chkPouzivatUzamykaniUctu
            '
            Me.chkPouzivatUzamykaniUctu.Location = New System.Drawing.Point(85, 39)
            Me.chkPouzivatUzamykaniUctu.Name = "chkPouzivatUzamykaniUctu"
            Me.chkPouzivatUzamykaniUctu.Size = New System.Drawing.Size(422, 20)
            Me.chkPouzivatUzamykaniUctu.TabIndex = 402
            Me.chkPouzivatUzamykaniUctu.Tag = "<LS:1529#>"
            Me.chkPouzivatUzamykaniUctu.Text = "Používat systém blokování přístupu při překročení denního limitu vyhledávání"
            '
            'UltraLabel2
            '
            Me.UltraLabel2.Location = New System.Drawing.Point(14, 65)
            Me.UltraLabel2.Name = "UltraLabel2"
            Me.UltraLabel2.Size = New System.Drawing.Size(65, 21)
            Me.UltraLabel2.TabIndex = 405
            Me.UltraLabel2.Tag = "<LS:1530#>"
            Me.UltraLabel2.Text = "Denní limit :"
            '
            'chkZamykatUctyTrvale
            '
            Me.chkZamykatUctyTrvale.Location = New System.Drawing.Point(191, 65)
            Me.chkZamykatUctyTrvale.Name = "chkZamykatUctyTrvale"
            Me.chkZamykatUctyTrvale.Size = New System.Drawing.Size(238, 21)
            Me.chkZamykatUctyTrvale.TabIndex = 403
            Me.chkZamykatUctyTrvale.Tag = "<LS:1531#>"
            Me.chkZamykatUctyTrvale.Text = "Blokovat účty trvale "
            '
            'chkFreeLogin
            '
            Me.chkFreeLogin.Location = New System.Drawing.Point(85, 13)
            Me.chkFreeLogin.Name = "chkFreeLogin"
            Me.chkFreeLogin.Size = New System.Drawing.Size(410, 20)
            Me.chkFreeLogin.TabIndex = 399
            Me.chkFreeLogin.Tag = "<LS:1501#>"
            Me.chkFreeLogin.Text = "Umožnit přihlášení neregistrovaným zákazníkům"
            '
            'nmLimitDennihoPoctuHledani
            '
            Me.nmLimitDennihoPoctuHledani.Location = New System.Drawing.Point(85, 65)
            Me.nmLimitDennihoPoctuHledani.MinValue = 0
            Me.nmLimitDennihoPoctuHledani.Name = "nmLimitDennihoPoctuHledani"
            Me.nmLimitDennihoPoctuHledani.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.nmLimitDennihoPoctuHledani.Size = New System.Drawing.Size(100, 21)
            Me.nmLimitDennihoPoctuHledani.TabIndex = 404
            '
            'UltraTabPageControl7
            '
            Me.UltraTabPageControl7.Controls.Add(Me.chkEmailCopy)
            Me.UltraTabPageControl7.Controls.Add(Me.txtEmailCopy)
            Me.UltraTabPageControl7.Controls.Add(Me.UltraLabel9)
            Me.UltraTabPageControl7.Controls.Add(Me.txtEmailText)
            Me.UltraTabPageControl7.Controls.Add(Me.txtEshopMailAdress)
            Me.UltraTabPageControl7.Controls.Add(Me.UltraLabel11)
            Me.UltraTabPageControl7.Controls.Add(Me.txtSMTPLogin)
            Me.UltraTabPageControl7.Controls.Add(Me.UltraLabel30)
            Me.UltraTabPageControl7.Controls.Add(Me.chkUseSSL)
            Me.UltraTabPageControl7.Controls.Add(Me.UltraLabel12)
            Me.UltraTabPageControl7.Controls.Add(Me.UltraLabel13)
            Me.UltraTabPageControl7.Controls.Add(Me.txtEmailPredmet)
            Me.UltraTabPageControl7.Controls.Add(Me.UltraLabel10)
            Me.UltraTabPageControl7.Controls.Add(Me.txtSMTPPass)
            Me.UltraTabPageControl7.Controls.Add(Me.txtSMTPServer)
            Me.UltraTabPageControl7.Controls.Add(Me.UltraLabel29)
            Me.UltraTabPageControl7.Controls.Add(Me.nmSMTPPort)
            Me.UltraTabPageControl7.Location = New System.Drawing.Point(1, 34)
            Me.UltraTabPageControl7.Name = "UltraTabPageControl7"
            Me.UltraTabPageControl7.Size = New System.Drawing.Size(732, 525)
            '
            'UltraLabel9
            '
            Appearance7.TextHAlignAsString = "Right"
            Me.UltraLabel9.Appearance = Appearance7
            Me.UltraLabel9.BackColorInternal = System.Drawing.Color.Transparent
            Me.UltraLabel9.Location = New System.Drawing.Point(5, 33)
            Me.UltraLabel9.Name = "UltraLabel9"
            Me.UltraLabel9.Size = New System.Drawing.Size(303, 20)
            Me.UltraLabel9.TabIndex = 403
            Me.UltraLabel9.Tag = "<LS:1509#>"
            Me.UltraLabel9.Text = "SMTP Server :"
            '
            'txtEmailText
            '
            Appearance8.BorderColor = System.Drawing.Color.Silver
            Me.txtEmailText.Appearance = Appearance8
            Me.txtEmailText.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
            Me.txtEmailText.Location = New System.Drawing.Point(312, 161)
            Me.txtEmailText.Multiline = True
            Me.txtEmailText.Name = "txtEmailText"
            Me.txtEmailText.Size = New System.Drawing.Size(314, 80)
            Me.txtEmailText.TabIndex = 415
            '
            'txtEshopMailAdress
            '
            Appearance12.BorderColor = System.Drawing.Color.Silver
            Me.txtEshopMailAdress.Appearance = Appearance12
            Me.txtEshopMailAdress.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
            Me.txtEshopMailAdress.Location = New System.Drawing.Point(312, 12)
            Me.txtEshopMailAdress.Name = "txtEshopMailAdress"
            Me.txtEshopMailAdress.Size = New System.Drawing.Size(314, 19)
            Me.txtEshopMailAdress.TabIndex = 411
            '
            'UltraLabel11
            '
            Appearance25.TextHAlignAsString = "Right"
            Me.UltraLabel11.Appearance = Appearance25
            Me.UltraLabel11.BackColorInternal = System.Drawing.Color.Transparent
            Me.UltraLabel11.Location = New System.Drawing.Point(5, 75)
            Me.UltraLabel11.Name = "UltraLabel11"
            Me.UltraLabel11.Size = New System.Drawing.Size(303, 20)
            Me.UltraLabel11.TabIndex = 407
            Me.UltraLabel11.Tag = "<LS:1511#>"
            Me.UltraLabel11.Text = "Přihlašovací heslo :"
            '
            'txtSMTPLogin
            '
            Appearance27.BorderColor = System.Drawing.Color.Silver
            Me.txtSMTPLogin.Appearance = Appearance27
            Me.txtSMTPLogin.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
            Me.txtSMTPLogin.Location = New System.Drawing.Point(312, 54)
            Me.txtSMTPLogin.Name = "txtSMTPLogin"
            Me.txtSMTPLogin.Size = New System.Drawing.Size(314, 19)
            Me.txtSMTPLogin.TabIndex = 404
            '
            'UltraLabel30
            '
            Appearance28.TextHAlignAsString = "Right"
            Me.UltraLabel30.Appearance = Appearance28
            Me.UltraLabel30.BackColorInternal = System.Drawing.Color.Transparent
            Me.UltraLabel30.Location = New System.Drawing.Point(5, 161)
            Me.UltraLabel30.Name = "UltraLabel30"
            Me.UltraLabel30.Size = New System.Drawing.Size(303, 20)
            Me.UltraLabel30.TabIndex = 416
            Me.UltraLabel30.Tag = "<LS:1514#>"
            Me.UltraLabel30.Text = "Text emailu (potvrzení objednávky) :"
            '
            'chkUseSSL
            '
            Me.chkUseSSL.Location = New System.Drawing.Point(312, 97)
            Me.chkUseSSL.Name = "chkUseSSL"
            Me.chkUseSSL.Size = New System.Drawing.Size(314, 20)
            Me.chkUseSSL.TabIndex = 410
            Me.chkUseSSL.Text = "SSL"
            '
            'UltraLabel12
            '
            Appearance18.TextHAlignAsString = "Right"
            Appearance18.TextVAlignAsString = "Middle"
            Me.UltraLabel12.Appearance = Appearance18
            Me.UltraLabel12.AutoSize = True
            Me.UltraLabel12.Location = New System.Drawing.Point(539, 36)
            Me.UltraLabel12.Name = "UltraLabel12"
            Me.UltraLabel12.Size = New System.Drawing.Size(31, 14)
            Me.UltraLabel12.TabIndex = 408
            Me.UltraLabel12.Text = "Port :"
            '
            'UltraLabel13
            '
            Appearance19.TextHAlignAsString = "Right"
            Me.UltraLabel13.Appearance = Appearance19
            Me.UltraLabel13.BackColorInternal = System.Drawing.Color.Transparent
            Me.UltraLabel13.Location = New System.Drawing.Point(5, 12)
            Me.UltraLabel13.Name = "UltraLabel13"
            Me.UltraLabel13.Size = New System.Drawing.Size(303, 20)
            Me.UltraLabel13.TabIndex = 412
            Me.UltraLabel13.Tag = ""
            Me.UltraLabel13.Text = "Emailová adresa odesílatele pro eshop:"
            '
            'txtEmailPredmet
            '
            Appearance20.BorderColor = System.Drawing.Color.Silver
            Me.txtEmailPredmet.Appearance = Appearance20
            Me.txtEmailPredmet.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
            Me.txtEmailPredmet.Location = New System.Drawing.Point(312, 140)
            Me.txtEmailPredmet.Name = "txtEmailPredmet"
            Me.txtEmailPredmet.Size = New System.Drawing.Size(314, 19)
            Me.txtEmailPredmet.TabIndex = 413
            '
            'UltraLabel10
            '
            Appearance29.TextHAlignAsString = "Right"
            Me.UltraLabel10.Appearance = Appearance29
            Me.UltraLabel10.BackColorInternal = System.Drawing.Color.Transparent
            Me.UltraLabel10.Location = New System.Drawing.Point(5, 54)
            Me.UltraLabel10.Name = "UltraLabel10"
            Me.UltraLabel10.Size = New System.Drawing.Size(303, 20)
            Me.UltraLabel10.TabIndex = 405
            Me.UltraLabel10.Tag = "<LS:1510#>"
            Me.UltraLabel10.Text = "Uživatelské jméno :"
            '
            'txtSMTPPass
            '
            Appearance30.BorderColor = System.Drawing.Color.Silver
            Me.txtSMTPPass.Appearance = Appearance30
            Me.txtSMTPPass.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
            Me.txtSMTPPass.Location = New System.Drawing.Point(312, 75)
            Me.txtSMTPPass.Name = "txtSMTPPass"
            Me.txtSMTPPass.Size = New System.Drawing.Size(314, 19)
            Me.txtSMTPPass.TabIndex = 406
            '
            'txtSMTPServer
            '
            Appearance31.BorderColor = System.Drawing.Color.Silver
            Me.txtSMTPServer.Appearance = Appearance31
            Me.txtSMTPServer.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
            Me.txtSMTPServer.Location = New System.Drawing.Point(312, 33)
            Me.txtSMTPServer.Name = "txtSMTPServer"
            Me.txtSMTPServer.Size = New System.Drawing.Size(213, 19)
            Me.txtSMTPServer.TabIndex = 402
            '
            'UltraLabel29
            '
            Appearance24.TextHAlignAsString = "Right"
            Me.UltraLabel29.Appearance = Appearance24
            Me.UltraLabel29.BackColorInternal = System.Drawing.Color.Transparent
            Me.UltraLabel29.Location = New System.Drawing.Point(5, 140)
            Me.UltraLabel29.Name = "UltraLabel29"
            Me.UltraLabel29.Size = New System.Drawing.Size(303, 20)
            Me.UltraLabel29.TabIndex = 414
            Me.UltraLabel29.Tag = "<LS:1513#>"
            Me.UltraLabel29.Text = "Text předmětu emailu (potvrzení objednávky) :"
            '
            'nmSMTPPort
            '
            Me.nmSMTPPort.Location = New System.Drawing.Point(576, 33)
            Me.nmSMTPPort.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
            Me.nmSMTPPort.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
            Me.nmSMTPPort.Name = "nmSMTPPort"
            Me.nmSMTPPort.Size = New System.Drawing.Size(50, 20)
            Me.nmSMTPPort.TabIndex = 409
            Me.nmSMTPPort.Value = New Decimal(New Integer() {25, 0, 0, 0})
            '
            'UltraTabPageControl1
            '
            Me.UltraTabPageControl1.Controls.Add(Me.chkZobrazitCislaSkupinVElektru)
            Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
            Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
            Me.UltraTabPageControl1.Size = New System.Drawing.Size(732, 525)
            '
            'chkZobrazitCislaSkupinVElektru
            '
            Me.chkZobrazitCislaSkupinVElektru.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonToggleButton
            Me.chkZobrazitCislaSkupinVElektru.Location = New System.Drawing.Point(15, 14)
            Me.chkZobrazitCislaSkupinVElektru.Name = "chkZobrazitCislaSkupinVElektru"
            Me.chkZobrazitCislaSkupinVElektru.Size = New System.Drawing.Size(360, 20)
            Me.chkZobrazitCislaSkupinVElektru.TabIndex = 407
            Me.chkZobrazitCislaSkupinVElektru.Tag = "<LS:1506#>"
            Me.chkZobrazitCislaSkupinVElektru.Text = "V elektrokatalogu zobrazovat čísla skupin"
            '
            'Nastaveni_Eshop_Fill_Panel
            '
            Me.Nastaveni_Eshop_Fill_Panel.BackColor = System.Drawing.SystemColors.Control
            Me.Nastaveni_Eshop_Fill_Panel.Controls.Add(Me.tbPhones_Customer)
            Me.Nastaveni_Eshop_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
            Me.Nastaveni_Eshop_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
            Me.Nastaveni_Eshop_Fill_Panel.Location = New System.Drawing.Point(0, 0)
            Me.Nastaveni_Eshop_Fill_Panel.Name = "Nastaveni_Eshop_Fill_Panel"
            Me.Nastaveni_Eshop_Fill_Panel.Padding = New System.Windows.Forms.Padding(5)
            Me.Nastaveni_Eshop_Fill_Panel.Size = New System.Drawing.Size(744, 570)
            Me.Nastaveni_Eshop_Fill_Panel.TabIndex = 0
            '
            'tbPhones_Customer
            '
            Me.tbPhones_Customer.AccessibleName = ""
            Appearance10.BackColor = System.Drawing.Color.WhiteSmoke
            Appearance10.BackColor2 = System.Drawing.Color.White
            Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalWithGlassLeft50
            Appearance10.BorderColor = System.Drawing.Color.DarkGray
            Appearance10.FontData.BoldAsString = "True"
            Appearance10.FontData.Name = "Tahoma"
            Me.tbPhones_Customer.ActiveTabAppearance = Appearance10
            Appearance9.BackColor = System.Drawing.SystemColors.Control
            Appearance9.BorderColor = System.Drawing.Color.Silver
            Me.tbPhones_Customer.Appearance = Appearance9
            Appearance33.BackColor = System.Drawing.Color.WhiteSmoke
            Appearance33.BackGradientStyle = Infragistics.Win.GradientStyle.None
            Appearance33.BorderColor = System.Drawing.Color.DarkGray
            Me.tbPhones_Customer.ClientAreaAppearance = Appearance33
            Me.tbPhones_Customer.Controls.Add(Me.UltraTabSharedControlsPage2)
            Me.tbPhones_Customer.Controls.Add(Me.UltraTabSharedControlsPage4)
            Me.tbPhones_Customer.Controls.Add(Me.UltraTabPageControl6)
            Me.tbPhones_Customer.Controls.Add(Me.UltraTabPageControl7)
            Me.tbPhones_Customer.Controls.Add(Me.UltraTabPageControl8)
            Me.tbPhones_Customer.Controls.Add(Me.UltraTabPageControl24)
            Me.tbPhones_Customer.Controls.Add(Me.UltraTabPageControl10)
            Me.tbPhones_Customer.Controls.Add(Me.UltraTabPageControl1)
            Me.tbPhones_Customer.Dock = System.Windows.Forms.DockStyle.Fill
            Me.tbPhones_Customer.Location = New System.Drawing.Point(5, 5)
            Me.tbPhones_Customer.Name = "tbPhones_Customer"
            Me.tbPhones_Customer.SharedControlsPage = Me.UltraTabSharedControlsPage2
            Me.tbPhones_Customer.Size = New System.Drawing.Size(734, 560)
            Me.tbPhones_Customer.SpaceAfterTabs = New Infragistics.Win.DefaultableInteger(0)
            Me.tbPhones_Customer.SpaceBeforeTabs = New Infragistics.Win.DefaultableInteger(0)
            Me.tbPhones_Customer.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.VisualStudio2005
            Appearance34.BackColor = System.Drawing.SystemColors.Control
            Me.tbPhones_Customer.TabHeaderAreaAppearance = Appearance34
            Me.tbPhones_Customer.TabIndex = 415
            Me.tbPhones_Customer.TabPadding = New System.Drawing.Size(2, 8)
            UltraTab2.Key = "HomePage"
            UltraTab2.TabPage = Me.UltraTabPageControl6
            UltraTab2.Text = "Obecné"
            UltraTab3.Key = "Manager"
            UltraTab3.TabPage = Me.UltraTabPageControl8
            UltraTab3.Text = "Zobrazení informací"
            UltraTab1.Key = "Komunikator"
            UltraTab1.TabPage = Me.UltraTabPageControl24
            UltraTab1.Text = "Denní slevy/akce"
            UltraTab4.Key = "Objednavky"
            UltraTab4.TabPage = Me.UltraTabPageControl10
            UltraTab4.Text = "Zabezpečení"
            UltraTab6.Key = "Email"
            UltraTab6.TabPage = Me.UltraTabPageControl7
            UltraTab6.Text = "Emailová komunikace"
            UltraTab5.TabPage = Me.UltraTabPageControl1
            UltraTab5.Text = "Speciální"
            Me.tbPhones_Customer.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab2, UltraTab3, UltraTab1, UltraTab4, UltraTab6, UltraTab5})
            Me.tbPhones_Customer.UseAppStyling = False
            Me.tbPhones_Customer.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
            Me.tbPhones_Customer.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.VisualStudio
            '
            'UltraTabSharedControlsPage2
            '
            Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(-10000, -10000)
            Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
            Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(732, 525)
            '
            'UltraTabSharedControlsPage4
            '
            Me.UltraTabSharedControlsPage4.Location = New System.Drawing.Point(-10000, -10000)
            Me.UltraTabSharedControlsPage4.Name = "UltraTabSharedControlsPage4"
            Me.UltraTabSharedControlsPage4.Size = New System.Drawing.Size(701, 285)
            '
            'txtEmailCopy
            '
            Appearance5.BorderColor = System.Drawing.Color.Silver
            Me.txtEmailCopy.Appearance = Appearance5
            Me.txtEmailCopy.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
            Me.txtEmailCopy.Location = New System.Drawing.Point(312, 243)
            Me.txtEmailCopy.Name = "txtEmailCopy"
            Me.txtEmailCopy.Size = New System.Drawing.Size(314, 19)
            Me.txtEmailCopy.TabIndex = 417
            '
            'chkEmailCopy
            '
            Appearance106.TextHAlignAsString = "Right"
            Me.chkEmailCopy.Appearance = Appearance106
            Me.chkEmailCopy.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonToggleButton
            Me.chkEmailCopy.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
            Me.chkEmailCopy.Location = New System.Drawing.Point(5, 242)
            Me.chkEmailCopy.Name = "chkEmailCopy"
            Me.chkEmailCopy.Size = New System.Drawing.Size(303, 20)
            Me.chkEmailCopy.TabIndex = 419
            Me.chkEmailCopy.Tag = ""
            Me.chkEmailCopy.Text = "Zasílat kopie objednávek na adresu:"
            '
            'sctlSetEshop
            '
            Me.BackColor = System.Drawing.Color.WhiteSmoke
            Me.Controls.Add(Me.Nastaveni_Eshop_Fill_Panel)
            Me.Name = "sctlSetEshop"
            Me.Size = New System.Drawing.Size(744, 570)
            Me.UltraTabPageControl6.ResumeLayout(False)
            Me.UltraTabPageControl6.PerformLayout()
            CType(Me.chkUseTecDoc, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.txtEshopKontaktniUdaje, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.cboStredisko, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.cboSklad, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.txtZkratkaStavuSkladuDodavatele, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.txtEshopZahlaví, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.cboShowAfterLogin, System.ComponentModel.ISupportInitialize).EndInit()
            Me.UltraTabPageControl8.ResumeLayout(False)
            CType(Me.chkShowTecDocParams, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.nmPocetPolozkeNaStrankuDlazdice, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.chkShowTecDocMarks, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.nmPocetPolozkeNaStrankuSeznam, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.chkViewBonusInfo, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.chkViewMechanicalItemsDetail, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.nmPocetPolozkeNaStrankuDetail, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.chkZobrazitSlevu, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.chkViewOrders, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.chkViewSellInfo, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.chkViewInvoices, System.ComponentModel.ISupportInitialize).EndInit()
            Me.UltraTabPageControl24.ResumeLayout(False)
            Me.UltraTabPageControl24.PerformLayout()
            CType(Me.ChkDen_0, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.txtPopisDenniSlevaEshop, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.ChkDen_6, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.chkZobrazitInfoDenniSleva, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.nmSlevaDen_3, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.ChkDen_1, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.nmSlevaDen_2, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.ChkDen_7, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.nmSlevaDen_7, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.ChkDen_5, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.nmSlevaDen_4, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.ChkDen_4, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.nmSlevaDen_1, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.ChkDen_2, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.nmSlevaDen_6, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.ChkDen_3, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.nmSlevaDen_5, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.nmSlevaDen_0, System.ComponentModel.ISupportInitialize).EndInit()
            Me.UltraTabPageControl10.ResumeLayout(False)
            Me.Panel1.ResumeLayout(False)
            CType(Me.chkPouzivatBlackList, System.ComponentModel.ISupportInitialize).EndInit()
            Me.Panel2.ResumeLayout(False)
            Me.Panel2.PerformLayout()
            CType(Me.chkPouzivatUzamykaniUctu, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.chkZamykatUctyTrvale, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.chkFreeLogin, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.nmLimitDennihoPoctuHledani, System.ComponentModel.ISupportInitialize).EndInit()
            Me.UltraTabPageControl7.ResumeLayout(False)
            Me.UltraTabPageControl7.PerformLayout()
            CType(Me.txtEmailText, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.txtEshopMailAdress, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.txtSMTPLogin, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.chkUseSSL, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.txtEmailPredmet, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.txtSMTPPass, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.txtSMTPServer, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.nmSMTPPort, System.ComponentModel.ISupportInitialize).EndInit()
            Me.UltraTabPageControl1.ResumeLayout(False)
            CType(Me.chkZobrazitCislaSkupinVElektru, System.ComponentModel.ISupportInitialize).EndInit()
            Me.Nastaveni_Eshop_Fill_Panel.ResumeLayout(False)
            CType(Me.tbPhones_Customer, System.ComponentModel.ISupportInitialize).EndInit()
            Me.tbPhones_Customer.ResumeLayout(False)
            CType(Me.txtEmailCopy, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.chkEmailCopy, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)

        End Sub

    End Class
End Namespace
