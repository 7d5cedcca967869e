Namespace Uzivatele.PersonalSetting.Foms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNastaveni
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNastaveni))
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab15 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab16 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab8 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab9 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab7 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab17 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab10 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab11 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab14 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.AX_UserVisiblePhoneLines1 = New AX_UserVisiblePhoneLines
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.AX_UserVisibleRingGroupLines1 = New AX_UserVisibleRingGroupLines
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.chkUvod_Svatky = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkUvod_PotrebaObjednat = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkUvod_Akce = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkUvod_PotrebaObjednatRefresh = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraTabPageControl8 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.nmNahrady = New System.Windows.Forms.NumericUpDown
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.chkVystrahyJakoZalozka = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkPrintPredexpedice = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkVypnoutAutomatickyVydej = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkViewSellPrice = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.chkManager_VyberAkce = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkCallCenter = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkManager_VsechnaStrediska = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.CtlUzivatelEmailoveUcty1 = New Core.Uzivatele.ActiveXControls.ctlUzivatelEmailoveUcty
        Me.btnSendTestEmail = New Infragistics.Win.Misc.UltraButton
        Me.UltraLabel13 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel
        Me.txtMailFrom = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel11 = New Infragistics.Win.Misc.UltraLabel
        Me.txtSMTPLogin = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel12 = New Infragistics.Win.Misc.UltraLabel
        Me.chkUseSSL = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.txtSMTPPass = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel10 = New Infragistics.Win.Misc.UltraLabel
        Me.nmSMTPPort = New System.Windows.Forms.NumericUpDown
        Me.txtSMTPServer = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl24 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.chkInfSystemovaZpravaAutoClose = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkInfSystemovaZprava = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkInfPrihlaseniPartnera = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkInfVerejnaZprava = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkInfPrihlaseniUzivatele = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkInfSoukromaZprava = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.chkRealizace_Seskupit = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkRealizace_ZobrazitNedostupne = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkNabizetOtevrenivRealizaci = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkNabizetTiskVRelizaciObjednavek = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.tbPhones = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.chkHidePhoneLineDetail = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraTabPageControl9 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.chkVzdyRozhodnoutUhradu = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkOdecetHotovosti = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkSavePrintGroupCombination = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkDotazNaHotovost = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkViewFormsInWindow = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkOstatni_DotazPredUkoncenim = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.frmNastaveni_Fill_Panel = New System.Windows.Forms.Panel
        Me.tbPhones_Customer = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabSharedControlsPage4 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.btnOK = New Infragistics.Win.Misc.UltraButton
        Me.btnClose = New Infragistics.Win.Misc.UltraButton
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel
        Me.CboUzivatel = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.IxlezaCaption1 = New IxlezaCaption
        Me.chkNezbozoveKarty = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraTabPageControl3.SuspendLayout()
        Me.UltraTabPageControl4.SuspendLayout()
        Me.UltraTabPageControl6.SuspendLayout()
        CType(Me.chkUvod_Svatky, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUvod_PotrebaObjednat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUvod_Akce, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUvod_PotrebaObjednatRefresh, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl8.SuspendLayout()
        CType(Me.nmNahrady, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkVystrahyJakoZalozka, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPrintPredexpedice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkVypnoutAutomatickyVydej, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkViewSellPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkManager_VyberAkce, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCallCenter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkManager_VsechnaStrediska, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl7.SuspendLayout()
        CType(Me.txtMailFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSMTPLogin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUseSSL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSMTPPass, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmSMTPPort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSMTPServer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl24.SuspendLayout()
        CType(Me.chkInfSystemovaZpravaAutoClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkInfSystemovaZprava, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkInfPrihlaseniPartnera, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkInfVerejnaZprava, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkInfPrihlaseniUzivatele, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkInfSoukromaZprava, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.chkRealizace_Seskupit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkRealizace_ZobrazitNedostupne, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkNabizetOtevrenivRealizaci, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkNabizetTiskVRelizaciObjednavek, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.tbPhones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbPhones.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.chkHidePhoneLineDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl9.SuspendLayout()
        CType(Me.chkVzdyRozhodnoutUhradu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOdecetHotovosti, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSavePrintGroupCombination, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDotazNaHotovost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkViewFormsInWindow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOstatni_DotazPredUkoncenim, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmNastaveni_Fill_Panel.SuspendLayout()
        CType(Me.tbPhones_Customer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbPhones_Customer.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.CboUzivatel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkNezbozoveKarty, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.AX_UserVisiblePhoneLines1)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(1, 23)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(690, 279)
        '
        'AX_UserVisiblePhoneLines1
        '
        Me.AX_UserVisiblePhoneLines1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AX_UserVisiblePhoneLines1.Location = New System.Drawing.Point(0, 0)
        Me.AX_UserVisiblePhoneLines1.Name = "AX_UserVisiblePhoneLines1"
        Me.AX_UserVisiblePhoneLines1.Size = New System.Drawing.Size(690, 279)
        Me.AX_UserVisiblePhoneLines1.TabIndex = 0
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.AX_UserVisibleRingGroupLines1)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(690, 279)
        '
        'AX_UserVisibleRingGroupLines1
        '
        Me.AX_UserVisibleRingGroupLines1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AX_UserVisibleRingGroupLines1.Location = New System.Drawing.Point(0, 0)
        Me.AX_UserVisibleRingGroupLines1.Name = "AX_UserVisibleRingGroupLines1"
        Me.AX_UserVisibleRingGroupLines1.Size = New System.Drawing.Size(690, 279)
        Me.AX_UserVisibleRingGroupLines1.TabIndex = 0
        '
        'UltraTabPageControl6
        '
        Me.UltraTabPageControl6.Controls.Add(Me.chkUvod_Svatky)
        Me.UltraTabPageControl6.Controls.Add(Me.chkUvod_PotrebaObjednat)
        Me.UltraTabPageControl6.Controls.Add(Me.chkUvod_Akce)
        Me.UltraTabPageControl6.Controls.Add(Me.chkUvod_PotrebaObjednatRefresh)
        Me.UltraTabPageControl6.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        Me.UltraTabPageControl6.Size = New System.Drawing.Size(694, 359)
        '
        'chkUvod_Svatky
        '
        Appearance5.BackColor = System.Drawing.Color.Transparent
        Me.chkUvod_Svatky.Appearance = Appearance5
        Me.chkUvod_Svatky.BackColor = System.Drawing.Color.Transparent
        Me.chkUvod_Svatky.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkUvod_Svatky.Location = New System.Drawing.Point(13, 90)
        Me.chkUvod_Svatky.Name = "chkUvod_Svatky"
        Me.chkUvod_Svatky.Size = New System.Drawing.Size(471, 20)
        Me.chkUvod_Svatky.TabIndex = 6
        Me.chkUvod_Svatky.Tag = ""
        Me.chkUvod_Svatky.Text = "Zobrazit na úvodní obrazovce panel 'Svátky & výročí"
        '
        'chkUvod_PotrebaObjednat
        '
        Appearance26.BackColor = System.Drawing.Color.Transparent
        Me.chkUvod_PotrebaObjednat.Appearance = Appearance26
        Me.chkUvod_PotrebaObjednat.BackColor = System.Drawing.Color.Transparent
        Me.chkUvod_PotrebaObjednat.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkUvod_PotrebaObjednat.Location = New System.Drawing.Point(13, 10)
        Me.chkUvod_PotrebaObjednat.Name = "chkUvod_PotrebaObjednat"
        Me.chkUvod_PotrebaObjednat.Size = New System.Drawing.Size(471, 20)
        Me.chkUvod_PotrebaObjednat.TabIndex = 3
        Me.chkUvod_PotrebaObjednat.Tag = ""
        Me.chkUvod_PotrebaObjednat.Text = "Zobrazit na úvodní obrazovce panel 'Potřeba objednání'"
        '
        'chkUvod_Akce
        '
        Appearance9.BackColor = System.Drawing.Color.Transparent
        Me.chkUvod_Akce.Appearance = Appearance9
        Me.chkUvod_Akce.BackColor = System.Drawing.Color.Transparent
        Me.chkUvod_Akce.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkUvod_Akce.Location = New System.Drawing.Point(13, 64)
        Me.chkUvod_Akce.Name = "chkUvod_Akce"
        Me.chkUvod_Akce.Size = New System.Drawing.Size(471, 20)
        Me.chkUvod_Akce.TabIndex = 5
        Me.chkUvod_Akce.Tag = ""
        Me.chkUvod_Akce.Text = "Zobrazit na úvodní obrazovce panel 'Akce'"
        '
        'chkUvod_PotrebaObjednatRefresh
        '
        Appearance16.BackColor = System.Drawing.Color.Transparent
        Me.chkUvod_PotrebaObjednatRefresh.Appearance = Appearance16
        Me.chkUvod_PotrebaObjednatRefresh.BackColor = System.Drawing.Color.Transparent
        Me.chkUvod_PotrebaObjednatRefresh.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkUvod_PotrebaObjednatRefresh.Location = New System.Drawing.Point(33, 36)
        Me.chkUvod_PotrebaObjednatRefresh.Name = "chkUvod_PotrebaObjednatRefresh"
        Me.chkUvod_PotrebaObjednatRefresh.Size = New System.Drawing.Size(451, 20)
        Me.chkUvod_PotrebaObjednatRefresh.TabIndex = 4
        Me.chkUvod_PotrebaObjednatRefresh.Tag = ""
        Me.chkUvod_PotrebaObjednatRefresh.Text = "Automaticky aktualizovat panel 'Potřeba objednání'"
        '
        'UltraTabPageControl8
        '
        Me.UltraTabPageControl8.Controls.Add(Me.nmNahrady)
        Me.UltraTabPageControl8.Controls.Add(Me.UltraLabel3)
        Me.UltraTabPageControl8.Controls.Add(Me.chkVystrahyJakoZalozka)
        Me.UltraTabPageControl8.Controls.Add(Me.chkPrintPredexpedice)
        Me.UltraTabPageControl8.Controls.Add(Me.chkVypnoutAutomatickyVydej)
        Me.UltraTabPageControl8.Controls.Add(Me.chkViewSellPrice)
        Me.UltraTabPageControl8.Controls.Add(Me.UltraLabel1)
        Me.UltraTabPageControl8.Controls.Add(Me.chkManager_VyberAkce)
        Me.UltraTabPageControl8.Controls.Add(Me.chkCallCenter)
        Me.UltraTabPageControl8.Controls.Add(Me.chkManager_VsechnaStrediska)
        Me.UltraTabPageControl8.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl8.Name = "UltraTabPageControl8"
        Me.UltraTabPageControl8.Size = New System.Drawing.Size(694, 359)
        '
        'nmNahrady
        '
        Me.nmNahrady.Location = New System.Drawing.Point(214, 187)
        Me.nmNahrady.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nmNahrady.Name = "nmNahrady"
        Me.nmNahrady.Size = New System.Drawing.Size(50, 20)
        Me.nmNahrady.TabIndex = 441
        Me.nmNahrady.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'UltraLabel3
        '
        Appearance42.BackColor = System.Drawing.Color.Transparent
        Appearance42.TextHAlignAsString = "Right"
        Appearance42.TextVAlignAsString = "Middle"
        Me.UltraLabel3.Appearance = Appearance42
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Location = New System.Drawing.Point(13, 187)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(186, 20)
        Me.UltraLabel3.TabIndex = 440
        Me.UltraLabel3.Tag = ""
        Me.UltraLabel3.Text = "Výchozí počet úrovní v náhradách:"
        '
        'chkVystrahyJakoZalozka
        '
        Me.chkVystrahyJakoZalozka.Location = New System.Drawing.Point(13, 145)
        Me.chkVystrahyJakoZalozka.Name = "chkVystrahyJakoZalozka"
        Me.chkVystrahyJakoZalozka.Size = New System.Drawing.Size(366, 25)
        Me.chkVystrahyJakoZalozka.TabIndex = 266
        Me.chkVystrahyJakoZalozka.Text = "Zobrazovat výstrahy jako záložku"
        '
        'chkPrintPredexpedice
        '
        Me.chkPrintPredexpedice.Location = New System.Drawing.Point(13, 114)
        Me.chkPrintPredexpedice.Name = "chkPrintPredexpedice"
        Me.chkPrintPredexpedice.Size = New System.Drawing.Size(366, 25)
        Me.chkPrintPredexpedice.TabIndex = 265
        Me.chkPrintPredexpedice.Text = "Nabízet tisk předexpedičního příkazu"
        '
        'chkVypnoutAutomatickyVydej
        '
        Appearance15.BackColor = System.Drawing.Color.Transparent
        Me.chkVypnoutAutomatickyVydej.Appearance = Appearance15
        Me.chkVypnoutAutomatickyVydej.BackColor = System.Drawing.Color.Transparent
        Me.chkVypnoutAutomatickyVydej.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkVypnoutAutomatickyVydej.Location = New System.Drawing.Point(13, 88)
        Me.chkVypnoutAutomatickyVydej.Name = "chkVypnoutAutomatickyVydej"
        Me.chkVypnoutAutomatickyVydej.Size = New System.Drawing.Size(471, 20)
        Me.chkVypnoutAutomatickyVydej.TabIndex = 6
        Me.chkVypnoutAutomatickyVydej.Tag = ""
        Me.chkVypnoutAutomatickyVydej.Text = "Vypnout pole pro automatické rozhodování o výdeji"
        '
        'chkViewSellPrice
        '
        Appearance27.BackColor = System.Drawing.Color.Transparent
        Me.chkViewSellPrice.Appearance = Appearance27
        Me.chkViewSellPrice.BackColor = System.Drawing.Color.Transparent
        Me.chkViewSellPrice.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkViewSellPrice.Location = New System.Drawing.Point(13, 62)
        Me.chkViewSellPrice.Name = "chkViewSellPrice"
        Me.chkViewSellPrice.Size = New System.Drawing.Size(471, 20)
        Me.chkViewSellPrice.TabIndex = 5
        Me.chkViewSellPrice.Tag = ""
        Me.chkViewSellPrice.Text = "Zobrazovat nákupní ceny a marže při výběru dodavatele"
        '
        'UltraLabel1
        '
        Appearance45.BackColor = System.Drawing.Color.Transparent
        Appearance45.Image = My.Resources.Resources.Info_161
        Appearance45.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraLabel1.Appearance = Appearance45
        Me.UltraLabel1.Location = New System.Drawing.Point(33, 258)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(400, 64)
        Me.UltraLabel1.TabIndex = 4
        Me.UltraLabel1.Text = resources.GetString("UltraLabel1.Text")
        '
        'chkManager_VyberAkce
        '
        Appearance6.BackColor = System.Drawing.Color.Transparent
        Me.chkManager_VyberAkce.Appearance = Appearance6
        Me.chkManager_VyberAkce.BackColor = System.Drawing.Color.Transparent
        Me.chkManager_VyberAkce.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkManager_VyberAkce.Location = New System.Drawing.Point(13, 10)
        Me.chkManager_VyberAkce.Name = "chkManager_VyberAkce"
        Me.chkManager_VyberAkce.Size = New System.Drawing.Size(471, 20)
        Me.chkManager_VyberAkce.TabIndex = 1
        Me.chkManager_VyberAkce.Tag = ""
        Me.chkManager_VyberAkce.Text = "Při přidání položky do košíku nabídnout dialog 'Akce'"
        '
        'chkCallCenter
        '
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Me.chkCallCenter.Appearance = Appearance1
        Me.chkCallCenter.BackColor = System.Drawing.Color.Transparent
        Me.chkCallCenter.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkCallCenter.Location = New System.Drawing.Point(13, 227)
        Me.chkCallCenter.Name = "chkCallCenter"
        Me.chkCallCenter.Size = New System.Drawing.Size(471, 20)
        Me.chkCallCenter.TabIndex = 3
        Me.chkCallCenter.Tag = ""
        Me.chkCallCenter.Text = "Spustit kontaktní centrum v režimu 'Call Center'"
        '
        'chkManager_VsechnaStrediska
        '
        Appearance7.BackColor = System.Drawing.Color.Transparent
        Me.chkManager_VsechnaStrediska.Appearance = Appearance7
        Me.chkManager_VsechnaStrediska.BackColor = System.Drawing.Color.Transparent
        Me.chkManager_VsechnaStrediska.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkManager_VsechnaStrediska.Location = New System.Drawing.Point(13, 36)
        Me.chkManager_VsechnaStrediska.Name = "chkManager_VsechnaStrediska"
        Me.chkManager_VsechnaStrediska.Size = New System.Drawing.Size(471, 20)
        Me.chkManager_VsechnaStrediska.TabIndex = 2
        Me.chkManager_VsechnaStrediska.Tag = ""
        Me.chkManager_VsechnaStrediska.Text = "Zobrazovat v košíku položky všech středisek"
        '
        'UltraTabPageControl7
        '
        Me.UltraTabPageControl7.Controls.Add(Me.UltraLabel2)
        Me.UltraTabPageControl7.Controls.Add(Me.CtlUzivatelEmailoveUcty1)
        Me.UltraTabPageControl7.Controls.Add(Me.btnSendTestEmail)
        Me.UltraTabPageControl7.Controls.Add(Me.UltraLabel13)
        Me.UltraTabPageControl7.Controls.Add(Me.UltraLabel9)
        Me.UltraTabPageControl7.Controls.Add(Me.txtMailFrom)
        Me.UltraTabPageControl7.Controls.Add(Me.UltraLabel11)
        Me.UltraTabPageControl7.Controls.Add(Me.txtSMTPLogin)
        Me.UltraTabPageControl7.Controls.Add(Me.UltraLabel12)
        Me.UltraTabPageControl7.Controls.Add(Me.chkUseSSL)
        Me.UltraTabPageControl7.Controls.Add(Me.txtSMTPPass)
        Me.UltraTabPageControl7.Controls.Add(Me.UltraLabel10)
        Me.UltraTabPageControl7.Controls.Add(Me.nmSMTPPort)
        Me.UltraTabPageControl7.Controls.Add(Me.txtSMTPServer)
        Me.UltraTabPageControl7.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl7.Name = "UltraTabPageControl7"
        Me.UltraTabPageControl7.Size = New System.Drawing.Size(694, 359)
        '
        'UltraLabel2
        '
        Appearance41.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance41.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance41.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraLabel2.Appearance = Appearance41
        Me.UltraLabel2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.UltraLabel2.Location = New System.Drawing.Point(0, 152)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(694, 1)
        Me.UltraLabel2.TabIndex = 441
        Me.UltraLabel2.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CtlUzivatelEmailoveUcty1
        '
        Me.CtlUzivatelEmailoveUcty1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.CtlUzivatelEmailoveUcty1.Location = New System.Drawing.Point(0, 153)
        Me.CtlUzivatelEmailoveUcty1.Name = "CtlUzivatelEmailoveUcty1"
        Me.CtlUzivatelEmailoveUcty1.Size = New System.Drawing.Size(694, 206)
        Me.CtlUzivatelEmailoveUcty1.TabIndex = 0
        '
        'btnSendTestEmail
        '
        Me.btnSendTestEmail.Location = New System.Drawing.Point(349, 105)
        Me.btnSendTestEmail.Name = "btnSendTestEmail"
        Me.btnSendTestEmail.Size = New System.Drawing.Size(168, 28)
        Me.btnSendTestEmail.TabIndex = 440
        Me.btnSendTestEmail.Text = "Odeslat zkušební email"
        '
        'UltraLabel13
        '
        Appearance20.BackColor = System.Drawing.Color.Transparent
        Appearance20.TextHAlignAsString = "Right"
        Me.UltraLabel13.Appearance = Appearance20
        Me.UltraLabel13.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel13.Location = New System.Drawing.Point(19, 17)
        Me.UltraLabel13.Name = "UltraLabel13"
        Me.UltraLabel13.Size = New System.Drawing.Size(181, 20)
        Me.UltraLabel13.TabIndex = 439
        Me.UltraLabel13.Tag = ""
        Me.UltraLabel13.Text = "Emailová adresa odesílatele:"
        '
        'UltraLabel9
        '
        Appearance10.BackColor = System.Drawing.Color.Transparent
        Appearance10.TextHAlignAsString = "Right"
        Me.UltraLabel9.Appearance = Appearance10
        Me.UltraLabel9.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel9.Location = New System.Drawing.Point(19, 38)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(181, 20)
        Me.UltraLabel9.TabIndex = 430
        Me.UltraLabel9.Tag = "<LS:1509#>"
        Me.UltraLabel9.Text = "SMTP Server :"
        '
        'txtMailFrom
        '
        Appearance3.BorderColor = System.Drawing.Color.Silver
        Me.txtMailFrom.Appearance = Appearance3
        Me.txtMailFrom.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtMailFrom.Location = New System.Drawing.Point(203, 17)
        Me.txtMailFrom.Name = "txtMailFrom"
        Me.txtMailFrom.Size = New System.Drawing.Size(314, 19)
        Me.txtMailFrom.TabIndex = 438
        '
        'UltraLabel11
        '
        Appearance24.BackColor = System.Drawing.Color.Transparent
        Appearance24.TextHAlignAsString = "Right"
        Me.UltraLabel11.Appearance = Appearance24
        Me.UltraLabel11.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel11.Location = New System.Drawing.Point(19, 80)
        Me.UltraLabel11.Name = "UltraLabel11"
        Me.UltraLabel11.Size = New System.Drawing.Size(181, 20)
        Me.UltraLabel11.TabIndex = 434
        Me.UltraLabel11.Tag = "<LS:1511#>"
        Me.UltraLabel11.Text = "Přihlašovací heslo :"
        '
        'txtSMTPLogin
        '
        Appearance4.BorderColor = System.Drawing.Color.Silver
        Me.txtSMTPLogin.Appearance = Appearance4
        Me.txtSMTPLogin.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSMTPLogin.Location = New System.Drawing.Point(203, 59)
        Me.txtSMTPLogin.Name = "txtSMTPLogin"
        Me.txtSMTPLogin.Size = New System.Drawing.Size(314, 19)
        Me.txtSMTPLogin.TabIndex = 431
        '
        'UltraLabel12
        '
        Appearance2.BackColor = System.Drawing.Color.Transparent
        Appearance2.TextHAlignAsString = "Right"
        Appearance2.TextVAlignAsString = "Middle"
        Me.UltraLabel12.Appearance = Appearance2
        Me.UltraLabel12.AutoSize = True
        Me.UltraLabel12.Location = New System.Drawing.Point(430, 41)
        Me.UltraLabel12.Name = "UltraLabel12"
        Me.UltraLabel12.Size = New System.Drawing.Size(31, 14)
        Me.UltraLabel12.TabIndex = 435
        Me.UltraLabel12.Text = "Port :"
        '
        'chkUseSSL
        '
        Appearance17.BackColor = System.Drawing.Color.Transparent
        Me.chkUseSSL.Appearance = Appearance17
        Me.chkUseSSL.BackColor = System.Drawing.Color.Transparent
        Me.chkUseSSL.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkUseSSL.Location = New System.Drawing.Point(203, 104)
        Me.chkUseSSL.Name = "chkUseSSL"
        Me.chkUseSSL.Size = New System.Drawing.Size(314, 20)
        Me.chkUseSSL.TabIndex = 437
        Me.chkUseSSL.Text = "SSL"
        '
        'txtSMTPPass
        '
        Appearance21.BorderColor = System.Drawing.Color.Silver
        Me.txtSMTPPass.Appearance = Appearance21
        Me.txtSMTPPass.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSMTPPass.Location = New System.Drawing.Point(203, 80)
        Me.txtSMTPPass.Name = "txtSMTPPass"
        Me.txtSMTPPass.Size = New System.Drawing.Size(314, 19)
        Me.txtSMTPPass.TabIndex = 433
        '
        'UltraLabel10
        '
        Appearance32.BackColor = System.Drawing.Color.Transparent
        Appearance32.TextHAlignAsString = "Right"
        Me.UltraLabel10.Appearance = Appearance32
        Me.UltraLabel10.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel10.Location = New System.Drawing.Point(19, 59)
        Me.UltraLabel10.Name = "UltraLabel10"
        Me.UltraLabel10.Size = New System.Drawing.Size(181, 20)
        Me.UltraLabel10.TabIndex = 432
        Me.UltraLabel10.Tag = "<LS:1510#>"
        Me.UltraLabel10.Text = "Uživatelské jméno :"
        '
        'nmSMTPPort
        '
        Me.nmSMTPPort.Location = New System.Drawing.Point(467, 38)
        Me.nmSMTPPort.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nmSMTPPort.Name = "nmSMTPPort"
        Me.nmSMTPPort.Size = New System.Drawing.Size(50, 20)
        Me.nmSMTPPort.TabIndex = 436
        Me.nmSMTPPort.Value = New Decimal(New Integer() {25, 0, 0, 0})
        '
        'txtSMTPServer
        '
        Appearance19.BorderColor = System.Drawing.Color.Silver
        Me.txtSMTPServer.Appearance = Appearance19
        Me.txtSMTPServer.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSMTPServer.Location = New System.Drawing.Point(203, 38)
        Me.txtSMTPServer.Name = "txtSMTPServer"
        Me.txtSMTPServer.Size = New System.Drawing.Size(213, 19)
        Me.txtSMTPServer.TabIndex = 429
        '
        'UltraTabPageControl24
        '
        Me.UltraTabPageControl24.Controls.Add(Me.chkInfSystemovaZpravaAutoClose)
        Me.UltraTabPageControl24.Controls.Add(Me.chkInfSystemovaZprava)
        Me.UltraTabPageControl24.Controls.Add(Me.chkInfPrihlaseniPartnera)
        Me.UltraTabPageControl24.Controls.Add(Me.chkInfVerejnaZprava)
        Me.UltraTabPageControl24.Controls.Add(Me.chkInfPrihlaseniUzivatele)
        Me.UltraTabPageControl24.Controls.Add(Me.chkInfSoukromaZprava)
        Me.UltraTabPageControl24.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl24.Name = "UltraTabPageControl24"
        Me.UltraTabPageControl24.Size = New System.Drawing.Size(694, 359)
        '
        'chkInfSystemovaZpravaAutoClose
        '
        Appearance28.BackColor = System.Drawing.Color.Transparent
        Me.chkInfSystemovaZpravaAutoClose.Appearance = Appearance28
        Me.chkInfSystemovaZpravaAutoClose.BackColor = System.Drawing.Color.Transparent
        Me.chkInfSystemovaZpravaAutoClose.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkInfSystemovaZpravaAutoClose.Location = New System.Drawing.Point(30, 185)
        Me.chkInfSystemovaZpravaAutoClose.Name = "chkInfSystemovaZpravaAutoClose"
        Me.chkInfSystemovaZpravaAutoClose.Size = New System.Drawing.Size(454, 20)
        Me.chkInfSystemovaZpravaAutoClose.TabIndex = 6
        Me.chkInfSystemovaZpravaAutoClose.Tag = ""
        Me.chkInfSystemovaZpravaAutoClose.Text = "Automaticky zavírat informační okno systémové zprávy"
        '
        'chkInfSystemovaZprava
        '
        Appearance13.BackColor = System.Drawing.Color.Transparent
        Me.chkInfSystemovaZprava.Appearance = Appearance13
        Me.chkInfSystemovaZprava.BackColor = System.Drawing.Color.Transparent
        Me.chkInfSystemovaZprava.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkInfSystemovaZprava.Location = New System.Drawing.Point(13, 159)
        Me.chkInfSystemovaZprava.Name = "chkInfSystemovaZprava"
        Me.chkInfSystemovaZprava.Size = New System.Drawing.Size(471, 20)
        Me.chkInfSystemovaZprava.TabIndex = 5
        Me.chkInfSystemovaZprava.Tag = ""
        Me.chkInfSystemovaZprava.Text = "Zobrazovat informační při systémové zprávě (objednávky přes eshop, ...)"
        '
        'chkInfPrihlaseniPartnera
        '
        Appearance23.BackColor = System.Drawing.Color.Transparent
        Me.chkInfPrihlaseniPartnera.Appearance = Appearance23
        Me.chkInfPrihlaseniPartnera.BackColor = System.Drawing.Color.Transparent
        Me.chkInfPrihlaseniPartnera.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkInfPrihlaseniPartnera.Location = New System.Drawing.Point(13, 133)
        Me.chkInfPrihlaseniPartnera.Name = "chkInfPrihlaseniPartnera"
        Me.chkInfPrihlaseniPartnera.Size = New System.Drawing.Size(471, 20)
        Me.chkInfPrihlaseniPartnera.TabIndex = 4
        Me.chkInfPrihlaseniPartnera.Tag = ""
        Me.chkInfPrihlaseniPartnera.Text = "Zobrazovat informační okno při přihlášení partnera "
        '
        'chkInfVerejnaZprava
        '
        Appearance30.BackColor = System.Drawing.Color.Transparent
        Me.chkInfVerejnaZprava.Appearance = Appearance30
        Me.chkInfVerejnaZprava.BackColor = System.Drawing.Color.Transparent
        Me.chkInfVerejnaZprava.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkInfVerejnaZprava.Location = New System.Drawing.Point(13, 10)
        Me.chkInfVerejnaZprava.Name = "chkInfVerejnaZprava"
        Me.chkInfVerejnaZprava.Size = New System.Drawing.Size(471, 20)
        Me.chkInfVerejnaZprava.TabIndex = 0
        Me.chkInfVerejnaZprava.Tag = "<LS:853#>"
        Me.chkInfVerejnaZprava.Text = "Zobrazovat informační okno při veřejné zprávě"
        '
        'chkInfPrihlaseniUzivatele
        '
        Appearance46.BackColor = System.Drawing.Color.Transparent
        Me.chkInfPrihlaseniUzivatele.Appearance = Appearance46
        Me.chkInfPrihlaseniUzivatele.BackColor = System.Drawing.Color.Transparent
        Me.chkInfPrihlaseniUzivatele.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkInfPrihlaseniUzivatele.Location = New System.Drawing.Point(13, 62)
        Me.chkInfPrihlaseniUzivatele.Name = "chkInfPrihlaseniUzivatele"
        Me.chkInfPrihlaseniUzivatele.Size = New System.Drawing.Size(471, 20)
        Me.chkInfPrihlaseniUzivatele.TabIndex = 2
        Me.chkInfPrihlaseniUzivatele.Tag = "<LS:855#>"
        Me.chkInfPrihlaseniUzivatele.Text = "Zobrazovat informační okno při přihlášení uživatele"
        '
        'chkInfSoukromaZprava
        '
        Appearance14.BackColor = System.Drawing.Color.Transparent
        Me.chkInfSoukromaZprava.Appearance = Appearance14
        Me.chkInfSoukromaZprava.BackColor = System.Drawing.Color.Transparent
        Me.chkInfSoukromaZprava.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkInfSoukromaZprava.Location = New System.Drawing.Point(13, 36)
        Me.chkInfSoukromaZprava.Name = "chkInfSoukromaZprava"
        Me.chkInfSoukromaZprava.Size = New System.Drawing.Size(471, 20)
        Me.chkInfSoukromaZprava.TabIndex = 1
        Me.chkInfSoukromaZprava.Tag = "<LS:854#>"
        Me.chkInfSoukromaZprava.Text = "Zobrazovat informační okno při privátní zprávě"
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.chkRealizace_Seskupit)
        Me.UltraTabPageControl1.Controls.Add(Me.chkRealizace_ZobrazitNedostupne)
        Me.UltraTabPageControl1.Controls.Add(Me.chkNabizetOtevrenivRealizaci)
        Me.UltraTabPageControl1.Controls.Add(Me.chkNabizetTiskVRelizaciObjednavek)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(694, 359)
        '
        'chkRealizace_Seskupit
        '
        Appearance8.BackColor = System.Drawing.Color.Transparent
        Me.chkRealizace_Seskupit.Appearance = Appearance8
        Me.chkRealizace_Seskupit.BackColor = System.Drawing.Color.Transparent
        Me.chkRealizace_Seskupit.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkRealizace_Seskupit.Location = New System.Drawing.Point(15, 103)
        Me.chkRealizace_Seskupit.Name = "chkRealizace_Seskupit"
        Me.chkRealizace_Seskupit.Size = New System.Drawing.Size(471, 20)
        Me.chkRealizace_Seskupit.TabIndex = 10
        Me.chkRealizace_Seskupit.Tag = ""
        Me.chkRealizace_Seskupit.Text = "V realizaci objednávek seskupit položky podle zákazníka"
        '
        'chkRealizace_ZobrazitNedostupne
        '
        Appearance22.BackColor = System.Drawing.Color.Transparent
        Me.chkRealizace_ZobrazitNedostupne.Appearance = Appearance22
        Me.chkRealizace_ZobrazitNedostupne.BackColor = System.Drawing.Color.Transparent
        Me.chkRealizace_ZobrazitNedostupne.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkRealizace_ZobrazitNedostupne.Location = New System.Drawing.Point(15, 74)
        Me.chkRealizace_ZobrazitNedostupne.Name = "chkRealizace_ZobrazitNedostupne"
        Me.chkRealizace_ZobrazitNedostupne.Size = New System.Drawing.Size(471, 20)
        Me.chkRealizace_ZobrazitNedostupne.TabIndex = 9
        Me.chkRealizace_ZobrazitNedostupne.Tag = ""
        Me.chkRealizace_ZobrazitNedostupne.Text = "V realizaci objednávek zobrazi i položky které nelze vyřešit"
        '
        'chkNabizetOtevrenivRealizaci
        '
        Appearance18.BackColor = System.Drawing.Color.Transparent
        Me.chkNabizetOtevrenivRealizaci.Appearance = Appearance18
        Me.chkNabizetOtevrenivRealizaci.BackColor = System.Drawing.Color.Transparent
        Me.chkNabizetOtevrenivRealizaci.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkNabizetOtevrenivRealizaci.Location = New System.Drawing.Point(15, 45)
        Me.chkNabizetOtevrenivRealizaci.Name = "chkNabizetOtevrenivRealizaci"
        Me.chkNabizetOtevrenivRealizaci.Size = New System.Drawing.Size(471, 20)
        Me.chkNabizetOtevrenivRealizaci.TabIndex = 8
        Me.chkNabizetOtevrenivRealizaci.Tag = ""
        Me.chkNabizetOtevrenivRealizaci.Text = "V realizaci objednávek nabízet otevření dokladu "
        '
        'chkNabizetTiskVRelizaciObjednavek
        '
        Appearance11.BackColor = System.Drawing.Color.Transparent
        Me.chkNabizetTiskVRelizaciObjednavek.Appearance = Appearance11
        Me.chkNabizetTiskVRelizaciObjednavek.BackColor = System.Drawing.Color.Transparent
        Me.chkNabizetTiskVRelizaciObjednavek.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkNabizetTiskVRelizaciObjednavek.Location = New System.Drawing.Point(15, 16)
        Me.chkNabizetTiskVRelizaciObjednavek.Name = "chkNabizetTiskVRelizaciObjednavek"
        Me.chkNabizetTiskVRelizaciObjednavek.Size = New System.Drawing.Size(471, 20)
        Me.chkNabizetTiskVRelizaciObjednavek.TabIndex = 7
        Me.chkNabizetTiskVRelizaciObjednavek.Tag = ""
        Me.chkNabizetTiskVRelizaciObjednavek.Text = "V realizaci objednávek nabízet tisk dokladu "
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.tbPhones)
        Me.UltraTabPageControl2.Controls.Add(Me.Panel1)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(694, 359)
        '
        'tbPhones
        '
        Me.tbPhones.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.tbPhones.Controls.Add(Me.UltraTabPageControl3)
        Me.tbPhones.Controls.Add(Me.UltraTabPageControl4)
        Me.tbPhones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbPhones.Location = New System.Drawing.Point(0, 54)
        Me.tbPhones.Name = "tbPhones"
        Me.tbPhones.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.tbPhones.Size = New System.Drawing.Size(694, 305)
        Me.tbPhones.TabIndex = 2
        UltraTab15.TabPage = Me.UltraTabPageControl3
        UltraTab15.Text = "Zobrazení poboček"
        UltraTab16.TabPage = Me.UltraTabPageControl4
        UltraTab16.Text = "Zobrazení vyzváněcích skupin"
        Me.tbPhones.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab15, UltraTab16})
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(690, 279)
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.chkHidePhoneLineDetail)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(694, 54)
        Me.Panel1.TabIndex = 1
        '
        'chkHidePhoneLineDetail
        '
        Me.chkHidePhoneLineDetail.Location = New System.Drawing.Point(6, 14)
        Me.chkHidePhoneLineDetail.Name = "chkHidePhoneLineDetail"
        Me.chkHidePhoneLineDetail.Size = New System.Drawing.Size(408, 25)
        Me.chkHidePhoneLineDetail.TabIndex = 267
        Me.chkHidePhoneLineDetail.Text = "Při přihlášení operátora k telefonní poboččce nezobrazovat detail linky"
        '
        'UltraTabPageControl9
        '
        Me.UltraTabPageControl9.Controls.Add(Me.chkNezbozoveKarty)
        Me.UltraTabPageControl9.Controls.Add(Me.chkVzdyRozhodnoutUhradu)
        Me.UltraTabPageControl9.Controls.Add(Me.chkOdecetHotovosti)
        Me.UltraTabPageControl9.Controls.Add(Me.chkSavePrintGroupCombination)
        Me.UltraTabPageControl9.Controls.Add(Me.chkDotazNaHotovost)
        Me.UltraTabPageControl9.Controls.Add(Me.chkViewFormsInWindow)
        Me.UltraTabPageControl9.Controls.Add(Me.chkOstatni_DotazPredUkoncenim)
        Me.UltraTabPageControl9.Location = New System.Drawing.Point(1, 34)
        Me.UltraTabPageControl9.Name = "UltraTabPageControl9"
        Me.UltraTabPageControl9.Size = New System.Drawing.Size(694, 359)
        '
        'chkVzdyRozhodnoutUhradu
        '
        Appearance12.BackColor = System.Drawing.Color.Transparent
        Me.chkVzdyRozhodnoutUhradu.Appearance = Appearance12
        Me.chkVzdyRozhodnoutUhradu.BackColor = System.Drawing.Color.Transparent
        Me.chkVzdyRozhodnoutUhradu.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkVzdyRozhodnoutUhradu.Location = New System.Drawing.Point(14, 163)
        Me.chkVzdyRozhodnoutUhradu.Name = "chkVzdyRozhodnoutUhradu"
        Me.chkVzdyRozhodnoutUhradu.Size = New System.Drawing.Size(440, 20)
        Me.chkVzdyRozhodnoutUhradu.TabIndex = 8
        Me.chkVzdyRozhodnoutUhradu.Tag = ""
        Me.chkVzdyRozhodnoutUhradu.Text = "Při tisku vždy vyžadovat rozhodnutí jak doklad uhradit"
        '
        'chkOdecetHotovosti
        '
        Appearance29.BackColor = System.Drawing.Color.Transparent
        Me.chkOdecetHotovosti.Appearance = Appearance29
        Me.chkOdecetHotovosti.BackColor = System.Drawing.Color.Transparent
        Me.chkOdecetHotovosti.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkOdecetHotovosti.Location = New System.Drawing.Point(14, 133)
        Me.chkOdecetHotovosti.Name = "chkOdecetHotovosti"
        Me.chkOdecetHotovosti.Size = New System.Drawing.Size(440, 20)
        Me.chkOdecetHotovosti.TabIndex = 7
        Me.chkOdecetHotovosti.Tag = ""
        Me.chkOdecetHotovosti.Text = "Při úhradě v hotovosti nabízet dialog s odečtem hotovosti"
        '
        'chkSavePrintGroupCombination
        '
        Appearance38.BackColor = System.Drawing.Color.Transparent
        Me.chkSavePrintGroupCombination.Appearance = Appearance38
        Me.chkSavePrintGroupCombination.BackColor = System.Drawing.Color.Transparent
        Me.chkSavePrintGroupCombination.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkSavePrintGroupCombination.Location = New System.Drawing.Point(14, 101)
        Me.chkSavePrintGroupCombination.Name = "chkSavePrintGroupCombination"
        Me.chkSavePrintGroupCombination.Size = New System.Drawing.Size(440, 20)
        Me.chkSavePrintGroupCombination.TabIndex = 6
        Me.chkSavePrintGroupCombination.Tag = ""
        Me.chkSavePrintGroupCombination.Text = "Při tisku ukládat nastavení posledního vybraného tiskopisu k dané tiskové skupině"
        '
        'chkDotazNaHotovost
        '
        Appearance31.BackColor = System.Drawing.Color.Transparent
        Me.chkDotazNaHotovost.Appearance = Appearance31
        Me.chkDotazNaHotovost.BackColor = System.Drawing.Color.Transparent
        Me.chkDotazNaHotovost.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkDotazNaHotovost.Location = New System.Drawing.Point(14, 73)
        Me.chkDotazNaHotovost.Name = "chkDotazNaHotovost"
        Me.chkDotazNaHotovost.Size = New System.Drawing.Size(471, 20)
        Me.chkDotazNaHotovost.TabIndex = 5
        Me.chkDotazNaHotovost.Tag = ""
        Me.chkDotazNaHotovost.Text = "Dotázat se při úhradě faktury/dobropisu v hotovosti"
        '
        'chkViewFormsInWindow
        '
        Appearance34.BackColor = System.Drawing.Color.Transparent
        Me.chkViewFormsInWindow.Appearance = Appearance34
        Me.chkViewFormsInWindow.BackColor = System.Drawing.Color.Transparent
        Me.chkViewFormsInWindow.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkViewFormsInWindow.Location = New System.Drawing.Point(14, 45)
        Me.chkViewFormsInWindow.Name = "chkViewFormsInWindow"
        Me.chkViewFormsInWindow.Size = New System.Drawing.Size(471, 20)
        Me.chkViewFormsInWindow.TabIndex = 4
        Me.chkViewFormsInWindow.Tag = ""
        Me.chkViewFormsInWindow.Text = "Otevírat formuláře uvnitř hlavního okna"
        '
        'chkOstatni_DotazPredUkoncenim
        '
        Appearance25.BackColor = System.Drawing.Color.Transparent
        Me.chkOstatni_DotazPredUkoncenim.Appearance = Appearance25
        Me.chkOstatni_DotazPredUkoncenim.BackColor = System.Drawing.Color.Transparent
        Me.chkOstatni_DotazPredUkoncenim.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkOstatni_DotazPredUkoncenim.Location = New System.Drawing.Point(14, 16)
        Me.chkOstatni_DotazPredUkoncenim.Name = "chkOstatni_DotazPredUkoncenim"
        Me.chkOstatni_DotazPredUkoncenim.Size = New System.Drawing.Size(471, 20)
        Me.chkOstatni_DotazPredUkoncenim.TabIndex = 3
        Me.chkOstatni_DotazPredUkoncenim.Tag = ""
        Me.chkOstatni_DotazPredUkoncenim.Text = "Dotázat se před ukončením programu"
        '
        'frmNastaveni_Fill_Panel
        '
        Me.frmNastaveni_Fill_Panel.Controls.Add(Me.tbPhones_Customer)
        Me.frmNastaveni_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmNastaveni_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmNastaveni_Fill_Panel.Location = New System.Drawing.Point(0, 48)
        Me.frmNastaveni_Fill_Panel.Name = "frmNastaveni_Fill_Panel"
        Me.frmNastaveni_Fill_Panel.Padding = New System.Windows.Forms.Padding(5)
        Me.frmNastaveni_Fill_Panel.Size = New System.Drawing.Size(706, 404)
        Me.frmNastaveni_Fill_Panel.TabIndex = 0
        '
        'tbPhones_Customer
        '
        Me.tbPhones_Customer.AccessibleName = ""
        Appearance37.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance37.BackColor2 = System.Drawing.Color.White
        Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance37.BorderColor = System.Drawing.Color.DarkGray
        Appearance37.FontData.BoldAsString = "True"
        Appearance37.FontData.Name = "Tahoma"
        Me.tbPhones_Customer.ActiveTabAppearance = Appearance37
        Appearance33.BackColor = System.Drawing.SystemColors.Control
        Appearance33.BorderColor = System.Drawing.Color.Silver
        Me.tbPhones_Customer.Appearance = Appearance33
        Appearance39.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance39.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance39.BorderColor = System.Drawing.Color.DarkGray
        Me.tbPhones_Customer.ClientAreaAppearance = Appearance39
        Me.tbPhones_Customer.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.tbPhones_Customer.Controls.Add(Me.UltraTabSharedControlsPage4)
        Me.tbPhones_Customer.Controls.Add(Me.UltraTabPageControl6)
        Me.tbPhones_Customer.Controls.Add(Me.UltraTabPageControl7)
        Me.tbPhones_Customer.Controls.Add(Me.UltraTabPageControl8)
        Me.tbPhones_Customer.Controls.Add(Me.UltraTabPageControl24)
        Me.tbPhones_Customer.Controls.Add(Me.UltraTabPageControl9)
        Me.tbPhones_Customer.Controls.Add(Me.UltraTabPageControl1)
        Me.tbPhones_Customer.Controls.Add(Me.UltraTabPageControl2)
        Me.tbPhones_Customer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbPhones_Customer.Location = New System.Drawing.Point(5, 5)
        Me.tbPhones_Customer.Name = "tbPhones_Customer"
        Me.tbPhones_Customer.SharedControlsPage = Me.UltraTabSharedControlsPage2
        Me.tbPhones_Customer.Size = New System.Drawing.Size(696, 394)
        Me.tbPhones_Customer.SpaceAfterTabs = New Infragistics.Win.DefaultableInteger(0)
        Me.tbPhones_Customer.SpaceBeforeTabs = New Infragistics.Win.DefaultableInteger(0)
        Me.tbPhones_Customer.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.VisualStudio2005Toolbox
        Appearance40.BackColor = System.Drawing.SystemColors.Control
        Me.tbPhones_Customer.TabHeaderAreaAppearance = Appearance40
        Me.tbPhones_Customer.TabIndex = 342
        Me.tbPhones_Customer.TabPadding = New System.Drawing.Size(2, 8)
        UltraTab8.Key = "HomePage"
        UltraTab8.TabPage = Me.UltraTabPageControl6
        UltraTab8.Text = "Úvodní obrazovka"
        UltraTab9.Key = "Manager"
        UltraTab9.TabPage = Me.UltraTabPageControl8
        UltraTab9.Text = "Kontaktní centrum"
        UltraTab7.Key = "Email"
        UltraTab7.TabPage = Me.UltraTabPageControl7
        UltraTab7.Text = "Emailový účet"
        UltraTab17.Key = "Komunikator"
        UltraTab17.TabPage = Me.UltraTabPageControl24
        UltraTab17.Text = "Komunikátor"
        UltraTab10.Key = "Objednavky"
        UltraTab10.TabPage = Me.UltraTabPageControl1
        UltraTab10.Text = "Objednávky"
        UltraTab11.Key = "PBX"
        UltraTab11.TabPage = Me.UltraTabPageControl2
        UltraTab11.Text = "Sledování tel.ústředny"
        UltraTab14.Key = "Ostatni"
        UltraTab14.TabPage = Me.UltraTabPageControl9
        UltraTab14.Text = "Ostatní"
        Me.tbPhones_Customer.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab8, UltraTab9, UltraTab7, UltraTab17, UltraTab10, UltraTab11, UltraTab14})
        Me.tbPhones_Customer.UseAppStyling = False
        Me.tbPhones_Customer.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.tbPhones_Customer.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.VisualStudio2005
        '
        'UltraTabSharedControlsPage2
        '
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(694, 359)
        '
        'UltraTabSharedControlsPage4
        '
        Me.UltraTabSharedControlsPage4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage4.Name = "UltraTabSharedControlsPage4"
        Me.UltraTabSharedControlsPage4.Size = New System.Drawing.Size(701, 285)
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnOK.Location = New System.Drawing.Point(546, 9)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.ShowOutline = False
        Me.btnOK.Size = New System.Drawing.Size(72, 25)
        Me.btnOK.TabIndex = 12
        Me.btnOK.Tag = "<LS:858#>"
        Me.btnOK.Text = "Uložit"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(624, 9)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.ShowOutline = False
        Me.btnClose.Size = New System.Drawing.Size(72, 25)
        Me.btnClose.TabIndex = 11
        Me.btnClose.Tag = "<LS:859#>"
        Me.btnClose.Text = "Zavřít"
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel6.Controls.Add(Me.btnOK)
        Me.Panel6.Controls.Add(Me.UltraLabel7)
        Me.Panel6.Controls.Add(Me.btnClose)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel6.Location = New System.Drawing.Point(0, 452)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(706, 44)
        Me.Panel6.TabIndex = 431
        '
        'UltraLabel7
        '
        Appearance36.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance36.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance36.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraLabel7.Appearance = Appearance36
        Me.UltraLabel7.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel7.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(706, 1)
        Me.UltraLabel7.TabIndex = 8
        Me.UltraLabel7.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel7.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CboUzivatel
        '
        Me.CboUzivatel.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.CboUzivatel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.CboUzivatel.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.CboUzivatel.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.CboUzivatel.Location = New System.Drawing.Point(449, 12)
        Me.CboUzivatel.MaxDropDownItems = 20
        Me.CboUzivatel.Name = "CboUzivatel"
        Me.CboUzivatel.Size = New System.Drawing.Size(251, 19)
        Me.CboUzivatel.TabIndex = 432
        '
        'IxlezaCaption1
        '
        Me.IxlezaCaption1.AutoSearch = False
        Me.IxlezaCaption1.Caption = "Osobní nastavení "
        Me.IxlezaCaption1.DateFrom = New Date(2012, 7, 5, 13, 8, 29, 722)
        Me.IxlezaCaption1.DateFromChecked = False
        Me.IxlezaCaption1.DateTo = New Date(2012, 7, 5, 13, 8, 29, 722)
        Me.IxlezaCaption1.DateToChecked = False
        Me.IxlezaCaption1.DefaultSearchMode = Core.Enums.MetodaHledani.Kdekoli
        Me.IxlezaCaption1.Description = "Osobní nastavení přihlášeného uživatele"
        Me.IxlezaCaption1.Dock = System.Windows.Forms.DockStyle.Top
        Me.IxlezaCaption1.GridLayout.Grid = Nothing
        Me.IxlezaCaption1.GridLayout.GUID = "123456789-456456445-ASDASDFSWEVDSDF-sDFRW"
        Me.IxlezaCaption1.GridLayout.HiddenColumns = ""
        Me.IxlezaCaption1.Image = My.Resources.Resources.Admin_tools_32
        Me.IxlezaCaption1.Location = New System.Drawing.Point(0, 0)
        Me.IxlezaCaption1.Name = "IxlezaCaption1"
        Me.IxlezaCaption1.NavigatedGrid = Nothing
        Me.IxlezaCaption1.SearchText = ""
        Me.IxlezaCaption1.Size = New System.Drawing.Size(706, 48)
        Me.IxlezaCaption1.StartDateRange = IxlezaCaption.StartDateRanges.LastDay
        Me.IxlezaCaption1.TabIndex = 1
        Me.IxlezaCaption1.TOPValue = IxlezaCaption.TopSelectEnum.v5000
        Me.IxlezaCaption1.ViewBackButtonControl = False
        Me.IxlezaCaption1.ViewCaption = True
        Me.IxlezaCaption1.ViewDate = False
        Me.IxlezaCaption1.ViewDateCheck = False
        Me.IxlezaCaption1.ViewFormControlButtons = False
        Me.IxlezaCaption1.ViewGridLayout = False
        Me.IxlezaCaption1.ViewImage = True
        Me.IxlezaCaption1.ViewRefreshButton = False
        Me.IxlezaCaption1.ViewSearch = False
        Me.IxlezaCaption1.ViewSearchOptions = False
        Me.IxlezaCaption1.ViewTopSelect = False
        '
        'chkNezbozoveKarty
        '
        Appearance43.BackColor = System.Drawing.Color.Transparent
        Me.chkNezbozoveKarty.Appearance = Appearance43
        Me.chkNezbozoveKarty.BackColor = System.Drawing.Color.Transparent
        Me.chkNezbozoveKarty.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkNezbozoveKarty.Location = New System.Drawing.Point(14, 189)
        Me.chkNezbozoveKarty.Name = "chkNezbozoveKarty"
        Me.chkNezbozoveKarty.Size = New System.Drawing.Size(440, 20)
        Me.chkNezbozoveKarty.TabIndex = 9
        Me.chkNezbozoveKarty.Tag = ""
        Me.chkNezbozoveKarty.Text = "Při vystavení dokladu nabízet dialog s přidáním služeb (nezbožových karet)"
        '
        'frmNastaveni
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(706, 496)
        Me.Controls.Add(Me.CboUzivatel)
        Me.Controls.Add(Me.frmNastaveni_Fill_Panel)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.IxlezaCaption1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNastaveni"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Osobní nastavení uživatele"
        Me.UltraTabPageControl3.ResumeLayout(False)
        Me.UltraTabPageControl4.ResumeLayout(False)
        Me.UltraTabPageControl6.ResumeLayout(False)
        CType(Me.chkUvod_Svatky, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUvod_PotrebaObjednat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUvod_Akce, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUvod_PotrebaObjednatRefresh, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl8.ResumeLayout(False)
        CType(Me.nmNahrady, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkVystrahyJakoZalozka, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPrintPredexpedice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkVypnoutAutomatickyVydej, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkViewSellPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkManager_VyberAkce, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCallCenter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkManager_VsechnaStrediska, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl7.ResumeLayout(False)
        Me.UltraTabPageControl7.PerformLayout()
        CType(Me.txtMailFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSMTPLogin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUseSSL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSMTPPass, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmSMTPPort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSMTPServer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl24.ResumeLayout(False)
        CType(Me.chkInfSystemovaZpravaAutoClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkInfSystemovaZprava, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkInfPrihlaseniPartnera, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkInfVerejnaZprava, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkInfPrihlaseniUzivatele, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkInfSoukromaZprava, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.chkRealizace_Seskupit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkRealizace_ZobrazitNedostupne, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkNabizetOtevrenivRealizaci, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkNabizetTiskVRelizaciObjednavek, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.tbPhones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbPhones.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.chkHidePhoneLineDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl9.ResumeLayout(False)
        CType(Me.chkVzdyRozhodnoutUhradu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOdecetHotovosti, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSavePrintGroupCombination, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDotazNaHotovost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkViewFormsInWindow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOstatni_DotazPredUkoncenim, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmNastaveni_Fill_Panel.ResumeLayout(False)
        CType(Me.tbPhones_Customer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbPhones_Customer.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        CType(Me.CboUzivatel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkNezbozoveKarty, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents frmNastaveni_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents chkInfVerejnaZprava As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkInfPrihlaseniUzivatele As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkInfSoukromaZprava As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkInfPrihlaseniPartnera As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents IxlezaCaption1 As IxlezaCaption
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnSendTestEmail As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel11 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel12 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtSMTPPass As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents nmSMTPPort As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtSMTPServer As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel10 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel13 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkUseSSL As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents txtSMTPLogin As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtMailFrom As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents chkManager_VyberAkce As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkManager_VsechnaStrediska As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkOstatni_DotazPredUkoncenim As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkUvod_PotrebaObjednatRefresh As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkUvod_PotrebaObjednat As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkUvod_Svatky As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkUvod_Akce As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkViewFormsInWindow As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkCallCenter As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents tbPhones_Customer As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage4 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl6 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl7 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl8 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl24 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl9 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents chkViewSellPrice As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkDotazNaHotovost As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkVypnoutAutomatickyVydej As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkPrintPredexpedice As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents chkNabizetTiskVRelizaciObjednavek As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkNabizetOtevrenivRealizaci As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkVystrahyJakoZalozka As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkRealizace_Seskupit As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkRealizace_ZobrazitNedostupne As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkSavePrintGroupCombination As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents CboUzivatel As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents chkInfSystemovaZpravaAutoClose As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkInfSystemovaZprava As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkOdecetHotovosti As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents CtlUzivatelEmailoveUcty1 As Core.Uzivatele.ActiveXControls.ctlUzivatelEmailoveUcty
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmNahrady As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkVzdyRozhodnoutUhradu As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents AX_UserVisiblePhoneLines1 As AX_UserVisiblePhoneLines
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents chkHidePhoneLineDetail As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents tbPhones As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents AX_UserVisibleRingGroupLines1 As AX_UserVisibleRingGroupLines
    Friend WithEvents chkNezbozoveKarty As Infragistics.Win.UltraWinEditors.UltraCheckEditor
End Class
End Namespace
