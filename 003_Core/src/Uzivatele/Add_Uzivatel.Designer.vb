Namespace Uzivatele
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Add_Uzivatel
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.Synaptic_Users_Ucty1 = New Core.Uzivatele.Setting.ActiveXControls.sctlUctyUzivatele
        Me.ImageView1 = New ImageView
        Me.Label3 = New Infragistics.Win.Misc.UltraLabel
        Me.CboTitulZa = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label7 = New Infragistics.Win.Misc.UltraLabel
        Me.CboTitulPred = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label2 = New Infragistics.Win.Misc.UltraLabel
        Me.TxtJmeno = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label6 = New Infragistics.Win.Misc.UltraLabel
        Me.TxtPrijmeni = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.BtnPokladny = New Infragistics.Win.Misc.UltraButton
        Me.BtnProvereni = New Infragistics.Win.Misc.UltraButton
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton
        Me.Add_Uzivatel_Fill_Panel = New System.Windows.Forms.Panel
        Me.txtEmail = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.txtTelefon = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraGroupBox4 = New Infragistics.Win.Misc.UltraGroupBox
        Me.UltraGroupBox3 = New Infragistics.Win.Misc.UltraGroupBox
        Me.UltraGroupBox2 = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblStavKarty = New Infragistics.Win.Misc.UltraLabel
        Me.BtnArchivace = New Infragistics.Win.Misc.UltraButton
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox
        Me.chkViewOnlyPartnersProperty = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.cboInterface = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel
        Me.cboDefaultStredisko = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel
        Me.chkViewDoklady_VsechnaStrediska = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.btnSetSklady = New Infragistics.Win.Misc.UltraButton
        Me.btnSetStrediska = New Infragistics.Win.Misc.UltraButton
        Me.btnSetProvozovny = New Infragistics.Win.Misc.UltraButton
        Me.chkZmenaSkladu = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkZmenaStrediska = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel
        Me.cboSklad = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.cboStredisko = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.cboProvozovna = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.gbJmeno = New Infragistics.Win.Misc.UltraGroupBox
        Me.TxtRodneCislo = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.btnDochazka = New Infragistics.Win.Misc.UltraButton
        Me.UltraToolTipManager1 = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel
        Me.AxCaption1 = New AXCaption
        Me.chkJeRidic = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        CType(Me.CboTitulZa, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboTitulPred, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtJmeno, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtPrijmeni, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Add_Uzivatel_Fill_Panel.SuspendLayout()
        CType(Me.txtEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTelefon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox4.SuspendLayout()
        CType(Me.UltraGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox3.SuspendLayout()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox2.SuspendLayout()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        CType(Me.chkViewOnlyPartnersProperty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboInterface, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDefaultStredisko, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkViewDoklady_VsechnaStrediska, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkZmenaSkladu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkZmenaStrediska, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboSklad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboStredisko, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboProvozovna, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gbJmeno, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbJmeno.SuspendLayout()
        CType(Me.TxtRodneCislo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        CType(Me.chkJeRidic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Synaptic_Users_Ucty1
        '
        Me.Synaptic_Users_Ucty1.BackColor = System.Drawing.Color.Transparent
        Me.Synaptic_Users_Ucty1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Synaptic_Users_Ucty1.Location = New System.Drawing.Point(3, 16)
        Me.Synaptic_Users_Ucty1.Name = "Synaptic_Users_Ucty1"
        Me.Synaptic_Users_Ucty1.Size = New System.Drawing.Size(544, 129)
        Me.Synaptic_Users_Ucty1.TabIndex = 4
        '
        'ImageView1
        '
        Me.ImageView1.Border = False
        Me.ImageView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ImageView1.Location = New System.Drawing.Point(3, 16)
        Me.ImageView1.Name = "ImageView1"
        Me.ImageView1.Size = New System.Drawing.Size(382, 355)
        Me.ImageView1.TabIndex = 10
        Me.ImageView1.ViewControlButtons = True
        '
        'Label3
        '
        Appearance1.TextHAlignAsString = "Right"
        Me.Label3.Appearance = Appearance1
        Me.Label3.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(6, 59)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(191, 18)
        Me.Label3.TabIndex = 238
        Me.Label3.Tag = "<LS:2062#>"
        Me.Label3.Text = "Příjmení :"
        '
        'CboTitulZa
        '
        Me.CboTitulZa.AlphaBlendMode = CType(0, Infragistics.Win.AlphaBlendMode)
        Me.CboTitulZa.AutoCompleteMode = CType(2, Infragistics.Win.AutoCompleteMode)
        Me.CboTitulZa.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CboTitulZa.ButtonStyle = CType(6, Infragistics.Win.UIElementButtonStyle)
        Me.CboTitulZa.Location = New System.Drawing.Point(203, 76)
        Me.CboTitulZa.MaxDropDownItems = 15
        Me.CboTitulZa.Name = "CboTitulZa"
        Me.CboTitulZa.Size = New System.Drawing.Size(70, 19)
        Me.CboTitulZa.TabIndex = 3
        Me.CboTitulZa.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label7
        '
        Appearance12.TextHAlignAsString = "Right"
        Me.Label7.Appearance = Appearance12
        Me.Label7.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(6, 79)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(191, 18)
        Me.Label7.TabIndex = 260
        Me.Label7.Tag = "<LS:2063#>"
        Me.Label7.Text = "Titul za :"
        '
        'CboTitulPred
        '
        Me.CboTitulPred.AlphaBlendMode = CType(0, Infragistics.Win.AlphaBlendMode)
        Me.CboTitulPred.AutoCompleteMode = CType(2, Infragistics.Win.AutoCompleteMode)
        Me.CboTitulPred.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CboTitulPred.ButtonStyle = CType(6, Infragistics.Win.UIElementButtonStyle)
        Me.CboTitulPred.Location = New System.Drawing.Point(203, 16)
        Me.CboTitulPred.MaxDropDownItems = 15
        Me.CboTitulPred.Name = "CboTitulPred"
        Me.CboTitulPred.Size = New System.Drawing.Size(70, 19)
        Me.CboTitulPred.TabIndex = 0
        Me.CboTitulPred.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label2
        '
        Appearance13.TextHAlignAsString = "Right"
        Me.Label2.Appearance = Appearance13
        Me.Label2.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(6, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(191, 18)
        Me.Label2.TabIndex = 234
        Me.Label2.Tag = "<LS:2061#>"
        Me.Label2.Text = "Jméno :"
        '
        'TxtJmeno
        '
        Me.TxtJmeno.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TxtJmeno.Location = New System.Drawing.Point(203, 36)
        Me.TxtJmeno.Name = "TxtJmeno"
        Me.TxtJmeno.Size = New System.Drawing.Size(329, 19)
        Me.TxtJmeno.TabIndex = 1
        Me.TxtJmeno.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label6
        '
        Appearance10.TextHAlignAsString = "Right"
        Me.Label6.Appearance = Appearance10
        Me.Label6.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(6, 19)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(191, 18)
        Me.Label6.TabIndex = 259
        Me.Label6.Tag = "<LS:2060#>"
        Me.Label6.Text = "Titul :"
        '
        'TxtPrijmeni
        '
        Me.TxtPrijmeni.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TxtPrijmeni.Location = New System.Drawing.Point(203, 56)
        Me.TxtPrijmeni.Name = "TxtPrijmeni"
        Me.TxtPrijmeni.Size = New System.Drawing.Size(329, 19)
        Me.TxtPrijmeni.TabIndex = 2
        Me.TxtPrijmeni.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnPokladny
        '
        Me.BtnPokladny.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance11.Image = My.Resources.Resources.Certificate_Secure
        Me.BtnPokladny.Appearance = Appearance11
        Me.BtnPokladny.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.BtnPokladny.Location = New System.Drawing.Point(12, 11)
        Me.BtnPokladny.Name = "BtnPokladny"
        Me.BtnPokladny.ShowOutline = False
        Me.BtnPokladny.Size = New System.Drawing.Size(87, 25)
        Me.BtnPokladny.TabIndex = 6
        Me.BtnPokladny.Tag = "<LS:2077#>"
        Me.BtnPokladny.Text = "Pokladny"
        '
        'BtnProvereni
        '
        Me.BtnProvereni.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance17.Image = My.Resources.Resources.Document_Security_Check
        Me.BtnProvereni.Appearance = Appearance17
        Me.BtnProvereni.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.BtnProvereni.Location = New System.Drawing.Point(105, 11)
        Me.BtnProvereni.Name = "BtnProvereni"
        Me.BtnProvereni.ShowOutline = False
        Me.BtnProvereni.Size = New System.Drawing.Size(87, 25)
        Me.BtnProvereni.TabIndex = 7
        Me.BtnProvereni.Tag = "<LS:2078#>"
        Me.BtnProvereni.Text = "Prověření"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOK.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.BtnOK.ImageSize = New System.Drawing.Size(12, 12)
        Me.BtnOK.Location = New System.Drawing.Point(811, 10)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.ShowOutline = False
        Me.BtnOK.Size = New System.Drawing.Size(72, 25)
        Me.BtnOK.TabIndex = 8
        Me.BtnOK.Tag = "<LS:2080#>"
        Me.BtnOK.Text = "Uložit"
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(888, 10)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.ShowOutline = False
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 9
        Me.BtnStorno.Tag = "<LS:2081#>"
        Me.BtnStorno.Text = "Zavřít"
        '
        'Add_Uzivatel_Fill_Panel
        '
        Me.Add_Uzivatel_Fill_Panel.Controls.Add(Me.txtEmail)
        Me.Add_Uzivatel_Fill_Panel.Controls.Add(Me.txtTelefon)
        Me.Add_Uzivatel_Fill_Panel.Controls.Add(Me.UltraLabel8)
        Me.Add_Uzivatel_Fill_Panel.Controls.Add(Me.UltraLabel9)
        Me.Add_Uzivatel_Fill_Panel.Controls.Add(Me.UltraGroupBox4)
        Me.Add_Uzivatel_Fill_Panel.Controls.Add(Me.UltraGroupBox3)
        Me.Add_Uzivatel_Fill_Panel.Controls.Add(Me.UltraGroupBox2)
        Me.Add_Uzivatel_Fill_Panel.Controls.Add(Me.UltraGroupBox1)
        Me.Add_Uzivatel_Fill_Panel.Controls.Add(Me.gbJmeno)
        Me.Add_Uzivatel_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Add_Uzivatel_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Add_Uzivatel_Fill_Panel.Location = New System.Drawing.Point(0, 60)
        Me.Add_Uzivatel_Fill_Panel.Name = "Add_Uzivatel_Fill_Panel"
        Me.Add_Uzivatel_Fill_Panel.Size = New System.Drawing.Size(969, 611)
        Me.Add_Uzivatel_Fill_Panel.TabIndex = 0
        '
        'txtEmail
        '
        Me.txtEmail.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtEmail.Location = New System.Drawing.Point(650, 428)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(292, 19)
        Me.txtEmail.TabIndex = 355
        Me.txtEmail.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtTelefon
        '
        Me.txtTelefon.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtTelefon.Location = New System.Drawing.Point(650, 408)
        Me.txtTelefon.Name = "txtTelefon"
        Me.txtTelefon.Size = New System.Drawing.Size(292, 19)
        Me.txtTelefon.TabIndex = 354
        Me.txtTelefon.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel8
        '
        Appearance2.TextHAlignAsString = "Right"
        Me.UltraLabel8.Appearance = Appearance2
        Me.UltraLabel8.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel8.Location = New System.Drawing.Point(594, 428)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(50, 18)
        Me.UltraLabel8.TabIndex = 357
        Me.UltraLabel8.Tag = ""
        Me.UltraLabel8.Text = "Email:"
        '
        'UltraLabel9
        '
        Appearance19.TextHAlignAsString = "Right"
        Me.UltraLabel9.Appearance = Appearance19
        Me.UltraLabel9.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel9.Location = New System.Drawing.Point(594, 408)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(50, 18)
        Me.UltraLabel9.TabIndex = 356
        Me.UltraLabel9.Tag = ""
        Me.UltraLabel9.Text = "Telefon:"
        '
        'UltraGroupBox4
        '
        Me.UltraGroupBox4.Controls.Add(Me.ImageView1)
        Me.UltraGroupBox4.Location = New System.Drawing.Point(569, 16)
        Me.UltraGroupBox4.Name = "UltraGroupBox4"
        Me.UltraGroupBox4.Size = New System.Drawing.Size(388, 374)
        Me.UltraGroupBox4.TabIndex = 353
        Me.UltraGroupBox4.Tag = "<LS:2057#>"
        Me.UltraGroupBox4.Text = "Fotografie"
        '
        'UltraGroupBox3
        '
        Me.UltraGroupBox3.Controls.Add(Me.Synaptic_Users_Ucty1)
        Me.UltraGroupBox3.Location = New System.Drawing.Point(13, 397)
        Me.UltraGroupBox3.Name = "UltraGroupBox3"
        Me.UltraGroupBox3.Size = New System.Drawing.Size(550, 148)
        Me.UltraGroupBox3.TabIndex = 352
        Me.UltraGroupBox3.Tag = "<LS:2059#>"
        Me.UltraGroupBox3.Text = "Přihlašovací účty"
        '
        'UltraGroupBox2
        '
        Me.UltraGroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.UltraGroupBox2.Controls.Add(Me.lblStavKarty)
        Me.UltraGroupBox2.Controls.Add(Me.BtnArchivace)
        Me.UltraGroupBox2.Location = New System.Drawing.Point(13, 570)
        Me.UltraGroupBox2.Name = "UltraGroupBox2"
        Me.UltraGroupBox2.Size = New System.Drawing.Size(944, 35)
        Me.UltraGroupBox2.TabIndex = 351
        '
        'lblStavKarty
        '
        Me.lblStavKarty.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance22.FontData.BoldAsString = "False"
        Appearance22.FontData.Name = "Arial"
        Appearance22.Image = My.Resources.Resources.ChronoSync_161
        Appearance22.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance22.ImageVAlign = Infragistics.Win.VAlign.Top
        Appearance22.TextHAlignAsString = "Center"
        Appearance22.TextVAlignAsString = "Middle"
        Me.lblStavKarty.Appearance = Appearance22
        Me.lblStavKarty.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblStavKarty.Location = New System.Drawing.Point(6, 7)
        Me.lblStavKarty.Name = "lblStavKarty"
        Me.lblStavKarty.Size = New System.Drawing.Size(762, 22)
        Me.lblStavKarty.TabIndex = 312
        Me.lblStavKarty.Tag = "<LS:2075#>"
        Me.lblStavKarty.Text = "Zaměstnanec je aktivní"
        '
        'BtnArchivace
        '
        Me.BtnArchivace.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnArchivace.ImageSize = New System.Drawing.Size(12, 12)
        Me.BtnArchivace.Location = New System.Drawing.Point(774, 7)
        Me.BtnArchivace.Name = "BtnArchivace"
        Me.BtnArchivace.ShowOutline = False
        Me.BtnArchivace.Size = New System.Drawing.Size(164, 22)
        Me.BtnArchivace.TabIndex = 311
        Me.BtnArchivace.Tag = "<LS:2076#>"
        Me.BtnArchivace.Text = "Archivovat zaměstnance"
        '
        'UltraGroupBox1
        '
        Me.UltraGroupBox1.Controls.Add(Me.chkJeRidic)
        Me.UltraGroupBox1.Controls.Add(Me.chkViewOnlyPartnersProperty)
        Me.UltraGroupBox1.Controls.Add(Me.cboInterface)
        Me.UltraGroupBox1.Controls.Add(Me.UltraLabel5)
        Me.UltraGroupBox1.Controls.Add(Me.cboDefaultStredisko)
        Me.UltraGroupBox1.Controls.Add(Me.UltraLabel7)
        Me.UltraGroupBox1.Controls.Add(Me.chkViewDoklady_VsechnaStrediska)
        Me.UltraGroupBox1.Controls.Add(Me.btnSetSklady)
        Me.UltraGroupBox1.Controls.Add(Me.btnSetStrediska)
        Me.UltraGroupBox1.Controls.Add(Me.btnSetProvozovny)
        Me.UltraGroupBox1.Controls.Add(Me.chkZmenaSkladu)
        Me.UltraGroupBox1.Controls.Add(Me.chkZmenaStrediska)
        Me.UltraGroupBox1.Controls.Add(Me.UltraLabel4)
        Me.UltraGroupBox1.Controls.Add(Me.cboSklad)
        Me.UltraGroupBox1.Controls.Add(Me.UltraLabel2)
        Me.UltraGroupBox1.Controls.Add(Me.cboStredisko)
        Me.UltraGroupBox1.Controls.Add(Me.UltraLabel3)
        Me.UltraGroupBox1.Controls.Add(Me.cboProvozovna)
        Me.UltraGroupBox1.Location = New System.Drawing.Point(13, 139)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(550, 248)
        Me.UltraGroupBox1.TabIndex = 349
        Me.UltraGroupBox1.Tag = "<LS:2058#>"
        Me.UltraGroupBox1.Text = "Nastavení"
        '
        'chkViewOnlyPartnersProperty
        '
        Me.chkViewOnlyPartnersProperty.Location = New System.Drawing.Point(203, 188)
        Me.chkViewOnlyPartnersProperty.Name = "chkViewOnlyPartnersProperty"
        Me.chkViewOnlyPartnersProperty.Size = New System.Drawing.Size(330, 20)
        Me.chkViewOnlyPartnersProperty.TabIndex = 272
        Me.chkViewOnlyPartnersProperty.Tag = "<LS:2074#>"
        Me.chkViewOnlyPartnersProperty.Text = "Omezit informace pouze na partnery, jejichž je vlsatníkem"
        '
        'cboInterface
        '
        Me.cboInterface.AlphaBlendMode = CType(0, Infragistics.Win.AlphaBlendMode)
        Me.cboInterface.AutoCompleteMode = CType(2, Infragistics.Win.AutoCompleteMode)
        Me.cboInterface.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cboInterface.ButtonStyle = CType(6, Infragistics.Win.UIElementButtonStyle)
        Me.cboInterface.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.cboInterface.Location = New System.Drawing.Point(203, 163)
        Me.cboInterface.MaxDropDownItems = 15
        Me.cboInterface.Name = "cboInterface"
        Me.cboInterface.Size = New System.Drawing.Size(330, 19)
        Me.cboInterface.TabIndex = 271
        Me.cboInterface.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel5
        '
        Appearance23.TextHAlignAsString = "Right"
        Me.UltraLabel5.Appearance = Appearance23
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Location = New System.Drawing.Point(6, 163)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(191, 19)
        Me.UltraLabel5.TabIndex = 270
        Me.UltraLabel5.Tag = "<LS:2073#>"
        Me.UltraLabel5.Text = "Povolené rozhraní systému :"
        '
        'cboDefaultStredisko
        '
        Me.cboDefaultStredisko.AlphaBlendMode = CType(0, Infragistics.Win.AlphaBlendMode)
        Me.cboDefaultStredisko.AutoCompleteMode = CType(2, Infragistics.Win.AutoCompleteMode)
        Me.cboDefaultStredisko.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cboDefaultStredisko.ButtonStyle = CType(6, Infragistics.Win.UIElementButtonStyle)
        Me.cboDefaultStredisko.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.cboDefaultStredisko.Location = New System.Drawing.Point(203, 141)
        Me.cboDefaultStredisko.MaxDropDownItems = 15
        Me.cboDefaultStredisko.Name = "cboDefaultStredisko"
        Me.cboDefaultStredisko.Size = New System.Drawing.Size(330, 19)
        Me.cboDefaultStredisko.TabIndex = 263
        Me.cboDefaultStredisko.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel7
        '
        Appearance24.TextHAlignAsString = "Right"
        Me.UltraLabel7.Appearance = Appearance24
        Me.UltraLabel7.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel7.Location = New System.Drawing.Point(6, 141)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(191, 19)
        Me.UltraLabel7.TabIndex = 263
        Me.UltraLabel7.Tag = "<LS:2072#>"
        Me.UltraLabel7.Text = "Středisko pro evidenci docházky  :"
        '
        'chkViewDoklady_VsechnaStrediska
        '
        Me.chkViewDoklady_VsechnaStrediska.Location = New System.Drawing.Point(203, 119)
        Me.chkViewDoklady_VsechnaStrediska.Name = "chkViewDoklady_VsechnaStrediska"
        Me.chkViewDoklady_VsechnaStrediska.Size = New System.Drawing.Size(330, 20)
        Me.chkViewDoklady_VsechnaStrediska.TabIndex = 269
        Me.chkViewDoklady_VsechnaStrediska.Tag = "<LS:2071#>"
        Me.chkViewDoklady_VsechnaStrediska.Text = "Umožnit uživateli vidět doklady všech středisek"
        '
        'btnSetSklady
        '
        Me.btnSetSklady.Location = New System.Drawing.Point(461, 60)
        Me.btnSetSklady.Name = "btnSetSklady"
        Me.btnSetSklady.Size = New System.Drawing.Size(71, 19)
        Me.btnSetSklady.TabIndex = 268
        Me.btnSetSklady.Tag = "<LS:2068#>"
        Me.btnSetSklady.Text = "nastavení"
        '
        'btnSetStrediska
        '
        Me.btnSetStrediska.Location = New System.Drawing.Point(462, 39)
        Me.btnSetStrediska.Name = "btnSetStrediska"
        Me.btnSetStrediska.Size = New System.Drawing.Size(71, 19)
        Me.btnSetStrediska.TabIndex = 267
        Me.btnSetStrediska.Tag = "<LS:2068#>"
        Me.btnSetStrediska.Text = "nastavení"
        '
        'btnSetProvozovny
        '
        Me.btnSetProvozovny.Location = New System.Drawing.Point(462, 19)
        Me.btnSetProvozovny.Name = "btnSetProvozovny"
        Me.btnSetProvozovny.Size = New System.Drawing.Size(71, 19)
        Me.btnSetProvozovny.TabIndex = 266
        Me.btnSetProvozovny.Tag = "<LS:2068#>"
        Me.btnSetProvozovny.Text = "nastavení"
        '
        'chkZmenaSkladu
        '
        Me.chkZmenaSkladu.Location = New System.Drawing.Point(203, 99)
        Me.chkZmenaSkladu.Name = "chkZmenaSkladu"
        Me.chkZmenaSkladu.Size = New System.Drawing.Size(330, 20)
        Me.chkZmenaSkladu.TabIndex = 265
        Me.chkZmenaSkladu.Tag = "<LS:2070#>"
        Me.chkZmenaSkladu.Text = "Umožnit uživateli zvolit jiný sklad"
        '
        'chkZmenaStrediska
        '
        Me.chkZmenaStrediska.Location = New System.Drawing.Point(203, 80)
        Me.chkZmenaStrediska.Name = "chkZmenaStrediska"
        Me.chkZmenaStrediska.Size = New System.Drawing.Size(330, 20)
        Me.chkZmenaStrediska.TabIndex = 264
        Me.chkZmenaStrediska.Tag = "<LS:2069#>"
        Me.chkZmenaStrediska.Text = "Umožnit uživateli zvolit jiné středisko"
        '
        'UltraLabel4
        '
        Appearance8.TextHAlignAsString = "Right"
        Me.UltraLabel4.Appearance = Appearance8
        Me.UltraLabel4.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel4.Location = New System.Drawing.Point(6, 59)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(191, 18)
        Me.UltraLabel4.TabIndex = 263
        Me.UltraLabel4.Tag = "<LS:2067#>"
        Me.UltraLabel4.Text = "Sklad :"
        '
        'cboSklad
        '
        Me.cboSklad.AlphaBlendMode = CType(0, Infragistics.Win.AlphaBlendMode)
        Me.cboSklad.AutoCompleteMode = CType(2, Infragistics.Win.AutoCompleteMode)
        Me.cboSklad.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cboSklad.ButtonStyle = CType(6, Infragistics.Win.UIElementButtonStyle)
        Me.cboSklad.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.cboSklad.Location = New System.Drawing.Point(203, 59)
        Me.cboSklad.MaxDropDownItems = 15
        Me.cboSklad.Name = "cboSklad"
        Me.cboSklad.Size = New System.Drawing.Size(252, 19)
        Me.cboSklad.TabIndex = 262
        Me.cboSklad.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel2
        '
        Appearance9.TextHAlignAsString = "Right"
        Me.UltraLabel2.Appearance = Appearance9
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Location = New System.Drawing.Point(6, 38)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(191, 18)
        Me.UltraLabel2.TabIndex = 261
        Me.UltraLabel2.Tag = "<LS:2066#>"
        Me.UltraLabel2.Text = "Středisko :"
        '
        'cboStredisko
        '
        Me.cboStredisko.AlphaBlendMode = CType(0, Infragistics.Win.AlphaBlendMode)
        Me.cboStredisko.AutoCompleteMode = CType(2, Infragistics.Win.AutoCompleteMode)
        Me.cboStredisko.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cboStredisko.ButtonStyle = CType(6, Infragistics.Win.UIElementButtonStyle)
        Me.cboStredisko.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.cboStredisko.Location = New System.Drawing.Point(203, 38)
        Me.cboStredisko.MaxDropDownItems = 15
        Me.cboStredisko.Name = "cboStredisko"
        Me.cboStredisko.Size = New System.Drawing.Size(252, 19)
        Me.cboStredisko.TabIndex = 260
        Me.cboStredisko.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel3
        '
        Appearance20.TextHAlignAsString = "Right"
        Me.UltraLabel3.Appearance = Appearance20
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Location = New System.Drawing.Point(6, 18)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(191, 18)
        Me.UltraLabel3.TabIndex = 259
        Me.UltraLabel3.Tag = "<LS:2065#>"
        Me.UltraLabel3.Text = "Provozovna :"
        '
        'cboProvozovna
        '
        Me.cboProvozovna.AlphaBlendMode = CType(0, Infragistics.Win.AlphaBlendMode)
        Me.cboProvozovna.AutoCompleteMode = CType(2, Infragistics.Win.AutoCompleteMode)
        Me.cboProvozovna.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cboProvozovna.ButtonStyle = CType(6, Infragistics.Win.UIElementButtonStyle)
        Me.cboProvozovna.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.cboProvozovna.Location = New System.Drawing.Point(203, 18)
        Me.cboProvozovna.MaxDropDownItems = 15
        Me.cboProvozovna.Name = "cboProvozovna"
        Me.cboProvozovna.Size = New System.Drawing.Size(252, 19)
        Me.cboProvozovna.TabIndex = 0
        Me.cboProvozovna.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'gbJmeno
        '
        Me.gbJmeno.Controls.Add(Me.TxtRodneCislo)
        Me.gbJmeno.Controls.Add(Me.UltraLabel1)
        Me.gbJmeno.Controls.Add(Me.Label6)
        Me.gbJmeno.Controls.Add(Me.TxtPrijmeni)
        Me.gbJmeno.Controls.Add(Me.TxtJmeno)
        Me.gbJmeno.Controls.Add(Me.Label3)
        Me.gbJmeno.Controls.Add(Me.Label2)
        Me.gbJmeno.Controls.Add(Me.CboTitulZa)
        Me.gbJmeno.Controls.Add(Me.CboTitulPred)
        Me.gbJmeno.Controls.Add(Me.Label7)
        Me.gbJmeno.Location = New System.Drawing.Point(13, 16)
        Me.gbJmeno.Name = "gbJmeno"
        Me.gbJmeno.Size = New System.Drawing.Size(550, 120)
        Me.gbJmeno.TabIndex = 348
        Me.gbJmeno.Tag = "<LS:2056#>"
        Me.gbJmeno.Text = "Jméno a příjmení uživatele"
        '
        'TxtRodneCislo
        '
        Me.TxtRodneCislo.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TxtRodneCislo.Location = New System.Drawing.Point(203, 96)
        Me.TxtRodneCislo.Name = "TxtRodneCislo"
        Me.TxtRodneCislo.ReadOnly = True
        Me.TxtRodneCislo.Size = New System.Drawing.Size(170, 19)
        Me.TxtRodneCislo.TabIndex = 250
        Me.TxtRodneCislo.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel1
        '
        Appearance14.TextHAlignAsString = "Right"
        Me.UltraLabel1.Appearance = Appearance14
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel1.Location = New System.Drawing.Point(6, 99)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(191, 18)
        Me.UltraLabel1.TabIndex = 262
        Me.UltraLabel1.Tag = "<LS:2064#>"
        Me.UltraLabel1.Text = "Rodné číslo :"
        '
        'btnDochazka
        '
        Me.btnDochazka.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance21.Image = My.Resources.Resources.Calendar_31_Days
        Me.btnDochazka.Appearance = Appearance21
        Me.btnDochazka.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnDochazka.Location = New System.Drawing.Point(198, 11)
        Me.btnDochazka.Name = "btnDochazka"
        Me.btnDochazka.ShowOutline = False
        Me.btnDochazka.Size = New System.Drawing.Size(87, 25)
        Me.btnDochazka.TabIndex = 350
        Me.btnDochazka.Tag = "<LS:2079#>"
        Me.btnDochazka.Text = "Docházka"
        '
        'UltraToolTipManager1
        '
        Me.UltraToolTipManager1.ContainingControl = Me
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel8.Controls.Add(Me.UltraLabel6)
        Me.Panel8.Controls.Add(Me.BtnStorno)
        Me.Panel8.Controls.Add(Me.btnDochazka)
        Me.Panel8.Controls.Add(Me.BtnPokladny)
        Me.Panel8.Controls.Add(Me.BtnProvereni)
        Me.Panel8.Controls.Add(Me.BtnOK)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel8.Location = New System.Drawing.Point(0, 671)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(969, 44)
        Me.Panel8.TabIndex = 368
        '
        'UltraLabel6
        '
        Appearance3.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance3.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance3.BackGradientStyle = CType(6, Infragistics.Win.GradientStyle)
        Me.UltraLabel6.Appearance = Appearance3
        Me.UltraLabel6.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel6.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(969, 1)
        Me.UltraLabel6.TabIndex = 9
        Me.UltraLabel6.TextRenderingMode = CType(0, Infragistics.Win.TextRenderingMode)
        Me.UltraLabel6.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel6.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'AxCaption1
        '
        Me.AxCaption1.BackColor = System.Drawing.Color.White
        Me.AxCaption1.Caption = "Uživatel systému"
        Me.AxCaption1.Description = "Zde můžete nastavit vše co se týká tohoto uživatele (např. : jméno a příjmení, př" & _
            "ihlašovací účty apd.)"
        Me.AxCaption1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AxCaption1.Image = My.Resources.Resources.Administrator_Configuration
        Me.AxCaption1.Location = New System.Drawing.Point(0, 0)
        Me.AxCaption1.Name = "AxCaption1"
        Me.AxCaption1.Size = New System.Drawing.Size(969, 60)
        Me.AxCaption1.TabIndex = 369
        '
        'chkJeRidic
        '
        Me.chkJeRidic.Location = New System.Drawing.Point(202, 214)
        Me.chkJeRidic.Name = "chkJeRidic"
        Me.chkJeRidic.Size = New System.Drawing.Size(330, 20)
        Me.chkJeRidic.TabIndex = 273
        Me.chkJeRidic.Tag = ""
        Me.chkJeRidic.Text = "Uživatel je řidič/rozvozce"
        '
        'Add_Uzivatel
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(969, 715)
        Me.Controls.Add(Me.Add_Uzivatel_Fill_Panel)
        Me.Controls.Add(Me.AxCaption1)
        Me.Controls.Add(Me.Panel8)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(975, 687)
        Me.Name = "Add_Uzivatel"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Uživatel systému"
        CType(Me.CboTitulZa, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboTitulPred, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtJmeno, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtPrijmeni, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Add_Uzivatel_Fill_Panel.ResumeLayout(False)
        Me.Add_Uzivatel_Fill_Panel.PerformLayout()
        CType(Me.txtEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTelefon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox4.ResumeLayout(False)
        CType(Me.UltraGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox3.ResumeLayout(False)
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox2.ResumeLayout(False)
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        Me.UltraGroupBox1.PerformLayout()
        CType(Me.chkViewOnlyPartnersProperty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboInterface, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDefaultStredisko, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkViewDoklady_VsechnaStrediska, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkZmenaSkladu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkZmenaStrediska, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboSklad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboStredisko, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboProvozovna, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gbJmeno, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbJmeno.ResumeLayout(False)
        Me.gbJmeno.PerformLayout()
        CType(Me.TxtRodneCislo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        CType(Me.chkJeRidic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Add_Uzivatel_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents ImageView1 As ImageView
    Friend WithEvents gbJmeno As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents TxtRodneCislo As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraToolTipManager1 As Infragistics.Win.UltraWinToolTip.UltraToolTipManager
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents chkZmenaSkladu As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkZmenaStrediska As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Public WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboSklad As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Public WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboStredisko As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Public WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboProvozovna As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents btnSetSklady As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnSetStrediska As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnSetProvozovny As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnDochazka As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraGroupBox2 As Infragistics.Win.Misc.UltraGroupBox
    Public WithEvents lblStavKarty As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnArchivace As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraGroupBox3 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents cboDefaultStredisko As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Public WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkViewDoklady_VsechnaStrediska As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraGroupBox4 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents AxCaption1 As AXCaption
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboInterface As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Public WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkViewOnlyPartnersProperty As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents txtEmail As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtTelefon As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents UltraLabel9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkJeRidic As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Public WithEvents Label2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents TxtJmeno As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents Label3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents TxtPrijmeni As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents CboTitulPred As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents CboTitulZa As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Public WithEvents Label6 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents Label7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Synaptic_Users_Ucty1 As Core.Uzivatele.Setting.ActiveXControls.sctlUctyUzivatele
    Friend WithEvents BtnPokladny As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnProvereni As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
End Class
End Namespace
