Namespace Setting.ActiveXControls
Partial Public Class sctlSetUcto
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance58 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance59 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance60 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance61 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance62 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance63 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance64 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance65 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance66 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance67 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance68 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab10 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab9 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance69 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab7 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1009 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1010 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab13 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab

        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.UltraTabPageControl13 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.UCT_SmlouvaZavazek_MD = New AX_Predkontace
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel
        Me.UCT_SmlouvaZavazek_MD_DPH = New AX_Predkontace
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel
        Me.UCT_SmlouvaZavazek_DL = New AX_Predkontace
        Me.UCT_SmlouvaZavazek_DL_DPH = New AX_Predkontace
        Me.UltraTabPageControl14 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel
        Me.UCT_SmlouvaPohledavka_MD = New AX_Predkontace
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel
        Me.UCT_SmlouvaPohledavka_MD_DPH = New AX_Predkontace
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel10 = New Infragistics.Win.Misc.UltraLabel
        Me.UCT_SmlouvaPohledavka_DL = New AX_Predkontace
        Me.UCT_SmlouvaPohledavka_DL_DPH = New AX_Predkontace
        Me.UltraTabPageControl12 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Label9 = New Infragistics.Win.Misc.UltraLabel
        Me.UCZ_ZapocetMD = New AX_Predkontace
        Me.Label11 = New Infragistics.Win.Misc.UltraLabel
        Me.UCT_FactoringMD = New AX_Predkontace
        Me.Label24 = New Infragistics.Win.Misc.UltraLabel
        Me.UCT_VznikZavazkuPohledavkyMD = New AX_Predkontace
        Me.Label30 = New Infragistics.Win.Misc.UltraLabel
        Me.UCT_InterniDokladMD = New AX_Predkontace
        Me.UCT_VznikZavazkuPohledavkyDL = New AX_Predkontace
        Me.Label10 = New Infragistics.Win.Misc.UltraLabel
        Me.Label8 = New Infragistics.Win.Misc.UltraLabel
        Me.UCZ_ZapocetDL = New AX_Predkontace
        Me.UCT_FactoringDL = New AX_Predkontace
        Me.UCT_InterniDokladDL = New AX_Predkontace
        Me.UltraTabPageControl21 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Nastaveni_Predkontace_Polozky_Nakup1 = New Nastaveni_Predkontace_Polozky_Nakup
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.UltraLabel20 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel19 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel16 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel17 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel18 = New Infragistics.Win.Misc.UltraLabel
        Me.UCT_Samozdaneni_DPH_Vystup = New AX_Predkontace
        Me.UCT_Samozdaneni_DPH_Vstup = New AX_Predkontace
        Me.chkSamozdaneni = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UCT_FakturaPrijata_DPH = New AX_Predkontace
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Opt_DL_PrijateFaktury = New System.Windows.Forms.RadioButton
        Me.Opt_MD_PrijateFaktury = New System.Windows.Forms.RadioButton
        Me.UCT_FakturaPrijata = New AX_Predkontace
        Me.UltraTabPageControl22 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Nastaveni_Predkontace_Polozky_Prijem1 = New Nastaveni_Predkontace_Polozky_Prijem
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Label22 = New Infragistics.Win.Misc.UltraLabel
        Me.UCT_Sklad = New AX_Predkontace
        Me.Nastaveni_Predkontace_Polozky_Vydej1 = New Nastaveni_Predkontace_Polozky_Vydej
        Me.UltraTabPageControl15 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.ChkUctovatDobropisyPresPomocnyUcet = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UCT_VydanyDobropis_PomocnyUCet_DPH = New AX_Predkontace
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.Label1 = New Infragistics.Win.Misc.UltraLabel
        Me.UCT_FakturaVydana = New AX_Predkontace
        Me.UCT_FakturaVydana_DPH = New AX_Predkontace
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Opt_DL_VydaneFaktury = New System.Windows.Forms.RadioButton
        Me.Opt_MD_VydaneFaktury = New System.Windows.Forms.RadioButton
        Me.Nastaveni_Predkontace_Polozky_Prodej1 = New Nastaveni_Predkontace_Polozky_Prodej
        Me.UltraTabPageControl8 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Nastaveni_Predkontace_Banka1 = New Nastaveni_Predkontace_Banka
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.UltraLabel13 = New Infragistics.Win.Misc.UltraLabel
        Me.UCT_Banka = New AX_Predkontace
        Me.UltraTabPageControl9 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Nastaveni_Predkontace_Uhrada1 = New Nastaveni_Predkontace_Uhrada
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.UltraLabel14 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel15 = New Infragistics.Win.Misc.UltraLabel
        Me.UCT_Pokladna = New AX_Predkontace
        Me.UCT_Pokladna_DPH = New AX_Predkontace
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTabControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage4 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.UCT_ZalohaPrijata_DPH = New AX_Predkontace
        Me.Label5 = New Infragistics.Win.Misc.UltraLabel
        Me.UCT_ZalohaPrijata_Sluzby = New AX_Predkontace
        Me.Label3 = New Infragistics.Win.Misc.UltraLabel
        Me.UCT_ZalohaPrijata_Zbozi = New AX_Predkontace
        Me.UCT_ZalohaZaplacena_Zbozi = New AX_Predkontace
        Me.UCT_ZalohaZaplacena_DPH = New AX_Predkontace
        Me.UCT_ZalohaPrijata_Investice = New AX_Predkontace
        Me.Label31 = New Infragistics.Win.Misc.UltraLabel
        Me.Label13 = New Infragistics.Win.Misc.UltraLabel
        Me.Label14 = New Infragistics.Win.Misc.UltraLabel
        Me.Label29 = New Infragistics.Win.Misc.UltraLabel
        Me.Label23 = New Infragistics.Win.Misc.UltraLabel
        Me.Label28 = New Infragistics.Win.Misc.UltraLabel
        Me.UCT_ZalohaZaplacena_Investice = New AX_Predkontace
        Me.UCT_ZalohaZaplacena_Sluzby = New AX_Predkontace
        Me.Label12 = New Infragistics.Win.Misc.UltraLabel
        Me.Label2 = New Infragistics.Win.Misc.UltraLabel
        Me.Label16 = New Infragistics.Win.Misc.UltraLabel
        Me.Label34 = New Infragistics.Win.Misc.UltraLabel
        Me.Label27 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTabPageControl20 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTabPageControl23 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.tbStrediskove = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage5 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cboStredisko = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraLabel11 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.set_Ucto_Fill_Panel = New System.Windows.Forms.Panel
        Me.UltraGroupBox2 = New Infragistics.Win.Misc.UltraGroupBox
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton
        Me.UltraLabel12 = New Infragistics.Win.Misc.UltraLabel
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton
        Me.UltraTabPageControl13.SuspendLayout()
        Me.UltraTabPageControl14.SuspendLayout()
        Me.UltraTabPageControl12.SuspendLayout()
        Me.UltraTabPageControl21.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.UltraTabPageControl22.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.UltraTabPageControl15.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.UltraTabPageControl8.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.UltraTabPageControl9.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.UltraTabPageControl7.SuspendLayout()
        CType(Me.UltraTabControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl4.SuspendLayout()
        Me.Panel10.SuspendLayout()
        CType(Me.tbStrediskove, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbStrediskove.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.cboStredisko, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.set_Ucto_Fill_Panel.SuspendLayout()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl13
        '
        Me.UltraTabPageControl13.Controls.Add(Me.UltraLabel3)
        Me.UltraTabPageControl13.Controls.Add(Me.UCT_SmlouvaZavazek_MD)
        Me.UltraTabPageControl13.Controls.Add(Me.UltraLabel4)
        Me.UltraTabPageControl13.Controls.Add(Me.UCT_SmlouvaZavazek_MD_DPH)
        Me.UltraTabPageControl13.Controls.Add(Me.UltraLabel7)
        Me.UltraTabPageControl13.Controls.Add(Me.UltraLabel8)
        Me.UltraTabPageControl13.Controls.Add(Me.UCT_SmlouvaZavazek_DL)
        Me.UltraTabPageControl13.Controls.Add(Me.UCT_SmlouvaZavazek_DL_DPH)
        Me.UltraTabPageControl13.Location = New System.Drawing.Point(1, 23)
        Me.UltraTabPageControl13.Name = "UltraTabPageControl13"
        Me.UltraTabPageControl13.Size = New System.Drawing.Size(737, 128)
        '
        'UltraLabel3
        '
        Appearance1.TextHAlignAsString = "Left"
        Me.UltraLabel3.Appearance = Appearance1
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel3.ForeColor = System.Drawing.Color.Gray
        Me.UltraLabel3.Location = New System.Drawing.Point(9, 29)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(306, 20)
        Me.UltraLabel3.TabIndex = 396
        Me.UltraLabel3.Text = "Účet pro základ daně :"
        '
        'UCT_SmlouvaZavazek_MD
        '
        Me.UCT_SmlouvaZavazek_MD.isReadOnly = False
        Me.UCT_SmlouvaZavazek_MD.Location = New System.Drawing.Point(317, 27)
        Me.UCT_SmlouvaZavazek_MD.Mode = AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.UCT_SmlouvaZavazek_MD.Name = "UCT_SmlouvaZavazek_MD"
        Me.UCT_SmlouvaZavazek_MD.Size = New System.Drawing.Size(132, 22)
        Me.UCT_SmlouvaZavazek_MD.TabIndex = 395
        '
        'UltraLabel4
        '
        Appearance2.TextHAlignAsString = "Left"
        Me.UltraLabel4.Appearance = Appearance2
        Me.UltraLabel4.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel4.ForeColor = System.Drawing.Color.Gray
        Me.UltraLabel4.Location = New System.Drawing.Point(9, 53)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(306, 20)
        Me.UltraLabel4.TabIndex = 398
        Me.UltraLabel4.Text = "Účet pro DPH"
        '
        'UCT_SmlouvaZavazek_MD_DPH
        '
        Me.UCT_SmlouvaZavazek_MD_DPH.isReadOnly = False
        Me.UCT_SmlouvaZavazek_MD_DPH.Location = New System.Drawing.Point(317, 51)
        Me.UCT_SmlouvaZavazek_MD_DPH.Mode = AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.UCT_SmlouvaZavazek_MD_DPH.Name = "UCT_SmlouvaZavazek_MD_DPH"
        Me.UCT_SmlouvaZavazek_MD_DPH.Size = New System.Drawing.Size(132, 22)
        Me.UCT_SmlouvaZavazek_MD_DPH.TabIndex = 397
        '
        'UltraLabel7
        '
        Appearance15.TextHAlignAsString = "Left"
        Me.UltraLabel7.Appearance = Appearance15
        Me.UltraLabel7.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel7.ForeColor = System.Drawing.Color.Gray
        Me.UltraLabel7.Location = New System.Drawing.Point(453, 5)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(130, 20)
        Me.UltraLabel7.TabIndex = 404
        Me.UltraLabel7.Text = "DL :"
        '
        'UltraLabel8
        '
        Appearance16.TextHAlignAsString = "Left"
        Me.UltraLabel8.Appearance = Appearance16
        Me.UltraLabel8.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel8.ForeColor = System.Drawing.Color.Gray
        Me.UltraLabel8.Location = New System.Drawing.Point(317, 5)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(132, 20)
        Me.UltraLabel8.TabIndex = 405
        Me.UltraLabel8.Text = "MD :"
        '
        'UCT_SmlouvaZavazek_DL
        '
        Me.UCT_SmlouvaZavazek_DL.isReadOnly = False
        Me.UCT_SmlouvaZavazek_DL.Location = New System.Drawing.Point(451, 27)
        Me.UCT_SmlouvaZavazek_DL.Mode = AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.UCT_SmlouvaZavazek_DL.Name = "UCT_SmlouvaZavazek_DL"
        Me.UCT_SmlouvaZavazek_DL.Size = New System.Drawing.Size(132, 22)
        Me.UCT_SmlouvaZavazek_DL.TabIndex = 406
        '
        'UCT_SmlouvaZavazek_DL_DPH
        '
        Me.UCT_SmlouvaZavazek_DL_DPH.isReadOnly = False
        Me.UCT_SmlouvaZavazek_DL_DPH.Location = New System.Drawing.Point(451, 51)
        Me.UCT_SmlouvaZavazek_DL_DPH.Mode = AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.UCT_SmlouvaZavazek_DL_DPH.Name = "UCT_SmlouvaZavazek_DL_DPH"
        Me.UCT_SmlouvaZavazek_DL_DPH.Size = New System.Drawing.Size(132, 22)
        Me.UCT_SmlouvaZavazek_DL_DPH.TabIndex = 407
        '
        'UltraTabPageControl14
        '
        Me.UltraTabPageControl14.Controls.Add(Me.UltraLabel5)
        Me.UltraTabPageControl14.Controls.Add(Me.UCT_SmlouvaPohledavka_MD)
        Me.UltraTabPageControl14.Controls.Add(Me.UltraLabel6)
        Me.UltraTabPageControl14.Controls.Add(Me.UCT_SmlouvaPohledavka_MD_DPH)
        Me.UltraTabPageControl14.Controls.Add(Me.UltraLabel9)
        Me.UltraTabPageControl14.Controls.Add(Me.UltraLabel10)
        Me.UltraTabPageControl14.Controls.Add(Me.UCT_SmlouvaPohledavka_DL)
        Me.UltraTabPageControl14.Controls.Add(Me.UCT_SmlouvaPohledavka_DL_DPH)
        Me.UltraTabPageControl14.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl14.Name = "UltraTabPageControl14"
        Me.UltraTabPageControl14.Size = New System.Drawing.Size(737, 128)
        '
        'UltraLabel5
        '
        Appearance35.TextHAlignAsString = "Left"
        Me.UltraLabel5.Appearance = Appearance35
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel5.ForeColor = System.Drawing.Color.Gray
        Me.UltraLabel5.Location = New System.Drawing.Point(8, 29)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(306, 20)
        Me.UltraLabel5.TabIndex = 409
        Me.UltraLabel5.Text = "Účet pro základ daně :"
        '
        'UCT_SmlouvaPohledavka_MD
        '
        Me.UCT_SmlouvaPohledavka_MD.isReadOnly = False
        Me.UCT_SmlouvaPohledavka_MD.Location = New System.Drawing.Point(316, 27)
        Me.UCT_SmlouvaPohledavka_MD.Mode = AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.UCT_SmlouvaPohledavka_MD.Name = "UCT_SmlouvaPohledavka_MD"
        Me.UCT_SmlouvaPohledavka_MD.Size = New System.Drawing.Size(132, 22)
        Me.UCT_SmlouvaPohledavka_MD.TabIndex = 408
        '
        'UltraLabel6
        '
        Appearance36.TextHAlignAsString = "Left"
        Me.UltraLabel6.Appearance = Appearance36
        Me.UltraLabel6.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel6.ForeColor = System.Drawing.Color.Gray
        Me.UltraLabel6.Location = New System.Drawing.Point(8, 53)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(306, 20)
        Me.UltraLabel6.TabIndex = 411
        Me.UltraLabel6.Text = "Účet pro DPH"
        '
        'UCT_SmlouvaPohledavka_MD_DPH
        '
        Me.UCT_SmlouvaPohledavka_MD_DPH.isReadOnly = False
        Me.UCT_SmlouvaPohledavka_MD_DPH.Location = New System.Drawing.Point(316, 51)
        Me.UCT_SmlouvaPohledavka_MD_DPH.Mode = AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.UCT_SmlouvaPohledavka_MD_DPH.Name = "UCT_SmlouvaPohledavka_MD_DPH"
        Me.UCT_SmlouvaPohledavka_MD_DPH.Size = New System.Drawing.Size(132, 22)
        Me.UCT_SmlouvaPohledavka_MD_DPH.TabIndex = 410
        '
        'UltraLabel9
        '
        Appearance37.TextHAlignAsString = "Left"
        Me.UltraLabel9.Appearance = Appearance37
        Me.UltraLabel9.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel9.ForeColor = System.Drawing.Color.Gray
        Me.UltraLabel9.Location = New System.Drawing.Point(452, 5)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(130, 20)
        Me.UltraLabel9.TabIndex = 412
        Me.UltraLabel9.Text = "DL :"
        '
        'UltraLabel10
        '
        Appearance38.TextHAlignAsString = "Left"
        Me.UltraLabel10.Appearance = Appearance38
        Me.UltraLabel10.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel10.ForeColor = System.Drawing.Color.Gray
        Me.UltraLabel10.Location = New System.Drawing.Point(316, 5)
        Me.UltraLabel10.Name = "UltraLabel10"
        Me.UltraLabel10.Size = New System.Drawing.Size(132, 20)
        Me.UltraLabel10.TabIndex = 413
        Me.UltraLabel10.Text = "MD :"
        '
        'UCT_SmlouvaPohledavka_DL
        '
        Me.UCT_SmlouvaPohledavka_DL.isReadOnly = False
        Me.UCT_SmlouvaPohledavka_DL.Location = New System.Drawing.Point(450, 27)
        Me.UCT_SmlouvaPohledavka_DL.Mode = AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.UCT_SmlouvaPohledavka_DL.Name = "UCT_SmlouvaPohledavka_DL"
        Me.UCT_SmlouvaPohledavka_DL.Size = New System.Drawing.Size(132, 22)
        Me.UCT_SmlouvaPohledavka_DL.TabIndex = 414
        '
        'UCT_SmlouvaPohledavka_DL_DPH
        '
        Me.UCT_SmlouvaPohledavka_DL_DPH.isReadOnly = False
        Me.UCT_SmlouvaPohledavka_DL_DPH.Location = New System.Drawing.Point(450, 51)
        Me.UCT_SmlouvaPohledavka_DL_DPH.Mode = AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.UCT_SmlouvaPohledavka_DL_DPH.Name = "UCT_SmlouvaPohledavka_DL_DPH"
        Me.UCT_SmlouvaPohledavka_DL_DPH.Size = New System.Drawing.Size(132, 22)
        Me.UCT_SmlouvaPohledavka_DL_DPH.TabIndex = 415
        '
        'UltraTabPageControl12
        '
        Me.UltraTabPageControl12.Controls.Add(Me.Label9)
        Me.UltraTabPageControl12.Controls.Add(Me.UCZ_ZapocetMD)
        Me.UltraTabPageControl12.Controls.Add(Me.Label11)
        Me.UltraTabPageControl12.Controls.Add(Me.UCT_FactoringMD)
        Me.UltraTabPageControl12.Controls.Add(Me.Label24)
        Me.UltraTabPageControl12.Controls.Add(Me.UCT_VznikZavazkuPohledavkyMD)
        Me.UltraTabPageControl12.Controls.Add(Me.Label30)
        Me.UltraTabPageControl12.Controls.Add(Me.UCT_InterniDokladMD)
        Me.UltraTabPageControl12.Controls.Add(Me.UCT_VznikZavazkuPohledavkyDL)
        Me.UltraTabPageControl12.Controls.Add(Me.Label10)
        Me.UltraTabPageControl12.Controls.Add(Me.Label8)
        Me.UltraTabPageControl12.Controls.Add(Me.UCZ_ZapocetDL)
        Me.UltraTabPageControl12.Controls.Add(Me.UCT_FactoringDL)
        Me.UltraTabPageControl12.Controls.Add(Me.UCT_InterniDokladDL)
        Me.UltraTabPageControl12.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl12.Name = "UltraTabPageControl12"
        Me.UltraTabPageControl12.Size = New System.Drawing.Size(737, 128)
        '
        'Label9
        '
        Appearance39.TextHAlignAsString = "Left"
        Me.Label9.Appearance = Appearance39
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Gray
        Me.Label9.Location = New System.Drawing.Point(3, 29)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(306, 20)
        Me.Label9.TabIndex = 355
        Me.Label9.Text = "Zápočet :"
        '
        'UCZ_ZapocetMD
        '
        Me.UCZ_ZapocetMD.isReadOnly = False
        Me.UCZ_ZapocetMD.Location = New System.Drawing.Point(311, 27)
        Me.UCZ_ZapocetMD.Mode = AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.UCZ_ZapocetMD.Name = "UCZ_ZapocetMD"
        Me.UCZ_ZapocetMD.Size = New System.Drawing.Size(132, 22)
        Me.UCZ_ZapocetMD.TabIndex = 354
        '
        'Label11
        '
        Appearance40.TextHAlignAsString = "Left"
        Me.Label11.Appearance = Appearance40
        Me.Label11.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Gray
        Me.Label11.Location = New System.Drawing.Point(3, 53)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(306, 20)
        Me.Label11.TabIndex = 358
        Me.Label11.Text = "Factoring :"
        '
        'UCT_FactoringMD
        '
        Me.UCT_FactoringMD.isReadOnly = False
        Me.UCT_FactoringMD.Location = New System.Drawing.Point(311, 51)
        Me.UCT_FactoringMD.Mode = AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.UCT_FactoringMD.Name = "UCT_FactoringMD"
        Me.UCT_FactoringMD.Size = New System.Drawing.Size(132, 22)
        Me.UCT_FactoringMD.TabIndex = 357
        '
        'Label24
        '
        Appearance41.TextHAlignAsString = "Left"
        Me.Label24.Appearance = Appearance41
        Me.Label24.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Gray
        Me.Label24.Location = New System.Drawing.Point(3, 101)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(306, 20)
        Me.Label24.TabIndex = 367
        Me.Label24.Text = "Účet pro převody :"
        '
        'UCT_VznikZavazkuPohledavkyMD
        '
        Me.UCT_VznikZavazkuPohledavkyMD.isReadOnly = False
        Me.UCT_VznikZavazkuPohledavkyMD.Location = New System.Drawing.Point(311, 99)
        Me.UCT_VznikZavazkuPohledavkyMD.Mode = AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.UCT_VznikZavazkuPohledavkyMD.Name = "UCT_VznikZavazkuPohledavkyMD"
        Me.UCT_VznikZavazkuPohledavkyMD.Size = New System.Drawing.Size(132, 22)
        Me.UCT_VznikZavazkuPohledavkyMD.TabIndex = 366
        '
        'Label30
        '
        Appearance45.TextHAlignAsString = "Left"
        Me.Label30.Appearance = Appearance45
        Me.Label30.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Gray
        Me.Label30.Location = New System.Drawing.Point(3, 77)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(306, 20)
        Me.Label30.TabIndex = 377
        Me.Label30.Text = "Interní doklad :"
        '
        'UCT_InterniDokladMD
        '
        Me.UCT_InterniDokladMD.isReadOnly = False
        Me.UCT_InterniDokladMD.Location = New System.Drawing.Point(311, 75)
        Me.UCT_InterniDokladMD.Mode = AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.UCT_InterniDokladMD.Name = "UCT_InterniDokladMD"
        Me.UCT_InterniDokladMD.Size = New System.Drawing.Size(132, 22)
        Me.UCT_InterniDokladMD.TabIndex = 376
        '
        'UCT_VznikZavazkuPohledavkyDL
        '
        Me.UCT_VznikZavazkuPohledavkyDL.isReadOnly = False
        Me.UCT_VznikZavazkuPohledavkyDL.Location = New System.Drawing.Point(445, 99)
        Me.UCT_VznikZavazkuPohledavkyDL.Mode = AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.UCT_VznikZavazkuPohledavkyDL.Name = "UCT_VznikZavazkuPohledavkyDL"
        Me.UCT_VznikZavazkuPohledavkyDL.Size = New System.Drawing.Size(132, 22)
        Me.UCT_VznikZavazkuPohledavkyDL.TabIndex = 389
        '
        'Label10
        '
        Appearance46.TextHAlignAsString = "Left"
        Me.Label10.Appearance = Appearance46
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Gray
        Me.Label10.Location = New System.Drawing.Point(447, 5)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(130, 20)
        Me.Label10.TabIndex = 390
        Me.Label10.Text = "DL :"
        '
        'Label8
        '
        Appearance14.TextHAlignAsString = "Left"
        Me.Label8.Appearance = Appearance14
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Gray
        Me.Label8.Location = New System.Drawing.Point(311, 5)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(132, 20)
        Me.Label8.TabIndex = 391
        Me.Label8.Text = "MD :"
        '
        'UCZ_ZapocetDL
        '
        Me.UCZ_ZapocetDL.isReadOnly = False
        Me.UCZ_ZapocetDL.Location = New System.Drawing.Point(445, 27)
        Me.UCZ_ZapocetDL.Mode = AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.UCZ_ZapocetDL.Name = "UCZ_ZapocetDL"
        Me.UCZ_ZapocetDL.Size = New System.Drawing.Size(132, 22)
        Me.UCZ_ZapocetDL.TabIndex = 392
        '
        'UCT_FactoringDL
        '
        Me.UCT_FactoringDL.isReadOnly = False
        Me.UCT_FactoringDL.Location = New System.Drawing.Point(445, 51)
        Me.UCT_FactoringDL.Mode = AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.UCT_FactoringDL.Name = "UCT_FactoringDL"
        Me.UCT_FactoringDL.Size = New System.Drawing.Size(132, 22)
        Me.UCT_FactoringDL.TabIndex = 393
        '
        'UCT_InterniDokladDL
        '
        Me.UCT_InterniDokladDL.isReadOnly = False
        Me.UCT_InterniDokladDL.Location = New System.Drawing.Point(445, 75)
        Me.UCT_InterniDokladDL.Mode = AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.UCT_InterniDokladDL.Name = "UCT_InterniDokladDL"
        Me.UCT_InterniDokladDL.Size = New System.Drawing.Size(132, 22)
        Me.UCT_InterniDokladDL.TabIndex = 394
        '
        'UltraTabPageControl21
        '
        Me.UltraTabPageControl21.Controls.Add(Me.Nastaveni_Predkontace_Polozky_Nakup1)
        Me.UltraTabPageControl21.Controls.Add(Me.Panel4)
        Me.UltraTabPageControl21.Location = New System.Drawing.Point(1, 20)
        Me.UltraTabPageControl21.Name = "UltraTabPageControl21"
        Me.UltraTabPageControl21.Size = New System.Drawing.Size(741, 518)
        '
        'Nastaveni_Predkontace_Polozky_Nakup1
        '
        Me.Nastaveni_Predkontace_Polozky_Nakup1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Nastaveni_Predkontace_Polozky_Nakup1.Location = New System.Drawing.Point(0, 84)
        Me.Nastaveni_Predkontace_Polozky_Nakup1.Name = "Nastaveni_Predkontace_Polozky_Nakup1"
        Me.Nastaveni_Predkontace_Polozky_Nakup1.Size = New System.Drawing.Size(741, 434)
        Me.Nastaveni_Predkontace_Polozky_Nakup1.TabIndex = 0
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.SystemColors.Control
        Me.Panel4.Controls.Add(Me.UltraLabel20)
        Me.Panel4.Controls.Add(Me.UltraLabel19)
        Me.Panel4.Controls.Add(Me.UltraLabel16)
        Me.Panel4.Controls.Add(Me.UltraLabel17)
        Me.Panel4.Controls.Add(Me.UltraLabel18)
        Me.Panel4.Controls.Add(Me.UCT_Samozdaneni_DPH_Vystup)
        Me.Panel4.Controls.Add(Me.UCT_Samozdaneni_DPH_Vstup)
        Me.Panel4.Controls.Add(Me.chkSamozdaneni)
        Me.Panel4.Controls.Add(Me.UCT_FakturaPrijata_DPH)
        Me.Panel4.Controls.Add(Me.Panel3)
        Me.Panel4.Controls.Add(Me.UCT_FakturaPrijata)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(741, 84)
        Me.Panel4.TabIndex = 1
        '
        'UltraLabel20
        '
        Appearance42.FontData.BoldAsString = "False"
        Appearance42.FontData.ItalicAsString = "False"
        Appearance42.FontData.Name = "Tahoma"
        Appearance42.ForeColor = System.Drawing.Color.Black
        Appearance42.TextHAlignAsString = "Right"
        Appearance42.TextVAlignAsString = "Middle"
        Me.UltraLabel20.Appearance = Appearance42
        Me.UltraLabel20.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel20.ForeColor = System.Drawing.Color.Gray
        Me.UltraLabel20.Location = New System.Drawing.Point(341, 48)
        Me.UltraLabel20.Name = "UltraLabel20"
        Me.UltraLabel20.Size = New System.Drawing.Size(133, 18)
        Me.UltraLabel20.TabIndex = 416
        Me.UltraLabel20.Text = "Účet pro DPH (Výstup) :"
        '
        'UltraLabel19
        '
        Appearance43.FontData.BoldAsString = "False"
        Appearance43.FontData.ItalicAsString = "False"
        Appearance43.FontData.Name = "Tahoma"
        Appearance43.ForeColor = System.Drawing.Color.Black
        Appearance43.TextHAlignAsString = "Right"
        Appearance43.TextVAlignAsString = "Middle"
        Me.UltraLabel19.Appearance = Appearance43
        Me.UltraLabel19.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel19.ForeColor = System.Drawing.Color.Gray
        Me.UltraLabel19.Location = New System.Drawing.Point(341, 24)
        Me.UltraLabel19.Name = "UltraLabel19"
        Me.UltraLabel19.Size = New System.Drawing.Size(133, 18)
        Me.UltraLabel19.TabIndex = 415
        Me.UltraLabel19.Text = "Účet pro DPH (Vstup) :"
        '
        'UltraLabel16
        '
        Appearance44.FontData.BoldAsString = "False"
        Appearance44.FontData.ItalicAsString = "False"
        Appearance44.FontData.Name = "Tahoma"
        Appearance44.ForeColor = System.Drawing.Color.Black
        Appearance44.TextHAlignAsString = "Right"
        Appearance44.TextVAlignAsString = "Middle"
        Me.UltraLabel16.Appearance = Appearance44
        Me.UltraLabel16.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel16.ForeColor = System.Drawing.Color.Gray
        Me.UltraLabel16.Location = New System.Drawing.Point(6, 50)
        Me.UltraLabel16.Name = "UltraLabel16"
        Me.UltraLabel16.Size = New System.Drawing.Size(174, 18)
        Me.UltraLabel16.TabIndex = 414
        Me.UltraLabel16.Text = "Účet pro DPH :"
        '
        'UltraLabel17
        '
        Appearance47.FontData.BoldAsString = "False"
        Appearance47.FontData.ItalicAsString = "False"
        Appearance47.FontData.Name = "Tahoma"
        Appearance47.ForeColor = System.Drawing.Color.Black
        Appearance47.TextHAlignAsString = "Right"
        Appearance47.TextVAlignAsString = "Middle"
        Me.UltraLabel17.Appearance = Appearance47
        Me.UltraLabel17.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel17.ForeColor = System.Drawing.Color.Gray
        Me.UltraLabel17.Location = New System.Drawing.Point(6, 27)
        Me.UltraLabel17.Name = "UltraLabel17"
        Me.UltraLabel17.Size = New System.Drawing.Size(174, 18)
        Me.UltraLabel17.TabIndex = 413
        Me.UltraLabel17.Text = "Primární účet :"
        '
        'UltraLabel18
        '
        Appearance48.FontData.BoldAsString = "False"
        Appearance48.FontData.ItalicAsString = "False"
        Appearance48.FontData.Name = "Tahoma"
        Appearance48.ForeColor = System.Drawing.Color.Black
        Appearance48.TextHAlignAsString = "Right"
        Appearance48.TextVAlignAsString = "Middle"
        Me.UltraLabel18.Appearance = Appearance48
        Me.UltraLabel18.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel18.ForeColor = System.Drawing.Color.Gray
        Me.UltraLabel18.Location = New System.Drawing.Point(6, 3)
        Me.UltraLabel18.Name = "UltraLabel18"
        Me.UltraLabel18.Size = New System.Drawing.Size(174, 18)
        Me.UltraLabel18.TabIndex = 412
        Me.UltraLabel18.Text = "Účtovat na straně :"
        '
        'UCT_Samozdaneni_DPH_Vystup
        '
        Me.UCT_Samozdaneni_DPH_Vystup.isReadOnly = False
        Me.UCT_Samozdaneni_DPH_Vystup.Location = New System.Drawing.Point(479, 48)
        Me.UCT_Samozdaneni_DPH_Vystup.Mode = AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.UCT_Samozdaneni_DPH_Vystup.Name = "UCT_Samozdaneni_DPH_Vystup"
        Me.UCT_Samozdaneni_DPH_Vystup.Size = New System.Drawing.Size(133, 20)
        Me.UCT_Samozdaneni_DPH_Vystup.TabIndex = 411
        '
        'UCT_Samozdaneni_DPH_Vstup
        '
        Me.UCT_Samozdaneni_DPH_Vstup.isReadOnly = False
        Me.UCT_Samozdaneni_DPH_Vstup.Location = New System.Drawing.Point(480, 26)
        Me.UCT_Samozdaneni_DPH_Vstup.Mode = AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.UCT_Samozdaneni_DPH_Vstup.Name = "UCT_Samozdaneni_DPH_Vstup"
        Me.UCT_Samozdaneni_DPH_Vstup.Size = New System.Drawing.Size(132, 20)
        Me.UCT_Samozdaneni_DPH_Vstup.TabIndex = 410
        '
        'chkSamozdaneni
        '
        Appearance49.TextHAlignAsString = "Right"
        Me.chkSamozdaneni.Appearance = Appearance49
        Me.chkSamozdaneni.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSamozdaneni.Location = New System.Drawing.Point(327, 4)
        Me.chkSamozdaneni.Name = "chkSamozdaneni"
        Me.chkSamozdaneni.Size = New System.Drawing.Size(285, 20)
        Me.chkSamozdaneni.TabIndex = 0
        Me.chkSamozdaneni.Text = "Samozdanění DPH pro zahraniční přijaté doklady"
        '
        'UCT_FakturaPrijata_DPH
        '
        Me.UCT_FakturaPrijata_DPH.isReadOnly = False
        Me.UCT_FakturaPrijata_DPH.Location = New System.Drawing.Point(184, 48)
        Me.UCT_FakturaPrijata_DPH.Mode = AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.UCT_FakturaPrijata_DPH.Name = "UCT_FakturaPrijata_DPH"
        Me.UCT_FakturaPrijata_DPH.Size = New System.Drawing.Size(132, 20)
        Me.UCT_FakturaPrijata_DPH.TabIndex = 34
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Opt_DL_PrijateFaktury)
        Me.Panel3.Controls.Add(Me.Opt_MD_PrijateFaktury)
        Me.Panel3.Location = New System.Drawing.Point(186, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(130, 20)
        Me.Panel3.TabIndex = 353
        '
        'Opt_DL_PrijateFaktury
        '
        Me.Opt_DL_PrijateFaktury.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Opt_DL_PrijateFaktury.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Opt_DL_PrijateFaktury.Location = New System.Drawing.Point(68, 2)
        Me.Opt_DL_PrijateFaktury.Name = "Opt_DL_PrijateFaktury"
        Me.Opt_DL_PrijateFaktury.Size = New System.Drawing.Size(62, 20)
        Me.Opt_DL_PrijateFaktury.TabIndex = 36
        Me.Opt_DL_PrijateFaktury.Text = "Dal"
        '
        'Opt_MD_PrijateFaktury
        '
        Me.Opt_MD_PrijateFaktury.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Opt_MD_PrijateFaktury.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Opt_MD_PrijateFaktury.Location = New System.Drawing.Point(2, 2)
        Me.Opt_MD_PrijateFaktury.Name = "Opt_MD_PrijateFaktury"
        Me.Opt_MD_PrijateFaktury.Size = New System.Drawing.Size(62, 20)
        Me.Opt_MD_PrijateFaktury.TabIndex = 35
        Me.Opt_MD_PrijateFaktury.Text = "Má dáti"
        '
        'UCT_FakturaPrijata
        '
        Me.UCT_FakturaPrijata.isReadOnly = False
        Me.UCT_FakturaPrijata.Location = New System.Drawing.Point(184, 25)
        Me.UCT_FakturaPrijata.Mode = AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.UCT_FakturaPrijata.Name = "UCT_FakturaPrijata"
        Me.UCT_FakturaPrijata.Size = New System.Drawing.Size(132, 20)
        Me.UCT_FakturaPrijata.TabIndex = 31
        '
        'UltraTabPageControl22
        '
        Me.UltraTabPageControl22.Controls.Add(Me.Nastaveni_Predkontace_Polozky_Prijem1)
        Me.UltraTabPageControl22.Controls.Add(Me.Panel5)
        Me.UltraTabPageControl22.Controls.Add(Me.Nastaveni_Predkontace_Polozky_Vydej1)
        Me.UltraTabPageControl22.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl22.Name = "UltraTabPageControl22"
        Me.UltraTabPageControl22.Size = New System.Drawing.Size(741, 518)
        '
        'Nastaveni_Predkontace_Polozky_Prijem1
        '
        Me.Nastaveni_Predkontace_Polozky_Prijem1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Nastaveni_Predkontace_Polozky_Prijem1.Location = New System.Drawing.Point(0, 42)
        Me.Nastaveni_Predkontace_Polozky_Prijem1.Name = "Nastaveni_Predkontace_Polozky_Prijem1"
        Me.Nastaveni_Predkontace_Polozky_Prijem1.Size = New System.Drawing.Size(741, 285)
        Me.Nastaveni_Predkontace_Polozky_Prijem1.TabIndex = 0
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.SystemColors.Control
        Me.Panel5.Controls.Add(Me.Label22)
        Me.Panel5.Controls.Add(Me.UCT_Sklad)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(741, 42)
        Me.Panel5.TabIndex = 2
        '
        'Label22
        '
        Appearance29.FontData.BoldAsString = "False"
        Appearance29.FontData.ItalicAsString = "False"
        Appearance29.FontData.Name = "Tahoma"
        Appearance29.ForeColor = System.Drawing.Color.Black
        Appearance29.TextHAlignAsString = "Left"
        Me.Label22.Appearance = Appearance29
        Me.Label22.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Gray
        Me.Label22.Location = New System.Drawing.Point(9, 12)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(183, 20)
        Me.Label22.TabIndex = 42
        Me.Label22.Text = "Primární účet:"
        '
        'UCT_Sklad
        '
        Me.UCT_Sklad.isReadOnly = False
        Me.UCT_Sklad.Location = New System.Drawing.Point(198, 10)
        Me.UCT_Sklad.Mode = AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.UCT_Sklad.Name = "UCT_Sklad"
        Me.UCT_Sklad.Size = New System.Drawing.Size(132, 22)
        Me.UCT_Sklad.TabIndex = 41
        '
        'Nastaveni_Predkontace_Polozky_Vydej1
        '
        Me.Nastaveni_Predkontace_Polozky_Vydej1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Nastaveni_Predkontace_Polozky_Vydej1.Location = New System.Drawing.Point(0, 327)
        Me.Nastaveni_Predkontace_Polozky_Vydej1.Name = "Nastaveni_Predkontace_Polozky_Vydej1"
        Me.Nastaveni_Predkontace_Polozky_Vydej1.Size = New System.Drawing.Size(741, 191)
        Me.Nastaveni_Predkontace_Polozky_Vydej1.TabIndex = 0
        '
        'UltraTabPageControl15
        '
        Me.UltraTabPageControl15.Controls.Add(Me.Nastaveni_Predkontace_Polozky_Prodej1)
        Me.UltraTabPageControl15.Controls.Add(Me.Panel7)
        Me.UltraTabPageControl15.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl15.Name = "UltraTabPageControl15"
        Me.UltraTabPageControl15.Size = New System.Drawing.Size(741, 518)
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.SystemColors.Control
        Me.Panel7.Controls.Add(Me.ChkUctovatDobropisyPresPomocnyUcet)
        Me.Panel7.Controls.Add(Me.UCT_VydanyDobropis_PomocnyUCet_DPH)
        Me.Panel7.Controls.Add(Me.UltraLabel2)
        Me.Panel7.Controls.Add(Me.UltraLabel1)
        Me.Panel7.Controls.Add(Me.Label1)
        Me.Panel7.Controls.Add(Me.UCT_FakturaVydana)
        Me.Panel7.Controls.Add(Me.UCT_FakturaVydana_DPH)
        Me.Panel7.Controls.Add(Me.Panel2)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(741, 79)
        Me.Panel7.TabIndex = 2
        '
        'ChkUctovatDobropisyPresPomocnyUcet
        '
        Appearance53.TextHAlignAsString = "Right"
        Me.ChkUctovatDobropisyPresPomocnyUcet.Appearance = Appearance53
        Me.ChkUctovatDobropisyPresPomocnyUcet.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkUctovatDobropisyPresPomocnyUcet.Location = New System.Drawing.Point(319, 50)
        Me.ChkUctovatDobropisyPresPomocnyUcet.Name = "ChkUctovatDobropisyPresPomocnyUcet"
        Me.ChkUctovatDobropisyPresPomocnyUcet.Size = New System.Drawing.Size(281, 20)
        Me.ChkUctovatDobropisyPresPomocnyUcet.TabIndex = 356
        Me.ChkUctovatDobropisyPresPomocnyUcet.Text = "Účtovat DPH u dobropisů podle data potvrzení"
        '
        'UCT_VydanyDobropis_PomocnyUCet_DPH
        '
        Me.UCT_VydanyDobropis_PomocnyUCet_DPH.isReadOnly = False
        Me.UCT_VydanyDobropis_PomocnyUCet_DPH.Location = New System.Drawing.Point(606, 50)
        Me.UCT_VydanyDobropis_PomocnyUCet_DPH.Mode = AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.UCT_VydanyDobropis_PomocnyUCet_DPH.Name = "UCT_VydanyDobropis_PomocnyUCet_DPH"
        Me.UCT_VydanyDobropis_PomocnyUCet_DPH.Size = New System.Drawing.Size(132, 20)
        Me.UCT_VydanyDobropis_PomocnyUCet_DPH.TabIndex = 355
        '
        'UltraLabel2
        '
        Appearance54.FontData.BoldAsString = "False"
        Appearance54.FontData.ItalicAsString = "False"
        Appearance54.FontData.Name = "Tahoma"
        Appearance54.ForeColor = System.Drawing.Color.Black
        Appearance54.TextHAlignAsString = "Right"
        Appearance54.TextVAlignAsString = "Middle"
        Me.UltraLabel2.Appearance = Appearance54
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel2.ForeColor = System.Drawing.Color.Gray
        Me.UltraLabel2.Location = New System.Drawing.Point(3, 50)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(174, 18)
        Me.UltraLabel2.TabIndex = 354
        Me.UltraLabel2.Text = "Účet pro DPH :"
        '
        'UltraLabel1
        '
        Appearance50.FontData.BoldAsString = "False"
        Appearance50.FontData.ItalicAsString = "False"
        Appearance50.FontData.Name = "Tahoma"
        Appearance50.ForeColor = System.Drawing.Color.Black
        Appearance50.TextHAlignAsString = "Right"
        Appearance50.TextVAlignAsString = "Middle"
        Me.UltraLabel1.Appearance = Appearance50
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel1.ForeColor = System.Drawing.Color.Gray
        Me.UltraLabel1.Location = New System.Drawing.Point(3, 27)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(174, 18)
        Me.UltraLabel1.TabIndex = 353
        Me.UltraLabel1.Text = "Primární účet :"
        '
        'Label1
        '
        Appearance30.FontData.BoldAsString = "False"
        Appearance30.FontData.ItalicAsString = "False"
        Appearance30.FontData.Name = "Tahoma"
        Appearance30.ForeColor = System.Drawing.Color.Black
        Appearance30.TextHAlignAsString = "Right"
        Appearance30.TextVAlignAsString = "Middle"
        Me.Label1.Appearance = Appearance30
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Location = New System.Drawing.Point(3, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(174, 18)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Účtovat na straně :"
        '
        'UCT_FakturaVydana
        '
        Me.UCT_FakturaVydana.isReadOnly = False
        Me.UCT_FakturaVydana.Location = New System.Drawing.Point(177, 27)
        Me.UCT_FakturaVydana.Mode = AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.UCT_FakturaVydana.Name = "UCT_FakturaVydana"
        Me.UCT_FakturaVydana.Size = New System.Drawing.Size(132, 20)
        Me.UCT_FakturaVydana.TabIndex = 0
        '
        'UCT_FakturaVydana_DPH
        '
        Me.UCT_FakturaVydana_DPH.isReadOnly = False
        Me.UCT_FakturaVydana_DPH.Location = New System.Drawing.Point(177, 50)
        Me.UCT_FakturaVydana_DPH.Mode = AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.UCT_FakturaVydana_DPH.Name = "UCT_FakturaVydana_DPH"
        Me.UCT_FakturaVydana_DPH.Size = New System.Drawing.Size(132, 20)
        Me.UCT_FakturaVydana_DPH.TabIndex = 26
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Opt_DL_VydaneFaktury)
        Me.Panel2.Controls.Add(Me.Opt_MD_VydaneFaktury)
        Me.Panel2.Location = New System.Drawing.Point(179, 1)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(130, 20)
        Me.Panel2.TabIndex = 352
        '
        'Opt_DL_VydaneFaktury
        '
        Me.Opt_DL_VydaneFaktury.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Opt_DL_VydaneFaktury.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Opt_DL_VydaneFaktury.Location = New System.Drawing.Point(68, 2)
        Me.Opt_DL_VydaneFaktury.Name = "Opt_DL_VydaneFaktury"
        Me.Opt_DL_VydaneFaktury.Size = New System.Drawing.Size(62, 20)
        Me.Opt_DL_VydaneFaktury.TabIndex = 30
        Me.Opt_DL_VydaneFaktury.Text = "Dal"
        '
        'Opt_MD_VydaneFaktury
        '
        Me.Opt_MD_VydaneFaktury.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Opt_MD_VydaneFaktury.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Opt_MD_VydaneFaktury.Location = New System.Drawing.Point(2, 2)
        Me.Opt_MD_VydaneFaktury.Name = "Opt_MD_VydaneFaktury"
        Me.Opt_MD_VydaneFaktury.Size = New System.Drawing.Size(62, 20)
        Me.Opt_MD_VydaneFaktury.TabIndex = 29
        Me.Opt_MD_VydaneFaktury.Text = "Má dáti"
        '
        'Nastaveni_Predkontace_Polozky_Prodej1
        '
        Me.Nastaveni_Predkontace_Polozky_Prodej1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Nastaveni_Predkontace_Polozky_Prodej1.Location = New System.Drawing.Point(0, 79)
        Me.Nastaveni_Predkontace_Polozky_Prodej1.Name = "Nastaveni_Predkontace_Polozky_Prodej1"
        Me.Nastaveni_Predkontace_Polozky_Prodej1.Size = New System.Drawing.Size(741, 439)
        Me.Nastaveni_Predkontace_Polozky_Prodej1.TabIndex = 0
        '
        'UltraTabPageControl8
        '
        Me.UltraTabPageControl8.Controls.Add(Me.Nastaveni_Predkontace_Banka1)
        Me.UltraTabPageControl8.Controls.Add(Me.Panel8)
        Me.UltraTabPageControl8.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl8.Name = "UltraTabPageControl8"
        Me.UltraTabPageControl8.Size = New System.Drawing.Size(741, 518)
        '
        'Nastaveni_Predkontace_Banka1
        '
        Me.Nastaveni_Predkontace_Banka1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Nastaveni_Predkontace_Banka1.Location = New System.Drawing.Point(0, 33)
        Me.Nastaveni_Predkontace_Banka1.Name = "Nastaveni_Predkontace_Banka1"
        Me.Nastaveni_Predkontace_Banka1.Size = New System.Drawing.Size(741, 485)
        Me.Nastaveni_Predkontace_Banka1.TabIndex = 0
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.SystemColors.Control
        Me.Panel8.Controls.Add(Me.UltraLabel13)
        Me.Panel8.Controls.Add(Me.UCT_Banka)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(741, 33)
        Me.Panel8.TabIndex = 2
        '
        'UltraLabel13
        '
        Appearance32.FontData.BoldAsString = "False"
        Appearance32.FontData.ItalicAsString = "False"
        Appearance32.FontData.Name = "Tahoma"
        Appearance32.ForeColor = System.Drawing.Color.Black
        Appearance32.TextHAlignAsString = "Left"
        Me.UltraLabel13.Appearance = Appearance32
        Me.UltraLabel13.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel13.ForeColor = System.Drawing.Color.Gray
        Me.UltraLabel13.Location = New System.Drawing.Point(6, 3)
        Me.UltraLabel13.Name = "UltraLabel13"
        Me.UltraLabel13.Size = New System.Drawing.Size(132, 20)
        Me.UltraLabel13.TabIndex = 43
        Me.UltraLabel13.Text = "Primární účet :"
        '
        'UCT_Banka
        '
        Me.UCT_Banka.isReadOnly = False
        Me.UCT_Banka.Location = New System.Drawing.Point(143, 3)
        Me.UCT_Banka.Mode = AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.UCT_Banka.Name = "UCT_Banka"
        Me.UCT_Banka.Size = New System.Drawing.Size(132, 22)
        Me.UCT_Banka.TabIndex = 40
        '
        'UltraTabPageControl9
        '
        Me.UltraTabPageControl9.Controls.Add(Me.Nastaveni_Predkontace_Uhrada1)
        Me.UltraTabPageControl9.Controls.Add(Me.Panel9)
        Me.UltraTabPageControl9.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl9.Name = "UltraTabPageControl9"
        Me.UltraTabPageControl9.Size = New System.Drawing.Size(741, 518)
        '
        'Nastaveni_Predkontace_Uhrada1
        '
        Me.Nastaveni_Predkontace_Uhrada1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Nastaveni_Predkontace_Uhrada1.Location = New System.Drawing.Point(0, 64)
        Me.Nastaveni_Predkontace_Uhrada1.Name = "Nastaveni_Predkontace_Uhrada1"
        Me.Nastaveni_Predkontace_Uhrada1.Size = New System.Drawing.Size(741, 454)
        Me.Nastaveni_Predkontace_Uhrada1.TabIndex = 0
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.SystemColors.Control
        Me.Panel9.Controls.Add(Me.UltraLabel14)
        Me.Panel9.Controls.Add(Me.UltraLabel15)
        Me.Panel9.Controls.Add(Me.UCT_Pokladna)
        Me.Panel9.Controls.Add(Me.UCT_Pokladna_DPH)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel9.Location = New System.Drawing.Point(0, 0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(741, 64)
        Me.Panel9.TabIndex = 2
        '
        'UltraLabel14
        '
        Appearance55.FontData.BoldAsString = "False"
        Appearance55.FontData.ItalicAsString = "False"
        Appearance55.FontData.Name = "Tahoma"
        Appearance55.ForeColor = System.Drawing.Color.Black
        Appearance55.TextHAlignAsString = "Left"
        Me.UltraLabel14.Appearance = Appearance55
        Me.UltraLabel14.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel14.ForeColor = System.Drawing.Color.Gray
        Me.UltraLabel14.Location = New System.Drawing.Point(5, 29)
        Me.UltraLabel14.Name = "UltraLabel14"
        Me.UltraLabel14.Size = New System.Drawing.Size(130, 20)
        Me.UltraLabel14.TabIndex = 38
        Me.UltraLabel14.Text = "Účet DPH :"
        '
        'UltraLabel15
        '
        Appearance56.FontData.BoldAsString = "False"
        Appearance56.FontData.ItalicAsString = "False"
        Appearance56.FontData.Name = "Tahoma"
        Appearance56.ForeColor = System.Drawing.Color.Black
        Appearance56.TextHAlignAsString = "Left"
        Me.UltraLabel15.Appearance = Appearance56
        Me.UltraLabel15.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel15.ForeColor = System.Drawing.Color.Gray
        Me.UltraLabel15.Location = New System.Drawing.Point(4, 3)
        Me.UltraLabel15.Name = "UltraLabel15"
        Me.UltraLabel15.Size = New System.Drawing.Size(132, 20)
        Me.UltraLabel15.TabIndex = 39
        Me.UltraLabel15.Text = "Primární účet :"
        '
        'UCT_Pokladna
        '
        Me.UCT_Pokladna.isReadOnly = False
        Me.UCT_Pokladna.Location = New System.Drawing.Point(141, 3)
        Me.UCT_Pokladna.Mode = AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.UCT_Pokladna.Name = "UCT_Pokladna"
        Me.UCT_Pokladna.Size = New System.Drawing.Size(132, 22)
        Me.UCT_Pokladna.TabIndex = 30
        '
        'UCT_Pokladna_DPH
        '
        Me.UCT_Pokladna_DPH.isReadOnly = False
        Me.UCT_Pokladna_DPH.Location = New System.Drawing.Point(141, 29)
        Me.UCT_Pokladna_DPH.Mode = AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.UCT_Pokladna_DPH.Name = "UCT_Pokladna_DPH"
        Me.UCT_Pokladna_DPH.Size = New System.Drawing.Size(132, 22)
        Me.UCT_Pokladna_DPH.TabIndex = 31
        '
        'UltraTabPageControl7
        '
        Me.UltraTabPageControl7.Controls.Add(Me.UltraTabControl4)
        Me.UltraTabPageControl7.Controls.Add(Me.Panel10)
        Me.UltraTabPageControl7.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl7.Name = "UltraTabPageControl7"
        Me.UltraTabPageControl7.Size = New System.Drawing.Size(741, 518)
        '
        'UltraTabControl4
        '
        Me.UltraTabControl4.Controls.Add(Me.UltraTabSharedControlsPage4)
        Me.UltraTabControl4.Controls.Add(Me.UltraTabPageControl12)
        Me.UltraTabControl4.Controls.Add(Me.UltraTabPageControl13)
        Me.UltraTabControl4.Controls.Add(Me.UltraTabPageControl14)
        Me.UltraTabControl4.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraTabControl4.Location = New System.Drawing.Point(0, 194)
        Me.UltraTabControl4.Name = "UltraTabControl4"
        Me.UltraTabControl4.SharedControlsPage = Me.UltraTabSharedControlsPage4
        Me.UltraTabControl4.Size = New System.Drawing.Size(741, 154)
        Me.UltraTabControl4.TabIndex = 407
        UltraTab6.TabPage = Me.UltraTabPageControl13
        UltraTab6.Text = "Smlouvy - závazky"
        UltraTab10.TabPage = Me.UltraTabPageControl14
        UltraTab10.Text = "Smlouvy - pohledávky"
        UltraTab9.TabPage = Me.UltraTabPageControl12
        UltraTab9.Text = "Ostatní doklady"
        Me.UltraTabControl4.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab6, UltraTab10, UltraTab9})
        '
        'UltraTabSharedControlsPage4
        '
        Me.UltraTabSharedControlsPage4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage4.Name = "UltraTabSharedControlsPage4"
        Me.UltraTabSharedControlsPage4.Size = New System.Drawing.Size(737, 128)
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.UCT_ZalohaPrijata_DPH)
        Me.Panel10.Controls.Add(Me.Label5)
        Me.Panel10.Controls.Add(Me.UCT_ZalohaPrijata_Sluzby)
        Me.Panel10.Controls.Add(Me.Label3)
        Me.Panel10.Controls.Add(Me.UCT_ZalohaPrijata_Zbozi)
        Me.Panel10.Controls.Add(Me.UCT_ZalohaZaplacena_Zbozi)
        Me.Panel10.Controls.Add(Me.UCT_ZalohaZaplacena_DPH)
        Me.Panel10.Controls.Add(Me.UCT_ZalohaPrijata_Investice)
        Me.Panel10.Controls.Add(Me.Label31)
        Me.Panel10.Controls.Add(Me.Label13)
        Me.Panel10.Controls.Add(Me.Label14)
        Me.Panel10.Controls.Add(Me.Label29)
        Me.Panel10.Controls.Add(Me.Label23)
        Me.Panel10.Controls.Add(Me.Label28)
        Me.Panel10.Controls.Add(Me.UCT_ZalohaZaplacena_Investice)
        Me.Panel10.Controls.Add(Me.UCT_ZalohaZaplacena_Sluzby)
        Me.Panel10.Controls.Add(Me.Label12)
        Me.Panel10.Controls.Add(Me.Label2)
        Me.Panel10.Controls.Add(Me.Label16)
        Me.Panel10.Controls.Add(Me.Label34)
        Me.Panel10.Controls.Add(Me.Label27)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel10.Location = New System.Drawing.Point(0, 0)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(741, 194)
        Me.Panel10.TabIndex = 2
        '
        'UCT_ZalohaPrijata_DPH
        '
        Me.UCT_ZalohaPrijata_DPH.isReadOnly = False
        Me.UCT_ZalohaPrijata_DPH.Location = New System.Drawing.Point(455, 109)
        Me.UCT_ZalohaPrijata_DPH.Mode = AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.UCT_ZalohaPrijata_DPH.Name = "UCT_ZalohaPrijata_DPH"
        Me.UCT_ZalohaPrijata_DPH.Size = New System.Drawing.Size(132, 20)
        Me.UCT_ZalohaPrijata_DPH.TabIndex = 409
        '
        'Label5
        '
        Appearance58.FontData.BoldAsString = "False"
        Appearance58.FontData.ItalicAsString = "False"
        Appearance58.FontData.Name = "Tahoma"
        Appearance58.ForeColor = System.Drawing.Color.Black
        Appearance58.TextHAlignAsString = "Left"
        Me.Label5.Appearance = Appearance58
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Gray
        Me.Label5.Location = New System.Drawing.Point(191, 19)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(128, 20)
        Me.Label5.TabIndex = 38
        Me.Label5.Text = "Účtovat na straně :"
        '
        'UCT_ZalohaPrijata_Sluzby
        '
        Me.UCT_ZalohaPrijata_Sluzby.isReadOnly = False
        Me.UCT_ZalohaPrijata_Sluzby.Location = New System.Drawing.Point(321, 131)
        Me.UCT_ZalohaPrijata_Sluzby.Mode = AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.UCT_ZalohaPrijata_Sluzby.Name = "UCT_ZalohaPrijata_Sluzby"
        Me.UCT_ZalohaPrijata_Sluzby.Size = New System.Drawing.Size(132, 20)
        Me.UCT_ZalohaPrijata_Sluzby.TabIndex = 398
        '
        'Label3
        '
        Appearance31.FontData.BoldAsString = "False"
        Appearance31.FontData.ItalicAsString = "False"
        Appearance31.FontData.Name = "Tahoma"
        Appearance31.ForeColor = System.Drawing.Color.Black
        Appearance31.TextHAlignAsString = "Left"
        Me.Label3.Appearance = Appearance31
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Location = New System.Drawing.Point(457, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(130, 20)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Účet DPH :"
        '
        'UCT_ZalohaPrijata_Zbozi
        '
        Me.UCT_ZalohaPrijata_Zbozi.isReadOnly = False
        Me.UCT_ZalohaPrijata_Zbozi.Location = New System.Drawing.Point(321, 109)
        Me.UCT_ZalohaPrijata_Zbozi.Mode = AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.UCT_ZalohaPrijata_Zbozi.Name = "UCT_ZalohaPrijata_Zbozi"
        Me.UCT_ZalohaPrijata_Zbozi.Size = New System.Drawing.Size(132, 20)
        Me.UCT_ZalohaPrijata_Zbozi.TabIndex = 384
        '
        'UCT_ZalohaZaplacena_Zbozi
        '
        Me.UCT_ZalohaZaplacena_Zbozi.isReadOnly = False
        Me.UCT_ZalohaZaplacena_Zbozi.Location = New System.Drawing.Point(321, 43)
        Me.UCT_ZalohaZaplacena_Zbozi.Mode = AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.UCT_ZalohaZaplacena_Zbozi.Name = "UCT_ZalohaZaplacena_Zbozi"
        Me.UCT_ZalohaZaplacena_Zbozi.Size = New System.Drawing.Size(132, 20)
        Me.UCT_ZalohaZaplacena_Zbozi.TabIndex = 379
        '
        'UCT_ZalohaZaplacena_DPH
        '
        Me.UCT_ZalohaZaplacena_DPH.isReadOnly = False
        Me.UCT_ZalohaZaplacena_DPH.Location = New System.Drawing.Point(455, 43)
        Me.UCT_ZalohaZaplacena_DPH.Mode = AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.UCT_ZalohaZaplacena_DPH.Name = "UCT_ZalohaZaplacena_DPH"
        Me.UCT_ZalohaZaplacena_DPH.Size = New System.Drawing.Size(132, 20)
        Me.UCT_ZalohaZaplacena_DPH.TabIndex = 408
        '
        'UCT_ZalohaPrijata_Investice
        '
        Me.UCT_ZalohaPrijata_Investice.isReadOnly = False
        Me.UCT_ZalohaPrijata_Investice.Location = New System.Drawing.Point(321, 153)
        Me.UCT_ZalohaPrijata_Investice.Mode = AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.UCT_ZalohaPrijata_Investice.Name = "UCT_ZalohaPrijata_Investice"
        Me.UCT_ZalohaPrijata_Investice.Size = New System.Drawing.Size(132, 20)
        Me.UCT_ZalohaPrijata_Investice.TabIndex = 404
        '
        'Label31
        '
        Appearance59.FontData.BoldAsString = "False"
        Appearance59.FontData.ItalicAsString = "False"
        Appearance59.FontData.Name = "Tahoma"
        Appearance59.ForeColor = System.Drawing.Color.Black
        Appearance59.TextHAlignAsString = "Left"
        Me.Label31.Appearance = Appearance59
        Me.Label31.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Gray
        Me.Label31.Location = New System.Drawing.Point(13, 45)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(302, 18)
        Me.Label31.TabIndex = 380
        Me.Label31.Text = "Zaplacené zálohy (na zboží) :"
        '
        'Label13
        '
        Appearance33.FontData.BoldAsString = "False"
        Appearance33.FontData.ItalicAsString = "False"
        Appearance33.FontData.Name = "Tahoma"
        Appearance33.ForeColor = System.Drawing.Color.Black
        Appearance33.TextHAlignAsString = "Left"
        Me.Label13.Appearance = Appearance33
        Me.Label13.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Gray
        Me.Label13.Location = New System.Drawing.Point(13, 133)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(302, 18)
        Me.Label13.TabIndex = 399
        Me.Label13.Text = "Přijaté zálohy (na služby) :"
        '
        'Label14
        '
        Appearance34.TextHAlignAsString = "Center"
        Me.Label14.Appearance = Appearance34
        Me.Label14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Gray
        Me.Label14.Location = New System.Drawing.Point(455, 87)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(132, 20)
        Me.Label14.TabIndex = 397
        Me.Label14.Text = "stejné"
        '
        'Label29
        '
        Appearance60.FontData.BoldAsString = "False"
        Appearance60.FontData.ItalicAsString = "False"
        Appearance60.FontData.Name = "Tahoma"
        Appearance60.ForeColor = System.Drawing.Color.Black
        Appearance60.TextHAlignAsString = "Left"
        Me.Label29.Appearance = Appearance60
        Me.Label29.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Gray
        Me.Label29.Location = New System.Drawing.Point(13, 89)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(302, 18)
        Me.Label29.TabIndex = 402
        Me.Label29.Text = "Zaplacené zálohy (na investice) :"
        '
        'Label23
        '
        Appearance61.TextHAlignAsString = "Center"
        Me.Label23.Appearance = Appearance61
        Me.Label23.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Gray
        Me.Label23.Location = New System.Drawing.Point(455, 153)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(132, 20)
        Me.Label23.TabIndex = 406
        Me.Label23.Text = "stejné"
        '
        'Label28
        '
        Appearance62.TextHAlignAsString = "Center"
        Me.Label28.Appearance = Appearance62
        Me.Label28.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Gray
        Me.Label28.Location = New System.Drawing.Point(455, 131)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(132, 20)
        Me.Label28.TabIndex = 403
        Me.Label28.Text = "stejné"
        '
        'UCT_ZalohaZaplacena_Investice
        '
        Me.UCT_ZalohaZaplacena_Investice.isReadOnly = False
        Me.UCT_ZalohaZaplacena_Investice.Location = New System.Drawing.Point(321, 87)
        Me.UCT_ZalohaZaplacena_Investice.Mode = AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.UCT_ZalohaZaplacena_Investice.Name = "UCT_ZalohaZaplacena_Investice"
        Me.UCT_ZalohaZaplacena_Investice.Size = New System.Drawing.Size(132, 20)
        Me.UCT_ZalohaZaplacena_Investice.TabIndex = 401
        '
        'UCT_ZalohaZaplacena_Sluzby
        '
        Me.UCT_ZalohaZaplacena_Sluzby.isReadOnly = False
        Me.UCT_ZalohaZaplacena_Sluzby.Location = New System.Drawing.Point(321, 65)
        Me.UCT_ZalohaZaplacena_Sluzby.Mode = AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.UCT_ZalohaZaplacena_Sluzby.Name = "UCT_ZalohaZaplacena_Sluzby"
        Me.UCT_ZalohaZaplacena_Sluzby.Size = New System.Drawing.Size(132, 20)
        Me.UCT_ZalohaZaplacena_Sluzby.TabIndex = 395
        '
        'Label12
        '
        Appearance63.TextHAlignAsString = "Center"
        Me.Label12.Appearance = Appearance63
        Me.Label12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Gray
        Me.Label12.Location = New System.Drawing.Point(455, 65)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(132, 20)
        Me.Label12.TabIndex = 400
        Me.Label12.Text = "stejné"
        '
        'Label2
        '
        Appearance64.FontData.BoldAsString = "False"
        Appearance64.FontData.ItalicAsString = "False"
        Appearance64.FontData.Name = "Tahoma"
        Appearance64.ForeColor = System.Drawing.Color.Black
        Appearance64.TextHAlignAsString = "Left"
        Me.Label2.Appearance = Appearance64
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Gray
        Me.Label2.Location = New System.Drawing.Point(321, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(132, 20)
        Me.Label2.TabIndex = 37
        Me.Label2.Text = "Primární účet :"
        '
        'Label16
        '
        Appearance65.FontData.BoldAsString = "False"
        Appearance65.FontData.ItalicAsString = "False"
        Appearance65.FontData.Name = "Tahoma"
        Appearance65.ForeColor = System.Drawing.Color.Black
        Appearance65.TextHAlignAsString = "Left"
        Me.Label16.Appearance = Appearance65
        Me.Label16.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Gray
        Me.Label16.Location = New System.Drawing.Point(13, 67)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(302, 18)
        Me.Label16.TabIndex = 396
        Me.Label16.Text = "Zaplacené zálohy (na služby) :"
        '
        'Label34
        '
        Appearance51.FontData.BoldAsString = "False"
        Appearance51.FontData.ItalicAsString = "False"
        Appearance51.FontData.Name = "Tahoma"
        Appearance51.ForeColor = System.Drawing.Color.Black
        Appearance51.TextHAlignAsString = "Left"
        Me.Label34.Appearance = Appearance51
        Me.Label34.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Gray
        Me.Label34.Location = New System.Drawing.Point(13, 111)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(302, 18)
        Me.Label34.TabIndex = 385
        Me.Label34.Text = "Přijaté zálohy (na zboží) :"
        '
        'Label27
        '
        Appearance52.FontData.BoldAsString = "False"
        Appearance52.FontData.ItalicAsString = "False"
        Appearance52.FontData.Name = "Tahoma"
        Appearance52.ForeColor = System.Drawing.Color.Black
        Appearance52.TextHAlignAsString = "Left"
        Me.Label27.Appearance = Appearance52
        Me.Label27.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Gray
        Me.Label27.Location = New System.Drawing.Point(13, 155)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(302, 18)
        Me.Label27.TabIndex = 405
        Me.Label27.Text = "Přijaté zálohy (na investice) :"
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(588, 114)
        '
        'UltraTabPageControl20
        '
        Me.UltraTabPageControl20.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl20.Name = "UltraTabPageControl20"
        Me.UltraTabPageControl20.Size = New System.Drawing.Size(717, 494)
        '
        'UltraTabPageControl23
        '
        Me.UltraTabPageControl23.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl23.Name = "UltraTabPageControl23"
        Me.UltraTabPageControl23.Size = New System.Drawing.Size(717, 450)
        '
        'tbStrediskove
        '
        Appearance66.BackColor = System.Drawing.Color.White
        Appearance66.BackColor2 = System.Drawing.Color.Gainsboro
        Appearance66.BackGradientStyle = CType(38, Infragistics.Win.GradientStyle)
        Appearance66.BorderColor = System.Drawing.Color.Transparent
        Appearance66.FontData.BoldAsString = "True"
        Me.tbStrediskove.ActiveTabAppearance = Appearance66
        Me.tbStrediskove.AllowTabClosing = False
        Appearance3.BorderColor = System.Drawing.Color.Silver
        Appearance3.BorderColor2 = System.Drawing.Color.White
        Appearance3.BorderColor3DBase = System.Drawing.Color.White
        Appearance3.FontData.Name = "Tahoma"
        Me.tbStrediskove.Appearance = Appearance3
        Appearance4.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance4.BorderColor = System.Drawing.Color.Transparent
        Appearance4.BorderColor2 = System.Drawing.Color.White
        Appearance4.BorderColor3DBase = System.Drawing.Color.White
        Me.tbStrediskove.ClientAreaAppearance = Appearance4
        Me.tbStrediskove.Controls.Add(Me.UltraTabSharedControlsPage5)
        Me.tbStrediskove.Controls.Add(Me.UltraTabPageControl21)
        Me.tbStrediskove.Controls.Add(Me.UltraTabPageControl22)
        Me.tbStrediskove.Controls.Add(Me.UltraTabPageControl15)
        Me.tbStrediskove.Controls.Add(Me.UltraTabPageControl7)
        Me.tbStrediskove.Controls.Add(Me.UltraTabPageControl8)
        Me.tbStrediskove.Controls.Add(Me.UltraTabPageControl9)
        Me.tbStrediskove.Dock = System.Windows.Forms.DockStyle.Fill
        Appearance1009.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance1009.FontData.UnderlineAsString = "True"
        Appearance1009.ForeColor = System.Drawing.Color.Gray
        Me.tbStrediskove.HotTrackAppearance = Appearance1009
        Me.tbStrediskove.Location = New System.Drawing.Point(3, 35)
        Me.tbStrediskove.Name = "tbStrediskove"
        Me.tbStrediskove.NavigationStyle = CType(2, Infragistics.Win.UltraWinTabControl.NavigationStyle)
        Me.tbStrediskove.ScrollButtons = Infragistics.Win.UltraWinTabs.TabScrollButtons.None
        Me.tbStrediskove.ScrollButtonStyle = CType(4, Infragistics.Win.UIElementButtonStyle)
        Me.tbStrediskove.SharedControlsPage = Me.UltraTabSharedControlsPage5
        Me.tbStrediskove.ShowButtonSeparators = True
        Me.tbStrediskove.ShowTabListButton = Infragistics.Win.DefaultableBoolean.True
        Me.tbStrediskove.Size = New System.Drawing.Size(743, 539)
        Me.tbStrediskove.Style = CType(12, Infragistics.Win.UltraWinTabControl.UltraTabControlStyle)
        Me.tbStrediskove.TabButtonStyle = CType(5, Infragistics.Win.UIElementButtonStyle)
        Appearance1010.BackColor = System.Drawing.Color.White
        Appearance1010.BackColor2 = System.Drawing.Color.White
        Appearance1010.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Me.tbStrediskove.TabHeaderAreaAppearance = Appearance1010
        Me.tbStrediskove.TabIndex = 412
        Me.tbStrediskove.TabLayoutStyle = CType(3, Infragistics.Win.UltraWinTabs.TabLayoutStyle)
        UltraTab3.TabPage = Me.UltraTabPageControl21
        UltraTab3.Text = "Nákup (přijaté faktury)"
        UltraTab7.TabPage = Me.UltraTabPageControl22
        UltraTab7.Text = "Sklad"
        UltraTab2.TabPage = Me.UltraTabPageControl15
        UltraTab2.Text = "Prodej (vydané faktury)"
        UltraTab13.TabPage = Me.UltraTabPageControl8
        UltraTab13.Text = "Banka"
        UltraTab5.TabPage = Me.UltraTabPageControl9
        UltraTab5.Text = "Pokladna"
        UltraTab1.TabPage = Me.UltraTabPageControl7
        UltraTab1.Text = "Ostatní nastavení"
        Me.tbStrediskove.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab3, UltraTab7, UltraTab2, UltraTab13, UltraTab5, UltraTab1})
        Me.tbStrediskove.TabStop = False
        Me.tbStrediskove.TextRenderingMode = CType(0, Infragistics.Win.TextRenderingMode)
        Me.tbStrediskove.UseFlatMode = Infragistics.Win.DefaultableBoolean.True
        Me.tbStrediskove.UseMnemonics = Infragistics.Win.DefaultableBoolean.False
        Me.tbStrediskove.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
        Me.tbStrediskove.ViewStyle = CType(3, Infragistics.Win.UltraWinTabControl.ViewStyle)
        '
        'UltraTabSharedControlsPage5
        '
        Me.UltraTabSharedControlsPage5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage5.Name = "UltraTabSharedControlsPage5"
        Me.UltraTabSharedControlsPage5.Size = New System.Drawing.Size(741, 518)
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.cboStredisko)
        Me.Panel1.Controls.Add(Me.UltraLabel11)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(10, 5, 5, 5)
        Me.Panel1.Size = New System.Drawing.Size(743, 32)
        Me.Panel1.TabIndex = 410
        '
        'cboStredisko
        '
        Appearance67.BorderColor = System.Drawing.Color.Silver
        Me.cboStredisko.Appearance = Appearance67
        Me.cboStredisko.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cboStredisko.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.cboStredisko.Dock = System.Windows.Forms.DockStyle.Left
        Me.cboStredisko.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.cboStredisko.Location = New System.Drawing.Point(181, 5)
        Me.cboStredisko.Name = "cboStredisko"
        Me.cboStredisko.Size = New System.Drawing.Size(211, 19)
        Me.cboStredisko.TabIndex = 359
        '
        'UltraLabel11
        '
        Appearance5.TextHAlignAsString = "Left"
        Appearance5.TextVAlignAsString = "Middle"
        Me.UltraLabel11.Appearance = Appearance5
        Me.UltraLabel11.Dock = System.Windows.Forms.DockStyle.Left
        Me.UltraLabel11.Location = New System.Drawing.Point(10, 5)
        Me.UltraLabel11.Name = "UltraLabel11"
        Me.UltraLabel11.Size = New System.Drawing.Size(171, 22)
        Me.UltraLabel11.TabIndex = 360
        Me.UltraLabel11.Text = "Předkontace pro středisko :"
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(717, 526)
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(717, 526)
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(605, 363)
        '
        'set_Ucto_Fill_Panel
        '
        Me.set_Ucto_Fill_Panel.Controls.Add(Me.UltraGroupBox2)
        Me.set_Ucto_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.set_Ucto_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.set_Ucto_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.set_Ucto_Fill_Panel.Name = "set_Ucto_Fill_Panel"
        Me.set_Ucto_Fill_Panel.Size = New System.Drawing.Size(749, 577)
        Me.set_Ucto_Fill_Panel.TabIndex = 0
        '
        'UltraGroupBox2
        '
        Appearance57.BackColor = System.Drawing.Color.White
        Appearance57.BackColor2 = System.Drawing.Color.White
        Appearance57.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Me.UltraGroupBox2.Appearance = Appearance57
        Appearance68.BackColor = System.Drawing.SystemColors.Control
        Appearance68.BackColor2 = System.Drawing.SystemColors.Control
        Me.UltraGroupBox2.ContentAreaAppearance = Appearance68
        Me.UltraGroupBox2.ContentPadding.Top = 3
        Me.UltraGroupBox2.Controls.Add(Me.tbStrediskove)
        Me.UltraGroupBox2.Controls.Add(Me.Panel1)
        Me.UltraGroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraGroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.UltraGroupBox2.Name = "UltraGroupBox2"
        Me.UltraGroupBox2.Size = New System.Drawing.Size(749, 577)
        Me.UltraGroupBox2.TabIndex = 413
        Me.UltraGroupBox2.TextRenderingMode = CType(0, Infragistics.Win.TextRenderingMode)
        '
        'UltraTabPageControl6
        '
        Me.UltraTabPageControl6.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        Me.UltraTabPageControl6.Size = New System.Drawing.Size(717, 526)
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.BtnOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnOK.ImageSize = New System.Drawing.Size(12, 12)
        Me.BtnOK.Location = New System.Drawing.Point(465, 9)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(72, 25)
        Me.BtnOK.TabIndex = 273
        Me.BtnOK.Text = "Uložit"
        '
        'UltraLabel12
        '
        Appearance69.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance69.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance69.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.UltraLabel12.Appearance = Appearance69
        Me.UltraLabel12.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel12.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel12.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel12.Name = "UltraLabel12"
        Me.UltraLabel12.Size = New System.Drawing.Size(624, 1)
        Me.UltraLabel12.TabIndex = 9
        Me.UltraLabel12.TextRenderingMode = CType(0, Infragistics.Win.TextRenderingMode)
        Me.UltraLabel12.UseFlatMode = Infragistics.Win.DefaultableBoolean.False
        Me.UltraLabel12.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(543, 9)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 274
        Me.BtnStorno.Text = "Zavřít"
        '
        'sctlSetUcto
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.set_Ucto_Fill_Panel)
        Me.Name = "sctlSetUcto"
        Me.Size = New System.Drawing.Size(749, 577)
        Me.UltraTabPageControl13.ResumeLayout(False)
        Me.UltraTabPageControl14.ResumeLayout(False)
        Me.UltraTabPageControl12.ResumeLayout(False)
        Me.UltraTabPageControl21.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.UltraTabPageControl22.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.UltraTabPageControl15.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.UltraTabPageControl8.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.UltraTabPageControl9.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.UltraTabPageControl7.ResumeLayout(False)
        CType(Me.UltraTabControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl4.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        CType(Me.tbStrediskove, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbStrediskove.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.cboStredisko, System.ComponentModel.ISupportInitialize).EndInit()
        Me.set_Ucto_Fill_Panel.ResumeLayout(False)
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
