Namespace Setting.ActiveXControls.EditForms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Add_Stredisko
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance97 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance98 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance99 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance100 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance101 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance102 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraLabel20 = New Infragistics.Win.Misc.UltraLabel
        Me.cboSkladVratky = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraLabel19 = New Infragistics.Win.Misc.UltraLabel
        Me.cboSkladReklamace = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.txtVSName = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.chkPrintOverVP = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraLabel18 = New Infragistics.Win.Misc.UltraLabel
        Me.cboSklad = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraLabel17 = New Infragistics.Win.Misc.UltraLabel
        Me.cboObjednavkyCentrala = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.chkCentralniObjednavky = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraLabel16 = New Infragistics.Win.Misc.UltraLabel
        Me.cboTiskarna = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraLabel15 = New Infragistics.Win.Misc.UltraLabel
        Me.cboTiskopis = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label7 = New Infragistics.Win.Misc.UltraLabel
        Me.ChkJinaFirma = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.optPredexpedice = New System.Windows.Forms.RadioButton
        Me.optExpedice = New System.Windows.Forms.RadioButton
        Me.CboProvozovna = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.txtCislo = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.txtNazev = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.CtlUzivatel1 = New Core.Uzivatele.ActiveXControls.ctlUzivatel
        Me.BtnSetProvozovny = New Infragistics.Win.Misc.UltraButton
        Me.chkPrintOrder = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.LstSklady = New Infragistics.Win.UltraWinListView.UltraListView
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel
        Me.Label3 = New Infragistics.Win.Misc.UltraLabel
        Me.Label2 = New Infragistics.Win.Misc.UltraLabel
        Me.txtBanka = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label8 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel13 = New Infragistics.Win.Misc.UltraLabel
        Me.Label12 = New Infragistics.Win.Misc.UltraLabel
        Me.txtBankUcet = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label10 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel12 = New Infragistics.Win.Misc.UltraLabel
        Me.TxtPsc = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.txtDIC = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.TxtUlice = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel11 = New Infragistics.Win.Misc.UltraLabel
        Me.TxtMesto = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.txtIC = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.TxtOkres = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel10 = New Infragistics.Win.Misc.UltraLabel
        Me.TxtKraj = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.txtNazevFirmy = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel
        Me.txtTelefon = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.CboStat = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel
        Me.txtFax = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.txtWww = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.txtMobil = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel
        Me.txtEmail = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton()
        Me.FrmClenKomise_Fill_Panel = New System.Windows.Forms.Panel()
        Me.tbPhones_Customer = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage4 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.InboxControlStyler1 = New Infragistics.Win.AppStyling.Runtime.InboxControlStyler(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.UltraLabel14 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraButton2 = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel21 = New Infragistics.Win.Misc.UltraLabel
        Me.cboSkladOdkup = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.cboSkladVratky, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboSkladReklamace, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVSName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPrintOverVP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboSklad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboObjednavkyCentrala, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCentralniObjednavky, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboTiskarna, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboTiskopis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChkJinaFirma, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboProvozovna, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCislo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNazev, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPrintOrder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl6.SuspendLayout()
        CType(Me.LstSklady, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.txtBanka, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBankUcet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtPsc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDIC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtUlice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtMesto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtOkres, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtKraj, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNazevFirmy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTelefon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboStat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWww, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMobil, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmClenKomise_Fill_Panel.SuspendLayout()
        CType(Me.tbPhones_Customer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbPhones_Customer.SuspendLayout()
        CType(Me.InboxControlStyler1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.cboSkladOdkup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.UltraLabel21)
        Me.UltraTabPageControl2.Controls.Add(Me.cboSkladOdkup)
        Me.UltraTabPageControl2.Controls.Add(Me.UltraLabel20)
        Me.UltraTabPageControl2.Controls.Add(Me.cboSkladVratky)
        Me.UltraTabPageControl2.Controls.Add(Me.UltraLabel19)
        Me.UltraTabPageControl2.Controls.Add(Me.cboSkladReklamace)
        Me.UltraTabPageControl2.Controls.Add(Me.txtVSName)
        Me.UltraTabPageControl2.Controls.Add(Me.chkPrintOverVP)
        Me.UltraTabPageControl2.Controls.Add(Me.UltraLabel18)
        Me.UltraTabPageControl2.Controls.Add(Me.cboSklad)
        Me.UltraTabPageControl2.Controls.Add(Me.UltraLabel17)
        Me.UltraTabPageControl2.Controls.Add(Me.cboObjednavkyCentrala)
        Me.UltraTabPageControl2.Controls.Add(Me.chkCentralniObjednavky)
        Me.UltraTabPageControl2.Controls.Add(Me.UltraLabel16)
        Me.UltraTabPageControl2.Controls.Add(Me.cboTiskarna)
        Me.UltraTabPageControl2.Controls.Add(Me.UltraLabel15)
        Me.UltraTabPageControl2.Controls.Add(Me.cboTiskopis)
        Me.UltraTabPageControl2.Controls.Add(Me.Label7)
        Me.UltraTabPageControl2.Controls.Add(Me.ChkJinaFirma)
        Me.UltraTabPageControl2.Controls.Add(Me.optPredexpedice)
        Me.UltraTabPageControl2.Controls.Add(Me.optExpedice)
        Me.UltraTabPageControl2.Controls.Add(Me.CboProvozovna)
        Me.UltraTabPageControl2.Controls.Add(Me.UltraLabel1)
        Me.UltraTabPageControl2.Controls.Add(Me.txtCislo)
        Me.UltraTabPageControl2.Controls.Add(Me.UltraLabel2)
        Me.UltraTabPageControl2.Controls.Add(Me.txtNazev)
        Me.UltraTabPageControl2.Controls.Add(Me.CtlUzivatel1)
        Me.UltraTabPageControl2.Controls.Add(Me.BtnSetProvozovny)
        Me.UltraTabPageControl2.Controls.Add(Me.chkPrintOrder)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(1, 34)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(600, 467)
        '
        'UltraLabel20
        '
        Appearance97.TextHAlignAsString = "Right"
        Appearance97.TextVAlignAsString = "Middle"
        Me.UltraLabel20.Appearance = Appearance97
        Me.UltraLabel20.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel20.Location = New System.Drawing.Point(19, 396)
        Me.UltraLabel20.Name = "UltraLabel20"
        Me.UltraLabel20.Size = New System.Drawing.Size(167, 20)
        Me.UltraLabel20.TabIndex = 532
        Me.UltraLabel20.Tag = ""
        Me.UltraLabel20.Text = "Sklad vráceného zboží:"
        '
        'cboSkladVratky
        '
        Me.cboSkladVratky.AutoSize = False
        Me.cboSkladVratky.BorderStyle = CType(7, Infragistics.Win.UIElementBorderStyle)
        Me.cboSkladVratky.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.cboSkladVratky.DisplayStyle = CType(7, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.cboSkladVratky.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.cboSkladVratky.Location = New System.Drawing.Point(192, 396)
        Me.cboSkladVratky.Name = "cboSkladVratky"
        Me.cboSkladVratky.Size = New System.Drawing.Size(373, 20)
        Me.cboSkladVratky.TabIndex = 531
        '
        'UltraLabel19
        '
        Appearance98.TextHAlignAsString = "Right"
        Appearance98.TextVAlignAsString = "Middle"
        Me.UltraLabel19.Appearance = Appearance98
        Me.UltraLabel19.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel19.Location = New System.Drawing.Point(19, 373)
        Me.UltraLabel19.Name = "UltraLabel19"
        Me.UltraLabel19.Size = New System.Drawing.Size(167, 20)
        Me.UltraLabel19.TabIndex = 530
        Me.UltraLabel19.Tag = ""
        Me.UltraLabel19.Text = "Sklad reklamací:"
        '
        'cboSkladReklamace
        '
        Me.cboSkladReklamace.AutoSize = False
        Me.cboSkladReklamace.BorderStyle = CType(7, Infragistics.Win.UIElementBorderStyle)
        Me.cboSkladReklamace.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.cboSkladReklamace.DisplayStyle = CType(7, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.cboSkladReklamace.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.cboSkladReklamace.Location = New System.Drawing.Point(192, 373)
        Me.cboSkladReklamace.Name = "cboSkladReklamace"
        Me.cboSkladReklamace.Size = New System.Drawing.Size(373, 20)
        Me.cboSkladReklamace.TabIndex = 529
        '
        'txtVSName
        '
        Me.txtVSName.Location = New System.Drawing.Point(386, 247)
        Me.txtVSName.Name = "txtVSName"
        Me.txtVSName.Size = New System.Drawing.Size(178, 21)
        Me.txtVSName.TabIndex = 528
        '
        'chkPrintOverVP
        '
        Me.chkPrintOverVP.AutoSize = True
        Me.chkPrintOverVP.Location = New System.Drawing.Point(190, 249)
        Me.chkPrintOverVP.Name = "chkPrintOverVP"
        Me.chkPrintOverVP.Size = New System.Drawing.Size(195, 17)
        Me.chkPrintOverVP.TabIndex = 527
        Me.chkPrintOverVP.Text = "Tiskout přes Ixleza Virtual Printer :"
        '
        'UltraLabel18
        '
        Appearance99.TextHAlignAsString = "Right"
        Appearance99.TextVAlignAsString = "Middle"
        Me.UltraLabel18.Appearance = Appearance99
        Me.UltraLabel18.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel18.Location = New System.Drawing.Point(19, 330)
        Me.UltraLabel18.Name = "UltraLabel18"
        Me.UltraLabel18.Size = New System.Drawing.Size(167, 20)
        Me.UltraLabel18.TabIndex = 526
        Me.UltraLabel18.Tag = ""
        Me.UltraLabel18.Text = "Centrální sklad:"
        '
        'cboSklad
        '
        Me.cboSklad.AutoSize = False
        Me.cboSklad.BorderStyle = CType(7, Infragistics.Win.UIElementBorderStyle)
        Me.cboSklad.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.cboSklad.DisplayStyle = CType(7, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.cboSklad.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.cboSklad.Location = New System.Drawing.Point(192, 330)
        Me.cboSklad.Name = "cboSklad"
        Me.cboSklad.Size = New System.Drawing.Size(373, 20)
        Me.cboSklad.TabIndex = 525
        '
        'UltraLabel17
        '
        Appearance100.TextHAlignAsString = "Right"
        Appearance100.TextVAlignAsString = "Middle"
        Me.UltraLabel17.Appearance = Appearance100
        Me.UltraLabel17.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel17.Location = New System.Drawing.Point(19, 306)
        Me.UltraLabel17.Name = "UltraLabel17"
        Me.UltraLabel17.Size = New System.Drawing.Size(167, 20)
        Me.UltraLabel17.TabIndex = 524
        Me.UltraLabel17.Tag = ""
        Me.UltraLabel17.Text = "Centrála pro objednávky:"
        '
        'cboObjednavkyCentrala
        '
        Me.cboObjednavkyCentrala.AutoSize = False
        Me.cboObjednavkyCentrala.BorderStyle = CType(7, Infragistics.Win.UIElementBorderStyle)
        Me.cboObjednavkyCentrala.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.cboObjednavkyCentrala.DisplayStyle = CType(7, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.cboObjednavkyCentrala.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.cboObjednavkyCentrala.Location = New System.Drawing.Point(192, 306)
        Me.cboObjednavkyCentrala.Name = "cboObjednavkyCentrala"
        Me.cboObjednavkyCentrala.Size = New System.Drawing.Size(373, 20)
        Me.cboObjednavkyCentrala.TabIndex = 523
        '
        'chkCentralniObjednavky
        '
        Me.chkCentralniObjednavky.Location = New System.Drawing.Point(191, 279)
        Me.chkCentralniObjednavky.Name = "chkCentralniObjednavky"
        Me.chkCentralniObjednavky.Size = New System.Drawing.Size(374, 24)
        Me.chkCentralniObjednavky.TabIndex = 522
        Me.chkCentralniObjednavky.Text = "Centrální objednávání"
        '
        'UltraLabel16
        '
        Appearance101.TextHAlignAsString = "Right"
        Appearance101.TextVAlignAsString = "Middle"
        Me.UltraLabel16.Appearance = Appearance101
        Me.UltraLabel16.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel16.Location = New System.Drawing.Point(19, 220)
        Me.UltraLabel16.Name = "UltraLabel16"
        Me.UltraLabel16.Size = New System.Drawing.Size(166, 20)
        Me.UltraLabel16.TabIndex = 521
        Me.UltraLabel16.Tag = ""
        Me.UltraLabel16.Text = "Tiskárna:"
        '
        'cboTiskarna
        '
        Me.cboTiskarna.AutoSize = False
        Me.cboTiskarna.BorderStyle = CType(7, Infragistics.Win.UIElementBorderStyle)
        Me.cboTiskarna.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.cboTiskarna.DisplayStyle = CType(7, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.cboTiskarna.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.cboTiskarna.Location = New System.Drawing.Point(191, 220)
        Me.cboTiskarna.Name = "cboTiskarna"
        Me.cboTiskarna.Size = New System.Drawing.Size(373, 20)
        Me.cboTiskarna.TabIndex = 520
        '
        'UltraLabel15
        '
        Appearance102.TextHAlignAsString = "Right"
        Appearance102.TextVAlignAsString = "Middle"
        Me.UltraLabel15.Appearance = Appearance102
        Me.UltraLabel15.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel15.Location = New System.Drawing.Point(19, 197)
        Me.UltraLabel15.Name = "UltraLabel15"
        Me.UltraLabel15.Size = New System.Drawing.Size(166, 20)
        Me.UltraLabel15.TabIndex = 519
        Me.UltraLabel15.Tag = ""
        Me.UltraLabel15.Text = "Tiskopis:"
        '
        'cboTiskopis
        '
        Me.cboTiskopis.AutoSize = False
        Me.cboTiskopis.BorderStyle = CType(7, Infragistics.Win.UIElementBorderStyle)
        Me.cboTiskopis.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.cboTiskopis.DisplayStyle = CType(7, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.cboTiskopis.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.cboTiskopis.Location = New System.Drawing.Point(191, 197)
        Me.cboTiskopis.Name = "cboTiskopis"
        Me.cboTiskopis.Size = New System.Drawing.Size(373, 20)
        Me.cboTiskopis.TabIndex = 518
        '
        'Label7
        '
        Appearance17.TextHAlignAsString = "Right"
        Me.Label7.Appearance = Appearance17
        Me.Label7.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(19, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(170, 20)
        Me.Label7.TabIndex = 276
        Me.Label7.Tag = "<LS:1669#>"
        Me.Label7.Text = "Prozovozovna :"
        '
        'ChkJinaFirma
        '
        Me.ChkJinaFirma.Location = New System.Drawing.Point(240, 30)
        Me.ChkJinaFirma.Name = "ChkJinaFirma"
        Me.ChkJinaFirma.Size = New System.Drawing.Size(325, 21)
        Me.ChkJinaFirma.TabIndex = 504
        Me.ChkJinaFirma.Tag = ""
        Me.ChkJinaFirma.Text = "Toto středisko je samostatná firma"
        '
        'optPredexpedice
        '
        Me.optPredexpedice.Location = New System.Drawing.Point(208, 160)
        Me.optPredexpedice.Name = "optPredexpedice"
        Me.optPredexpedice.Size = New System.Drawing.Size(321, 20)
        Me.InboxControlStyler1.SetStyleSettings(Me.optPredexpedice, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings(CType(Infragistics.Win.DefaultableBoolean.[Default], Infragistics.Win.DefaultableBoolean)))
        Me.optPredexpedice.TabIndex = 517
        Me.optPredexpedice.Text = "Tisknout pouze předexpediční příkazy"
        Me.optPredexpedice.UseVisualStyleBackColor = True
        '
        'optExpedice
        '
        Me.optExpedice.Checked = True
        Me.optExpedice.Location = New System.Drawing.Point(208, 135)
        Me.optExpedice.Name = "optExpedice"
        Me.optExpedice.Size = New System.Drawing.Size(321, 20)
        Me.InboxControlStyler1.SetStyleSettings(Me.optExpedice, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings(CType(Infragistics.Win.DefaultableBoolean.[Default], Infragistics.Win.DefaultableBoolean)))
        Me.optExpedice.TabIndex = 516
        Me.optExpedice.TabStop = True
        Me.optExpedice.Text = "Vytvářet a tisknout expediční příkazy"
        Me.optExpedice.UseVisualStyleBackColor = True
        '
        'CboProvozovna
        '
        Me.CboProvozovna.AutoSize = False
        Me.CboProvozovna.BorderStyle = CType(7, Infragistics.Win.UIElementBorderStyle)
        Me.CboProvozovna.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.CboProvozovna.DisplayStyle = CType(7, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.CboProvozovna.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.CboProvozovna.Location = New System.Drawing.Point(191, 8)
        Me.CboProvozovna.Name = "CboProvozovna"
        Me.CboProvozovna.Size = New System.Drawing.Size(304, 20)
        Me.CboProvozovna.TabIndex = 273
        '
        'UltraLabel1
        '
        Appearance18.TextHAlignAsString = "Right"
        Me.UltraLabel1.Appearance = Appearance18
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel1.Location = New System.Drawing.Point(19, 34)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(170, 20)
        Me.UltraLabel1.TabIndex = 277
        Me.UltraLabel1.Tag = "<LS:1671#>"
        Me.UltraLabel1.Text = "Číslo střediska :"
        '
        'txtCislo
        '
        Me.txtCislo.Location = New System.Drawing.Point(191, 30)
        Me.txtCislo.Name = "txtCislo"
        Me.txtCislo.Size = New System.Drawing.Size(43, 21)
        Me.txtCislo.TabIndex = 278
        '
        'UltraLabel2
        '
        Appearance1.TextHAlignAsString = "Right"
        Me.UltraLabel2.Appearance = Appearance1
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Location = New System.Drawing.Point(19, 57)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(170, 20)
        Me.UltraLabel2.TabIndex = 279
        Me.UltraLabel2.Tag = "<LS:1672#>"
        Me.UltraLabel2.Text = "Název střediska :"
        '
        'txtNazev
        '
        Me.txtNazev.Location = New System.Drawing.Point(191, 53)
        Me.txtNazev.Name = "txtNazev"
        Me.txtNazev.Size = New System.Drawing.Size(374, 21)
        Me.txtNazev.TabIndex = 280
        '
        'CtlUzivatel1
        '
        Me.CtlUzivatel1.Caption = "Vedoucí :"
        Me.CtlUzivatel1.IDOsoba = -1
        Me.CtlUzivatel1.isReadOnly = False
        Me.CtlUzivatel1.Location = New System.Drawing.Point(101, 76)
        Me.CtlUzivatel1.Name = "CtlUzivatel1"
        Me.CtlUzivatel1.Size = New System.Drawing.Size(463, 22)
        Me.CtlUzivatel1.TabIndex = 282
        Me.CtlUzivatel1.ViewArchived = False
        Me.CtlUzivatel1.ViewClearButton = True
        Me.CtlUzivatel1.ViewEditButton = False
        Me.CtlUzivatel1.ViewGetButton = True
        Me.CtlUzivatel1.ViewJensPokladnou = False
        Me.CtlUzivatel1.ViewType = Core.Uzivatele.Enums.Typ.Zamestnanec
        '
        'BtnSetProvozovny
        '
        Me.BtnSetProvozovny.Location = New System.Drawing.Point(501, 8)
        Me.BtnSetProvozovny.Name = "BtnSetProvozovny"
        Me.BtnSetProvozovny.Size = New System.Drawing.Size(63, 20)
        Me.BtnSetProvozovny.TabIndex = 284
        Me.BtnSetProvozovny.Tag = "<LS:1670#>"
        Me.BtnSetProvozovny.Text = "nastavení"
        '
        'chkPrintOrder
        '
        Me.chkPrintOrder.Location = New System.Drawing.Point(191, 105)
        Me.chkPrintOrder.Name = "chkPrintOrder"
        Me.chkPrintOrder.Size = New System.Drawing.Size(374, 24)
        Me.chkPrintOrder.TabIndex = 285
        Me.chkPrintOrder.Text = "Tisknout automaticky expediční příkazy (objednávky eshopem )"
        '
        'UltraTabPageControl6
        '
        Me.UltraTabPageControl6.Controls.Add(Me.LstSklady)
        Me.UltraTabPageControl6.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        Me.UltraTabPageControl6.Size = New System.Drawing.Size(600, 467)
        '
        'LstSklady
        '
        Me.LstSklady.BorderStyle = CType(1, Infragistics.Win.UIElementBorderStyle)
        Me.LstSklady.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LstSklady.ItemSettings.DefaultImage = My.Resources.Resources.StockIn_16
        Me.LstSklady.ItemSettings.SelectionType = Infragistics.Win.UltraWinListView.SelectionType.Extended
        Me.LstSklady.Location = New System.Drawing.Point(0, 0)
        Me.LstSklady.MainColumn.Width = 350
        Me.LstSklady.Name = "LstSklady"
        Me.LstSklady.Size = New System.Drawing.Size(600, 467)
        Me.LstSklady.TabIndex = 0
        Me.LstSklady.Text = "UltraListView1"
        Me.LstSklady.View = CType(0, Infragistics.Win.UltraWinListView.UltraListViewStyle)
        Me.LstSklady.ViewSettingsDetails.CheckBoxStyle = Infragistics.Win.UltraWinListView.CheckBoxStyle.CheckBox
        Me.LstSklady.ViewSettingsDetails.ColumnHeaderStyle = CType(3, Infragistics.Win.HeaderStyle)
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.UltraLabel9)
        Me.UltraTabPageControl3.Controls.Add(Me.Label3)
        Me.UltraTabPageControl3.Controls.Add(Me.Label2)
        Me.UltraTabPageControl3.Controls.Add(Me.txtBanka)
        Me.UltraTabPageControl3.Controls.Add(Me.Label8)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraLabel13)
        Me.UltraTabPageControl3.Controls.Add(Me.Label12)
        Me.UltraTabPageControl3.Controls.Add(Me.txtBankUcet)
        Me.UltraTabPageControl3.Controls.Add(Me.Label10)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraLabel12)
        Me.UltraTabPageControl3.Controls.Add(Me.TxtPsc)
        Me.UltraTabPageControl3.Controls.Add(Me.txtDIC)
        Me.UltraTabPageControl3.Controls.Add(Me.TxtUlice)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraLabel11)
        Me.UltraTabPageControl3.Controls.Add(Me.TxtMesto)
        Me.UltraTabPageControl3.Controls.Add(Me.txtIC)
        Me.UltraTabPageControl3.Controls.Add(Me.TxtOkres)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraLabel10)
        Me.UltraTabPageControl3.Controls.Add(Me.TxtKraj)
        Me.UltraTabPageControl3.Controls.Add(Me.txtNazevFirmy)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraLabel8)
        Me.UltraTabPageControl3.Controls.Add(Me.txtTelefon)
        Me.UltraTabPageControl3.Controls.Add(Me.CboStat)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraLabel7)
        Me.UltraTabPageControl3.Controls.Add(Me.txtFax)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraLabel6)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraLabel3)
        Me.UltraTabPageControl3.Controls.Add(Me.txtWww)
        Me.UltraTabPageControl3.Controls.Add(Me.txtMobil)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraLabel5)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraLabel4)
        Me.UltraTabPageControl3.Controls.Add(Me.txtEmail)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(600, 467)
        '
        'UltraLabel9
        '
        Appearance2.TextHAlignAsString = "Right"
        Appearance2.TextVAlignAsString = "Middle"
        Me.UltraLabel9.Appearance = Appearance2
        Me.UltraLabel9.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel9.Cursor = System.Windows.Forms.Cursors.Default
        Me.UltraLabel9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraLabel9.Location = New System.Drawing.Point(12, 12)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UltraLabel9.Size = New System.Drawing.Size(96, 18)
        Me.UltraLabel9.TabIndex = 506
        Me.UltraLabel9.Tag = ""
        Me.UltraLabel9.Text = "Název firmy:"
        '
        'Label3
        '
        Appearance3.TextHAlignAsString = "Right"
        Appearance3.TextVAlignAsString = "Middle"
        Me.Label3.Appearance = Appearance3
        Me.Label3.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(12, 160)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(96, 18)
        Me.Label3.TabIndex = 486
        Me.Label3.Tag = "<LS:1649#>"
        Me.Label3.Text = "Město :"
        '
        'Label2
        '
        Appearance4.TextHAlignAsString = "Right"
        Appearance4.TextVAlignAsString = "Middle"
        Me.Label2.Appearance = Appearance4
        Me.Label2.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(12, 98)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(96, 40)
        Me.Label2.TabIndex = 487
        Me.Label2.Tag = "<LS:1647#>"
        Me.Label2.Text = "Ulice :"
        '
        'txtBanka
        '
        Me.txtBanka.BorderStyle = CType(4, Infragistics.Win.UIElementBorderStyle)
        Me.txtBanka.Location = New System.Drawing.Point(110, 54)
        Me.txtBanka.MaxLength = 255
        Me.txtBanka.Name = "txtBanka"
        Me.txtBanka.Size = New System.Drawing.Size(466, 19)
        Me.txtBanka.TabIndex = 515
        '
        'Label8
        '
        Appearance5.TextHAlignAsString = "Right"
        Appearance5.TextVAlignAsString = "Middle"
        Me.Label8.Appearance = Appearance5
        Me.Label8.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(12, 140)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(96, 18)
        Me.Label8.TabIndex = 485
        Me.Label8.Tag = "<LS:1648#>"
        Me.Label8.Text = "PSČ :"
        '
        'UltraLabel13
        '
        Appearance6.TextHAlignAsString = "Right"
        Appearance6.TextVAlignAsString = "Middle"
        Me.UltraLabel13.Appearance = Appearance6
        Me.UltraLabel13.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel13.Cursor = System.Windows.Forms.Cursors.Default
        Me.UltraLabel13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraLabel13.Location = New System.Drawing.Point(12, 54)
        Me.UltraLabel13.Name = "UltraLabel13"
        Me.UltraLabel13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UltraLabel13.Size = New System.Drawing.Size(96, 18)
        Me.UltraLabel13.TabIndex = 514
        Me.UltraLabel13.Tag = ""
        Me.UltraLabel13.Text = "Banka:"
        '
        'Label12
        '
        Appearance7.TextHAlignAsString = "Right"
        Appearance7.TextVAlignAsString = "Middle"
        Me.Label12.Appearance = Appearance7
        Me.Label12.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(12, 200)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(96, 20)
        Me.Label12.TabIndex = 483
        Me.Label12.Tag = "<LS:1651#>"
        Me.Label12.Text = "Kraj :"
        '
        'txtBankUcet
        '
        Me.txtBankUcet.BorderStyle = CType(4, Infragistics.Win.UIElementBorderStyle)
        Me.txtBankUcet.Location = New System.Drawing.Point(110, 75)
        Me.txtBankUcet.MaxLength = 255
        Me.txtBankUcet.Name = "txtBankUcet"
        Me.txtBankUcet.Size = New System.Drawing.Size(466, 19)
        Me.txtBankUcet.TabIndex = 513
        '
        'Label10
        '
        Appearance8.TextHAlignAsString = "Right"
        Appearance8.TextVAlignAsString = "Middle"
        Me.Label10.Appearance = Appearance8
        Me.Label10.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(12, 180)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(96, 18)
        Me.Label10.TabIndex = 484
        Me.Label10.Tag = "<LS;1650#>"
        Me.Label10.Text = "Okres :"
        '
        'UltraLabel12
        '
        Appearance9.TextHAlignAsString = "Right"
        Appearance9.TextVAlignAsString = "Middle"
        Me.UltraLabel12.Appearance = Appearance9
        Me.UltraLabel12.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel12.Cursor = System.Windows.Forms.Cursors.Default
        Me.UltraLabel12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraLabel12.Location = New System.Drawing.Point(12, 75)
        Me.UltraLabel12.Name = "UltraLabel12"
        Me.UltraLabel12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UltraLabel12.Size = New System.Drawing.Size(96, 18)
        Me.UltraLabel12.TabIndex = 512
        Me.UltraLabel12.Tag = ""
        Me.UltraLabel12.Text = "Bankovní účet:"
        '
        'TxtPsc
        '
        Me.TxtPsc.BorderStyle = CType(4, Infragistics.Win.UIElementBorderStyle)
        Me.TxtPsc.Location = New System.Drawing.Point(110, 140)
        Me.TxtPsc.MaxLength = 50
        Me.TxtPsc.Name = "TxtPsc"
        Me.TxtPsc.Size = New System.Drawing.Size(66, 19)
        Me.TxtPsc.TabIndex = 488
        '
        'txtDIC
        '
        Me.txtDIC.BorderStyle = CType(4, Infragistics.Win.UIElementBorderStyle)
        Me.txtDIC.Location = New System.Drawing.Point(367, 33)
        Me.txtDIC.MaxLength = 255
        Me.txtDIC.Name = "txtDIC"
        Me.txtDIC.Size = New System.Drawing.Size(209, 19)
        Me.txtDIC.TabIndex = 511
        '
        'TxtUlice
        '
        Me.TxtUlice.AcceptsReturn = True
        Me.TxtUlice.BorderStyle = CType(4, Infragistics.Win.UIElementBorderStyle)
        Me.TxtUlice.Location = New System.Drawing.Point(110, 96)
        Me.TxtUlice.MaxLength = 150
        Me.TxtUlice.Multiline = True
        Me.TxtUlice.Name = "TxtUlice"
        Me.TxtUlice.Size = New System.Drawing.Size(466, 42)
        Me.TxtUlice.TabIndex = 492
        '
        'UltraLabel11
        '
        Appearance44.TextHAlignAsString = "Right"
        Appearance44.TextVAlignAsString = "Middle"
        Me.UltraLabel11.Appearance = Appearance44
        Me.UltraLabel11.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel11.Cursor = System.Windows.Forms.Cursors.Default
        Me.UltraLabel11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraLabel11.Location = New System.Drawing.Point(300, 33)
        Me.UltraLabel11.Name = "UltraLabel11"
        Me.UltraLabel11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UltraLabel11.Size = New System.Drawing.Size(65, 18)
        Me.UltraLabel11.TabIndex = 510
        Me.UltraLabel11.Tag = ""
        Me.UltraLabel11.Text = "DIČ:"
        '
        'TxtMesto
        '
        Me.TxtMesto.BorderStyle = CType(4, Infragistics.Win.UIElementBorderStyle)
        Me.TxtMesto.Location = New System.Drawing.Point(110, 160)
        Me.TxtMesto.MaxLength = 255
        Me.TxtMesto.Name = "TxtMesto"
        Me.TxtMesto.Size = New System.Drawing.Size(466, 19)
        Me.TxtMesto.TabIndex = 489
        '
        'txtIC
        '
        Me.txtIC.BorderStyle = CType(4, Infragistics.Win.UIElementBorderStyle)
        Me.txtIC.Location = New System.Drawing.Point(110, 33)
        Me.txtIC.MaxLength = 255
        Me.txtIC.Name = "txtIC"
        Me.txtIC.Size = New System.Drawing.Size(180, 19)
        Me.txtIC.TabIndex = 509
        '
        'TxtOkres
        '
        Me.TxtOkres.BorderStyle = CType(4, Infragistics.Win.UIElementBorderStyle)
        Me.TxtOkres.Location = New System.Drawing.Point(110, 180)
        Me.TxtOkres.MaxLength = 255
        Me.TxtOkres.Name = "TxtOkres"
        Me.TxtOkres.Size = New System.Drawing.Size(466, 19)
        Me.TxtOkres.TabIndex = 490
        '
        'UltraLabel10
        '
        Appearance10.TextHAlignAsString = "Right"
        Appearance10.TextVAlignAsString = "Middle"
        Me.UltraLabel10.Appearance = Appearance10
        Me.UltraLabel10.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel10.Cursor = System.Windows.Forms.Cursors.Default
        Me.UltraLabel10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraLabel10.Location = New System.Drawing.Point(12, 33)
        Me.UltraLabel10.Name = "UltraLabel10"
        Me.UltraLabel10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UltraLabel10.Size = New System.Drawing.Size(96, 18)
        Me.UltraLabel10.TabIndex = 508
        Me.UltraLabel10.Tag = ""
        Me.UltraLabel10.Text = "IČ:"
        '
        'TxtKraj
        '
        Me.TxtKraj.BorderStyle = CType(4, Infragistics.Win.UIElementBorderStyle)
        Me.TxtKraj.Location = New System.Drawing.Point(110, 200)
        Me.TxtKraj.Name = "TxtKraj"
        Me.TxtKraj.Size = New System.Drawing.Size(466, 19)
        Me.TxtKraj.TabIndex = 491
        Me.TxtKraj.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtNazevFirmy
        '
        Me.txtNazevFirmy.BorderStyle = CType(4, Infragistics.Win.UIElementBorderStyle)
        Me.txtNazevFirmy.Location = New System.Drawing.Point(110, 12)
        Me.txtNazevFirmy.MaxLength = 255
        Me.txtNazevFirmy.Name = "txtNazevFirmy"
        Me.txtNazevFirmy.Size = New System.Drawing.Size(466, 19)
        Me.txtNazevFirmy.TabIndex = 507
        '
        'UltraLabel8
        '
        Appearance11.TextHAlignAsString = "Right"
        Appearance11.TextVAlignAsString = "Middle"
        Me.UltraLabel8.Appearance = Appearance11
        Me.UltraLabel8.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel8.Cursor = System.Windows.Forms.Cursors.Default
        Me.UltraLabel8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraLabel8.Location = New System.Drawing.Point(12, 274)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UltraLabel8.Size = New System.Drawing.Size(96, 18)
        Me.UltraLabel8.TabIndex = 493
        Me.UltraLabel8.Tag = "<LS:1653#>"
        Me.UltraLabel8.Text = "Telefon :"
        '
        'txtTelefon
        '
        Me.txtTelefon.BorderStyle = CType(4, Infragistics.Win.UIElementBorderStyle)
        Me.txtTelefon.Location = New System.Drawing.Point(110, 274)
        Me.txtTelefon.MaxLength = 255
        Me.txtTelefon.Name = "txtTelefon"
        Me.txtTelefon.Size = New System.Drawing.Size(466, 19)
        Me.txtTelefon.TabIndex = 494
        '
        'CboStat
        '
        Me.CboStat.BorderStyle = CType(4, Infragistics.Win.UIElementBorderStyle)
        Me.CboStat.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.CboStat.Location = New System.Drawing.Point(110, 220)
        Me.CboStat.Name = "CboStat"
        Me.CboStat.Size = New System.Drawing.Size(466, 19)
        Me.CboStat.TabIndex = 505
        '
        'UltraLabel7
        '
        Appearance12.TextHAlignAsString = "Right"
        Appearance12.TextVAlignAsString = "Middle"
        Me.UltraLabel7.Appearance = Appearance12
        Me.UltraLabel7.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel7.Cursor = System.Windows.Forms.Cursors.Default
        Me.UltraLabel7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraLabel7.Location = New System.Drawing.Point(12, 295)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UltraLabel7.Size = New System.Drawing.Size(96, 18)
        Me.UltraLabel7.TabIndex = 495
        Me.UltraLabel7.Tag = "<LS:1654#>"
        Me.UltraLabel7.Text = "Fax :"
        '
        'txtFax
        '
        Me.txtFax.BorderStyle = CType(4, Infragistics.Win.UIElementBorderStyle)
        Me.txtFax.Location = New System.Drawing.Point(110, 295)
        Me.txtFax.MaxLength = 255
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(466, 19)
        Me.txtFax.TabIndex = 496
        '
        'UltraLabel6
        '
        Appearance13.TextHAlignAsString = "Right"
        Appearance13.TextVAlignAsString = "Middle"
        Me.UltraLabel6.Appearance = Appearance13
        Me.UltraLabel6.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel6.Cursor = System.Windows.Forms.Cursors.Default
        Me.UltraLabel6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraLabel6.Location = New System.Drawing.Point(12, 221)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UltraLabel6.Size = New System.Drawing.Size(96, 18)
        Me.UltraLabel6.TabIndex = 503
        Me.UltraLabel6.Tag = "<LS:1652#>"
        Me.UltraLabel6.Text = "Stát :"
        '
        'UltraLabel3
        '
        Appearance14.TextHAlignAsString = "Right"
        Appearance14.TextVAlignAsString = "Middle"
        Me.UltraLabel3.Appearance = Appearance14
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Cursor = System.Windows.Forms.Cursors.Default
        Me.UltraLabel3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraLabel3.Location = New System.Drawing.Point(12, 316)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UltraLabel3.Size = New System.Drawing.Size(96, 18)
        Me.UltraLabel3.TabIndex = 497
        Me.UltraLabel3.Tag = "<LS:1655#>"
        Me.UltraLabel3.Text = "Mobil :"
        '
        'txtWww
        '
        Me.txtWww.BorderStyle = CType(4, Infragistics.Win.UIElementBorderStyle)
        Me.txtWww.Location = New System.Drawing.Point(110, 358)
        Me.txtWww.MaxLength = 255
        Me.txtWww.Name = "txtWww"
        Me.txtWww.Size = New System.Drawing.Size(466, 19)
        Me.txtWww.TabIndex = 502
        '
        'txtMobil
        '
        Me.txtMobil.BorderStyle = CType(4, Infragistics.Win.UIElementBorderStyle)
        Me.txtMobil.Location = New System.Drawing.Point(110, 316)
        Me.txtMobil.MaxLength = 255
        Me.txtMobil.Name = "txtMobil"
        Me.txtMobil.Size = New System.Drawing.Size(466, 19)
        Me.txtMobil.TabIndex = 498
        '
        'UltraLabel5
        '
        Appearance15.TextHAlignAsString = "Right"
        Appearance15.TextVAlignAsString = "Middle"
        Me.UltraLabel5.Appearance = Appearance15
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Cursor = System.Windows.Forms.Cursors.Default
        Me.UltraLabel5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraLabel5.Location = New System.Drawing.Point(12, 358)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UltraLabel5.Size = New System.Drawing.Size(96, 18)
        Me.UltraLabel5.TabIndex = 501
        Me.UltraLabel5.Tag = "<LS:1657#>"
        Me.UltraLabel5.Text = "www :"
        '
        'UltraLabel4
        '
        Appearance16.TextHAlignAsString = "Right"
        Appearance16.TextVAlignAsString = "Middle"
        Me.UltraLabel4.Appearance = Appearance16
        Me.UltraLabel4.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel4.Cursor = System.Windows.Forms.Cursors.Default
        Me.UltraLabel4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraLabel4.Location = New System.Drawing.Point(12, 337)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UltraLabel4.Size = New System.Drawing.Size(96, 18)
        Me.UltraLabel4.TabIndex = 499
        Me.UltraLabel4.Tag = "<LS:1656#>"
        Me.UltraLabel4.Text = "E-mail :"
        '
        'txtEmail
        '
        Me.txtEmail.BorderStyle = CType(4, Infragistics.Win.UIElementBorderStyle)
        Me.txtEmail.Location = New System.Drawing.Point(110, 337)
        Me.txtEmail.MaxLength = 255
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(466, 19)
        Me.txtEmail.TabIndex = 500
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(530, 9)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.ShowOutline = False
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 272
        Me.BtnStorno.Tag = "<LS:1676#>"
        Me.BtnStorno.Text = "Zavřít"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOK.Location = New System.Drawing.Point(452, 9)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.ShowOutline = False
        Me.BtnOK.Size = New System.Drawing.Size(72, 25)
        Me.BtnOK.TabIndex = 271
        Me.BtnOK.Tag = "<LS:1675#>"
        Me.BtnOK.Text = "Uložit"
        '
        'FrmClenKomise_Fill_Panel
        '
        Me.FrmClenKomise_Fill_Panel.BackColor = System.Drawing.SystemColors.Control
        Me.FrmClenKomise_Fill_Panel.Controls.Add(Me.tbPhones_Customer)
        Me.FrmClenKomise_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FrmClenKomise_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmClenKomise_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.FrmClenKomise_Fill_Panel.Name = "FrmClenKomise_Fill_Panel"
        Me.FrmClenKomise_Fill_Panel.Padding = New System.Windows.Forms.Padding(5)
        Me.FrmClenKomise_Fill_Panel.Size = New System.Drawing.Size(612, 512)
        Me.InboxControlStyler1.SetStyleSettings(Me.FrmClenKomise_Fill_Panel, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings(CType(Infragistics.Win.DefaultableBoolean.[Default], Infragistics.Win.DefaultableBoolean)))
        Me.FrmClenKomise_Fill_Panel.TabIndex = 0
        '
        'tbPhones_Customer
        '
        Me.tbPhones_Customer.AccessibleName = ""
        Appearance19.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance19.BackColor2 = System.Drawing.Color.White
        Appearance19.BackGradientStyle = CType(27, Infragistics.Win.GradientStyle)
        Appearance19.BorderColor = System.Drawing.Color.DarkGray
        Appearance19.FontData.BoldAsString = "True"
        Appearance19.FontData.Name = "Tahoma"
        Me.tbPhones_Customer.ActiveTabAppearance = Appearance19
        Appearance20.BackColor = System.Drawing.SystemColors.Control
        Appearance20.BorderColor = System.Drawing.Color.Silver
        Me.tbPhones_Customer.Appearance = Appearance20
        Appearance21.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance21.BackGradientStyle = CType(1, Infragistics.Win.GradientStyle)
        Appearance21.BorderColor = System.Drawing.Color.DarkGray
        Me.tbPhones_Customer.ClientAreaAppearance = Appearance21
        Me.tbPhones_Customer.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.tbPhones_Customer.Controls.Add(Me.UltraTabSharedControlsPage4)
        Me.tbPhones_Customer.Controls.Add(Me.UltraTabPageControl2)
        Me.tbPhones_Customer.Controls.Add(Me.UltraTabPageControl6)
        Me.tbPhones_Customer.Controls.Add(Me.UltraTabPageControl3)
        Me.tbPhones_Customer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbPhones_Customer.Location = New System.Drawing.Point(5, 5)
        Me.tbPhones_Customer.Name = "tbPhones_Customer"
        Me.tbPhones_Customer.SharedControlsPage = Me.UltraTabSharedControlsPage2
        Me.tbPhones_Customer.Size = New System.Drawing.Size(602, 502)
        Me.tbPhones_Customer.SpaceAfterTabs = New Infragistics.Win.DefaultableInteger(0)
        Me.tbPhones_Customer.SpaceBeforeTabs = New Infragistics.Win.DefaultableInteger(0)
        Me.tbPhones_Customer.Style = CType(12, Infragistics.Win.UltraWinTabControl.UltraTabControlStyle)
        Appearance22.BackColor = System.Drawing.SystemColors.Control
        Me.tbPhones_Customer.TabHeaderAreaAppearance = Appearance22
        Me.tbPhones_Customer.TabIndex = 518
        Me.tbPhones_Customer.TabPadding = New System.Drawing.Size(2, 8)
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Text = "Obecné"
        UltraTab1.TabPage = Me.UltraTabPageControl6
        UltraTab1.Text = "Povolené sklady"
        UltraTab3.TabPage = Me.UltraTabPageControl3
        UltraTab3.Text = "Kontaktní údaje"
        Me.tbPhones_Customer.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab2, UltraTab1, UltraTab3})
        Me.tbPhones_Customer.UseAppStyling = False
        Me.tbPhones_Customer.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.tbPhones_Customer.ViewStyle = CType(2, Infragistics.Win.UltraWinTabControl.ViewStyle)
        '
        'UltraTabSharedControlsPage2
        '
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(600, 467)
        '
        'UltraTabSharedControlsPage4
        '
        Me.UltraTabSharedControlsPage4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage4.Name = "UltraTabSharedControlsPage4"
        Me.UltraTabSharedControlsPage4.Size = New System.Drawing.Size(701, 285)
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.Add(Me.UltraLabel14)
        Me.Panel1.Controls.Add(Me.BtnStorno)
        Me.Panel1.Controls.Add(Me.BtnOK)
        Me.Panel1.Controls.Add(Me.UltraButton2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 512)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(612, 44)
        Me.InboxControlStyler1.SetStyleSettings(Me.Panel1, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings(CType(Infragistics.Win.DefaultableBoolean.[Default], Infragistics.Win.DefaultableBoolean)))
        Me.Panel1.TabIndex = 1
        '
        'UltraLabel14
        '
        Appearance23.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance23.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance23.BackGradientStyle = CType(6, Infragistics.Win.GradientStyle)
        Me.UltraLabel14.Appearance = Appearance23
        Me.UltraLabel14.BorderStyleOuter = CType(1, Infragistics.Win.UIElementBorderStyle)
        Me.UltraLabel14.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel14.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel14.Name = "UltraLabel14"
        Me.UltraLabel14.Size = New System.Drawing.Size(612, 1)
        Me.UltraLabel14.TabIndex = 8
        Me.UltraLabel14.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel14.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton2
        '
        Me.UltraButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltraButton2.ImageSize = New System.Drawing.Size(12, 12)
        Me.UltraButton2.Location = New System.Drawing.Point(-446, 10)
        Me.UltraButton2.Name = "UltraButton2"
        Me.UltraButton2.ShowOutline = False
        Me.UltraButton2.Size = New System.Drawing.Size(72, 25)
        Me.UltraButton2.TabIndex = 375
        Me.UltraButton2.Text = "cena"
        '
        'UltraLabel21
        '
        Appearance24.TextHAlignAsString = "Right"
        Appearance24.TextVAlignAsString = "Middle"
        Me.UltraLabel21.Appearance = Appearance24
        Me.UltraLabel21.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel21.Location = New System.Drawing.Point(19, 419)
        Me.UltraLabel21.Name = "UltraLabel21"
        Me.UltraLabel21.Size = New System.Drawing.Size(167, 20)
        Me.UltraLabel21.TabIndex = 534
        Me.UltraLabel21.Tag = ""
        Me.UltraLabel21.Text = "Sklad pro odkup zboží:"
        '
        'cboSkladOdkup
        '
        Me.cboSkladOdkup.AutoSize = False
        Me.cboSkladOdkup.BorderStyle = CType(7, Infragistics.Win.UIElementBorderStyle)
        Me.cboSkladOdkup.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.cboSkladOdkup.DisplayStyle = CType(7, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.cboSkladOdkup.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.cboSkladOdkup.Location = New System.Drawing.Point(192, 419)
        Me.cboSkladOdkup.Name = "cboSkladOdkup"
        Me.cboSkladOdkup.Size = New System.Drawing.Size(373, 20)
        Me.cboSkladOdkup.TabIndex = 533
        '
        'Add_Stredisko
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(612, 556)
        Me.Controls.Add(Me.FrmClenKomise_Fill_Panel)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Add_Stredisko"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.InboxControlStyler1.SetStyleSettings(Me, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings(CType(Infragistics.Win.DefaultableBoolean.[Default], Infragistics.Win.DefaultableBoolean)))
        Me.Text = "Středisko"
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.UltraTabPageControl2.PerformLayout()
        CType(Me.cboSkladVratky, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboSkladReklamace, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVSName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPrintOverVP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboSklad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboObjednavkyCentrala, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCentralniObjednavky, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboTiskarna, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboTiskopis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChkJinaFirma, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboProvozovna, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCislo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNazev, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPrintOrder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl6.ResumeLayout(False)
        CType(Me.LstSklady, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl3.ResumeLayout(False)
        Me.UltraTabPageControl3.PerformLayout()
        CType(Me.txtBanka, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBankUcet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtPsc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDIC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtUlice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtMesto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtOkres, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtKraj, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNazevFirmy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTelefon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboStat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWww, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMobil, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmClenKomise_Fill_Panel.ResumeLayout(False)
        CType(Me.tbPhones_Customer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbPhones_Customer.ResumeLayout(False)
        CType(Me.InboxControlStyler1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.cboSkladOdkup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents InboxControlStyler1 As Infragistics.Win.AppStyling.Runtime.InboxControlStyler
    Friend WithEvents LstSklady As Infragistics.Win.UltraWinListView.UltraListView
    Friend WithEvents BtnSetProvozovny As Infragistics.Win.Misc.UltraButton
    Friend WithEvents chkPrintOrder As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents CboStat As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents ChkJinaFirma As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Public WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents txtWww As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents txtEmail As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents txtMobil As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents txtFax As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents txtTelefon As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents TxtKraj As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents TxtOkres As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents TxtMesto As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents TxtUlice As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents TxtPsc As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents Label10 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents Label12 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents Label8 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents Label2 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents Label3 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents txtBankUcet As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents UltraLabel12 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents txtDIC As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents UltraLabel11 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents txtIC As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents UltraLabel10 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents txtNazevFirmy As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents UltraLabel9 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents txtBanka As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents UltraLabel13 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents optPredexpedice As System.Windows.Forms.RadioButton
    Friend WithEvents optExpedice As System.Windows.Forms.RadioButton
    Friend WithEvents tbPhones_Customer As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage4 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl6 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel14 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraButton2 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel16 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents cboTiskarna As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel15 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents cboTiskopis As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel17 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents cboObjednavkyCentrala As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents chkCentralniObjednavky As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel18 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents cboSklad As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents txtVSName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents chkPrintOverVP As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel20 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents cboSkladVratky As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel19 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents cboSkladReklamace As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel21 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents cboSkladOdkup As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents FrmClenKomise_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents txtNazev As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtCislo As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CtlUzivatel1 As Core.Uzivatele.ActiveXControls.ctlUzivatel
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label7 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents CboProvozovna As Infragistics.Win.UltraWinEditors.UltraComboEditor
End Class
End Namespace
